Imports System.IO
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The program's first window: the user's code and password are checked against tbl_user, the
''' KUL session gets the user, and FIRMA_DEG opens for the firm; its PRG_GIRIS shows the main
''' window. The licence is read here first: without a valid key the program runs in demo mode
''' and no licensed menu item is opened.
''' </summary>
Public Class GIRIS
    Private Sub GIRIS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisans_Kontrol()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub GIRIS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' RegLisans is the key the licence library found for T-SET. Only a valid key loads the
    ''' licensed menu list (key.xad) and the package name; otherwise demo mode starts today and
    ''' Lisans_Table stays empty, so Lisans_Yetki grants nothing.
    ''' </summary>
    Private Sub Lisans_Kontrol()
        Lisans_Table = Lisans_Tablosu()
        If RegLisans IsNot Nothing AndAlso RegLisans.Gecerli Then
            Dim LB As LisansBilgisi = LisansGetir()
            FirmaLisansBil.LicensePackageInfo = LB.LisansPaketBilgisi
            demo_mod = False
            demo_kontrol = False
            Lisans_Anahtar_Oku()
            Label3.Text = ""
        Else
            demo_mod = True
            demo_kontrol = True
            demo_tarih = Date.Today.ToShortDateString
            Label3.Text = Sozlukde_Bul("Lisans bulunamadı : Demo Kullanım", L_LISAN)
        End If
    End Sub

    ''' <summary>The columns of the key file's menu lines, in the order Anahtari_Indir writes them.</summary>
    Private Function Lisans_Tablosu() As DataTable
        Dim DT As New DataTable("Lisans")
        For Each Kolon As String In New String() {"a_id", "a_uid", "a_menukod", "a_menuadi", "a_ogeadi", "a_ana_kod", "a_tur"}
            DT.Columns.Add(Kolon, GetType(String))
        Next
        Return DT
    End Function

    ''' <summary>
    ''' Reads key.xad (the gzip copy that Anahtari_Indir leaves) back into Lisans_Data and
    ''' Lisans_Table. Line one is the terminal; every other line is one licensed menu item. A
    ''' missing or unreadable file leaves the table empty.
    ''' </summary>
    Private Sub Lisans_Anahtar_Oku()
        If Not VAR_MI("key.xad") Then Exit Sub
        Try
            Decompress(New FileInfo("key.xad"))
            Lisans_Data = File.ReadAllLines("key.dax", System.Text.Encoding.Default)
            Kill("key.dax")
        Catch ex As Exception
            Exit Sub
        End Try
        For I As Integer = 1 To Lisans_Data.Length - 1
            Dim Parca() As String = Lisans_Data(I).Split(vbTab)
            If Parca.Length >= 7 Then
                Lisans_Table.Rows.Add(Parca(0), Parca(1), Parca(2), Parca(3), Parca(4), Parca(5), Parca(6))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The code and password are matched in one parameterized query. A passive account cannot
    ''' sign in. After a good login the firm list opens modally; when it closes without opening a
    ''' firm the program ends.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SQL As String
        Dim DT As DataTable
        If Trim(TextBox1.Text) = "" Then
            SORU("Uyarı", "Lütfen kullanıcı kodunu giriniz.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        SQL = "SELECT a_id, a_kod, a_adi, a_akpas, a_sube_id"
        SQL &= " FROM tbl_user"
        SQL &= " WHERE a_kod = @KOD AND a_sifre = @SIFRE"
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@KOD", Trim(TextBox1.Text), "@SIFRE", TextBox2.Text)
        Catch ex As Exception
            MKUTU("Veri tabanına bağlanılamadı : " & ex.Message, "T", "Hata")
            Exit Sub
        End Try
        If DT.Rows.Count = 0 Then
            SORU("Uyarı", "Kullanıcı kodu veya şifre hatalı.", "T")
            TextBox2.Text = ""
            TextBox2.Focus()
            Exit Sub
        End If
        If Trim(NULA(DT, 0, "a_akpas")) = XL_Pasif Then
            SORU("Uyarı", "Kullanıcı hesabı pasif durumdadır.", "T")
            TextBox1.Focus()
            Exit Sub
        End If
        KUL.KOD = Trim(Str(NULN(DT, 0, "a_id")))
        KUL.ADI = Trim(NULA(DT, 0, "a_adi"))
        KUL.ID_SUBE = NULN(DT, 0, "a_sube_id")

        Me.Visible = False
        Dim FRM As New FIRMA_DEG
        FRM.ShowDialog()
        ' PRG_GIRIS hides the firm list once the main window is shown.
        If genel.F_ANA.Visible Then
            Giris_Cikis("G")
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            TextBox2.Focus()
            e.Handled = True
        End If
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Button1_Click(sender, e)
        End If
        If Asc(e.KeyChar) = 27 Then Me.Close()
    End Sub
End Class

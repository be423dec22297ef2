Imports eyaz.eyazdll4

''' <summary>
''' A voucher of the period's nakitgc against a customer (TextBox6 its code), of one of the types
''' its form offers (ComboBox4), through the eyaz voucher classes: Ekle (Button3) starts a new
''' one, Button10 proposes the next number or finds the voucher of the number typed, Kaydet
''' (Button9) writes it, Sil (Button11) removes it; the voucher class moves the balances. The list below shows
''' the vouchers of the types chosen in CbMs2; a double click or HIZLI_BUL opens one. The cash
''' and customer voucher screens are such forms; a voucher without a cash box names its
''' accounting account (TextBox2, its id in the Tag), which the integration posts it against.
''' </summary>
Public Class DEKONT_ISLEM
    Protected BASLIK As String = ""
    ''' <summary>The voucher types (a_id, a_adi) the form writes.</summary>
    Protected TURLER As New DataTable
    ''' <summary>What the voucher is written under (a_yer), and whether it goes through a cash box.</summary>
    Protected YER As String = ""
    Protected KASALI As Boolean = False

    Private Cari_ID As Long = 0
    ''' <summary>The saved voucher's type and branch.</summary>
    Private Eski_Tur As Long = 0, Eski_Sube As Long = 0

    Public Sub New()
        InitializeComponent()
        TURLER.Columns.Add("a_id", GetType(Long))
        TURLER.Columns.Add("a_adi", GetType(String))
    End Sub

    ''' <summary>The voucher class of the form.</summary>
    Protected Overridable Function Dekont() As XDekont
        Return New XCari.XCari_Hesap_Dekontlari
    End Function

    Private Sub DEKONT_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = " " & BASLIK
        Label4.Text = BASLIK
        ComboBox4.DisplayMember = "a_adi"
        ComboBox4.ValueMember = "a_id"
        ComboBox4.DataSource = TURLER
        CbMs2.Ekle_Data(TURLER, "a_id", "a_adi", True)
        Label7.Visible = KASALI : ComboBox1.Visible = KASALI
        For Each C As Control In New Control() {Label11, TextBox2, B_HESAP, Label12}
            C.Visible = Not KASALI
        Next
        If KASALI Then
            ComboBox1.DisplayMember = "a_adi"
            ComboBox1.ValueMember = "a_id"
            ComboBox1.DataSource = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "kasa ORDER BY a_kod", "T", False, False, False)
        End If
        Yeni()
        Listele()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Function Tur() As Long
        Return CLng(Val(If(ComboBox4.SelectedValue, 0).ToString))
    End Function

    Private Function Kasa() As Long
        If Not KASALI Then Return 0
        Return CLng(Val(If(ComboBox1.SelectedValue, 0).ToString))
    End Function

    Private Sub Yeni()
        K_ID.Text = "0"
        TextBox7.Text = "" : TextBox8.Text = "" : TextBox6.Text = "" : Label13.Text = "" : TextBox1.Text = "" : TextBox9.Text = ""
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TextBox2.Text = "" : TextBox2.Tag = 0L : Label12.Text = ""
        Cari_ID = 0 : Eski_Tur = 0
        ComboBox4.Enabled = True
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
    End Sub

    Private Sub Cari_Bul()
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox6.Text))
        Cari_ID = NULN(DT, 0, "a_id")
        Label13.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then B_CARI.PerformClick()
        If e.KeyCode = Keys.Enter Then TextBox1.Focus()
    End Sub

    Private Sub TextBox6_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.LostFocus
        Cari_Bul()
    End Sub

    Private Sub B_CARI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CARI.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("CARI_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox6.Text = FRM.KOD
            Cari_Bul()
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>The accounting account of code KOD, as the bank slip reads its account.</summary>
    Private Sub Hesap_Oku(ByVal KOD As String)
        Dim HP As New sinifmuh
        HP.F_HP_BUL(KOD)
        TextBox2.Tag = HP.BILGI.a_01_id
        Label12.Text = HP.BILGI.a_03_adi
    End Sub

    Private Sub B_HESAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_HESAP.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("HPLAN_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox2.Text = FRM.KOD
            Hesap_Oku(FRM.KOD)
        End If
        FRM.Dispose()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.F3 Then B_HESAP.PerformClick()
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        Hesap_Oku(Trim(TextBox2.Text))
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Yeni()
        ComboBox4.Focus()
    End Sub

    ''' <summary>An empty number gets the next number of the type; a typed one finds its voucher.</summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Trim(TextBox7.Text) = "" Then
            TextBox7.Text = TSAY.MAX_FIS_KASA(Tur(), 0).ToString
            Exit Sub
        End If
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tper & "nakitgc WHERE a_tur = @TUR AND a_islemno = @NO", "@TUR", Tur(), "@NO", Trim(TextBox7.Text))
        If DT.Rows.Count > 0 Then HIZLI_BUL(Tur(), NULN(DT, 0, "a_id"))
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Or e.KeyCode = Keys.Enter Then Button10.PerformClick()
    End Sub

    ''' <summary>Opens voucher Id of type Tur_No.</summary>
    Public Sub HIZLI_BUL(ByVal Tur_No As Long, ByVal Id As Long)
        Dim D As XDekont = Dekont()
        If Not D.Dekont_Bul(Tur_No, Id) Then SORU("Uyarı", "Kayıt bulunamadı.", "T") : Exit Sub
        Yeni()
        ComboBox4.SelectedValue = Tur_No
        ComboBox4.Enabled = False
        K_ID.Text = Id.ToString
        TextBox7.Text = D.V02_IslemNosu
        TextBox8.Text = D.V03_BelgeNosu
        TbTarih1.TextBox1.Text = D.V05_Tarihi
        Cari_ID = D.V01_Cari_Id
        TextBox6.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Cari_ID)
        Label13.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Cari_ID)
        If KASALI Then ComboBox1.SelectedValue = CInt(D.V01_Kasa_Id)
        TextBox2.Text = VT_BILGI(KUL.tfrm & "muhpln", "a_id", "a_kod", D.V20_HesapPlanID)
        Hesap_Oku(TextBox2.Text)
        TextBox1.Text = Format(D.V07_Tutar, "0.00")
        TextBox9.Text = D.V06_Aciklama
        Eski_Tur = Tur_No : Eski_Sube = D.V15_SubeId
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim Tutar As Double = Val(V_SIL(TextBox1.Text))
        Dim D As XDekont = Dekont()
        Cari_Bul()
        Hesap_Oku(Trim(TextBox2.Text))
        If Tur() = 0 Then SORU("Uyarı", "İşlem türü seçilmemiş.", "T") : ComboBox4.Focus() : Exit Sub
        If Cari_ID = 0 Then SORU("Uyarı", "Cari hesap bulunamadı.", "T") : TextBox6.Focus() : Exit Sub
        If KASALI And Kasa() = 0 Then SORU("Uyarı", "Kasa seçilmemiş.", "T") : ComboBox1.Focus() : Exit Sub
        If Tutar = 0 Then SORU("Uyarı", "Tutar girilmemiş.", "T") : TextBox1.Focus() : Exit Sub
        If TbTarih1.TarihTr = "" Then SORU("Uyarı", "Tarih hatalı.", "T") : TbTarih1.Focus() : Exit Sub
        If MaliDonemKontrolPrm = 1 Then
            If MaliDonemKontrol(TbTarih1.TextBox1.Text) = False Then Exit Sub
        End If
        If CariIslemKontrol(Cari_ID, Tur()) = False Then Exit Sub
        D.V01_Cari_Id = Cari_ID
        D.V01_Kasa_Id = Kasa()
        D.V02_IslemNosu = Trim(TextBox7.Text)
        D.V03_BelgeNosu = Trim(TextBox8.Text)
        D.V05_Tarihi = TbTarih1.TarihTr
        D.V06_Aciklama = TextBox9.Text
        D.V07_Tutar = Tutar
        D.V08_IslemYeri = YER
        D.V20_HesapPlanID = CLng(Val(TextBox2.Tag & ""))
        ' the branch of the user, as the bank slips take it (a corrected voucher keeps its own)
        D.V15_SubeId = If(KKON.Text = X_ESKI_KAYIT, Eski_Sube, KUL.ID_SUBE)
        If KKON.Text = X_ESKI_KAYIT Then
            If Not D.Dekont_Duzelt(Eski_Tur, CLng(Val(K_ID.Text))) Then MKUTU(D.Hata_text, "T", "Hata") : Exit Sub
        Else
            If D.Dekont_Ekle(Tur()) = 0 Then MKUTU(D.Hata_text, "T", "Hata") : Exit Sub
        End If
        Yeni()
        Listele()
        ComboBox4.Focus()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If KKON.Text <> X_ESKI_KAYIT Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Dim D As XDekont = Dekont()
        If Not D.Dekont_Sil(Eski_Tur, CLng(Val(K_ID.Text))) Then MKUTU(D.Hata_text, "T", "Hata") : Exit Sub
        Yeni()
        Listele()
    End Sub

    ''' <summary>The vouchers of the types chosen in CbMs2, newest first.</summary>
    Private Sub Listele()
        Dim Prm As New List(Of Object)
        Dim Turler As New List(Of String)
        For Each R As DataRow In CbMs2.X_Liste.Rows
            If Not CBool(R("DR")) Then Continue For
            Turler.Add("@T" & Turler.Count)
            Prm.Add(Turler(Turler.Count - 1)) : Prm.Add(CLng(R("ID")))
        Next
        If Turler.Count = 0 Then DGV1.DataSource = Nothing : Exit Sub
        Dim SQL As String = "SELECT N.a_tur, N.a_id, N.a_islemno, N.a_belgeno, N.a_tarih, C.a_kod, C.a_adi, N.a_mebla, N.a_ack"
        SQL &= " FROM " & KUL.tper & "nakitgc AS N LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON N.a_cari_id = C.a_id"
        ' only the form's own vouchers: the movements that documents leave on the same types (a_yer FATURA, ...) belong to them
        SQL &= " WHERE N.a_tur IN (" & String.Join(", ", Turler) & ") AND N.a_yer = @YER ORDER BY N.a_tarih DESC, N.a_id DESC"
        Prm.Add("@YER") : Prm.Add(YER)
        Try
            DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub B_LISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LISTE.Click
        Listele()
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGV1.XGrid_DoubleClick
        Dim Satir As Integer = DGV1.X_Secili_Satir
        If Satir < 0 Then Exit Sub
        HIZLI_BUL(CLng(Val(DGV1.X_NULA(Satir, "a_tur"))), CLng(Val(DGV1.X_NULA(Satir, "a_id"))))
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub DEKONT_ISLEM_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(BASLIK)
    End Sub
End Class

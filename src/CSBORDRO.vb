' Keeps one cheque or note slip in step with the database. The type chosen in ComboBox1 and the
' number in TextBox1 identify the slip, and every query on bordro and bordrodetay filters by both.
' KKON's text is the form's mode flag: Temizle sets it to X_YENI_KAYIT, while B_BUL and a first
' save set it to X_ESKI_KAYIT, and saving, adding lines and deleting all test it. G_DOLDUR reloads
' Satirlar after each change, and that table drives the grid, the total and whether the customer
' code can still be edited.
Imports eyaz.eyazdll4

''' <summary>
''' Çek / Senet Bordrosu: a slip (bordro) of cheques or notes taken from a customer (Çek / Senet
''' Girişi: ÇG, SG) or endorsed to one (Çıkışı: ÇÇC, SÇC), with its lines (bordrodetay). A new
''' slip is saved first (Kaydet); Satır Ekle then takes a received cheque (CSBORDRODET) or note
''' (CSBORDRODETS), or for an endorsement the portfolio items (CSBORDROPOR). Each line posts the
''' customer's account (nakitgc 23 for a received item, 24 for an endorsed one) and the slip total.
''' </summary>
Public Class CSBORDRO
    ''' <summary>
    ''' Each entry holds the display text, the type code and the place name passed to the line form
    ''' as YER. The order here is the order of ComboBox1's items, so an item's index selects its
    ''' entry.
    ''' </summary>
    Private Shared ReadOnly TURLER As String()() = {
        New String() {"Çek Girişi", "ÇG", "ÇEK GİRİŞİ"}, New String() {"Senet Girişi", "SG", "SENET GİRİŞİ"},
        New String() {"Çek Çıkışı(Cari Hesaba)", "ÇÇC", "ÇEK ÇIKIŞI"}, New String() {"Senet Çıkışı(Cari Hesaba)", "SÇC", "SENET ÇIKIŞI"}}
    ''' <summary>
    ''' Only Cari_Bul and B_BUL set this value, and B_KAYIT treats 0 as no customer found.
    ''' </summary>
    Private Cari_ID As Long = 0
    ''' <summary>
    ''' G_DOLDUR replaces this table rather than filling it, and B_SATSIL reads the grid's selected
    ''' index straight into it.
    ''' </summary>
    Private Satirlar As New DataTable

    Private Sub CSBORDRO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        For Each T As String() In TURLER
            ComboBox1.Items.Add(T(0))
        Next
        ' Selecting index 0 before Temizle makes the first G_DOLDUR query run under type ÇG.
        ComboBox1.SelectedIndex = 0
        Temizle()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The slip type's code (ÇG, SG, ÇÇC, SÇC).</summary>
    Public Function ISLTUR() As String
        ' Math.Max turns an index of -1 (nothing selected) into 0, so the code falls back to ÇG.
        Return TURLER(Math.Max(ComboBox1.SelectedIndex, 0))(1)
    End Function

    Private Function Giris() As Boolean
        Return ISLTUR() = "ÇG" Or ISLTUR() = "SG"
    End Function

    Private Function M_ID() As Long
        ' Val reads leading digits, so an empty or non-numeric TextBox1 gives 0.
        Return CLng(Val(TextBox1.Text))
    End Function

    Private Sub Temizle()
        TextBox1.Text = "" : TextBox2.Text = "" : TextBox3.Text = "" : TextBox4.Text = "" : L_CARI.Text = ""
        TbTarih1.TextBox1.Text = TTAR.TARIH
        Cari_ID = 0
        ComboBox1.Enabled = True : TextBox3.Enabled = True
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        ' Because this runs after Cari_ID and the mode are reset, a cleared form loads the lines
        ' for number 0, and the customer box is enabled again when none come back.
        G_DOLDUR()
    End Sub

    Public Sub B_YENI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YENI.Click
        Temizle()
        TextBox2.Focus()
    End Sub

    Private Sub Cari_Bul()
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox3.Text))
        Cari_ID = NULN(DT, 0, "a_id")
        L_CARI.Text = NULA(DT, 0, "a_adi")
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        ' Looking the code up when the box loses focus keeps Cari_ID and L_CARI in step with a
        ' typed code.
        Cari_Bul()
    End Sub

    Private Sub B_CARI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CARI.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("CARI_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox3.Text = FRM.KOD
            Cari_Bul()
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>Finds the slip of the chosen type whose number is in TextBox1.</summary>
    Private Sub B_BUL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_BUL.Click
        ' The search uses the type chosen now, so a number saved under another type is not found.
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT * FROM " & KUL.tfrm & "bordro WHERE a_tur = @TUR AND a_id = @ID", "@TUR", ISLTUR(), "@ID", M_ID())
        If DT.Rows.Count = 0 Then SORU("Uyarı", "Bordro bulunamadı.", "T") : Exit Sub
        TextBox2.Text = NULA(DT, 0, "a_bordrono")
        TbTarih1.Deger_Ata(DT.Rows(0)("a_bordrotar"))
        TextBox4.Text = NULA(DT, 0, "a_aciklama")
        Cari_ID = NULN(DT, 0, "a_cariid")
        TextBox3.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Cari_ID)
        L_CARI.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Cari_ID)
        ' Locking the type keeps later saves, line adds and deletes on this slip, since they all
        ' filter by ISLTUR.
        ComboBox1.Enabled = False
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
        G_DOLDUR()
    End Sub

    Private Sub B_ARA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_ARA.Click
        Dim FRM As New CSBORDRO_Y
        FRM.ShowDialog()
        If FRM.ID <> "" Then
            For I As Integer = 0 To TURLER.Length - 1
                ' The combo is set to the found slip's type before B_BUL runs, because B_BUL
                ' searches under the chosen type.
                If TURLER(I)(1) = FRM.ISLTUR Then ComboBox1.SelectedIndex = I
            Next
            TextBox1.Text = FRM.ID
            B_BUL.PerformClick()
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>Saves the slip's head: a new slip gets its number in TextBox1.</summary>
    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        ' The code is looked up again so that a code typed without leaving the box still counts.
        Cari_Bul()
        If Cari_ID = 0 Then SORU("Uyarı", "Cari hesap bulunamadı.", "T") : TextBox3.Focus() : Exit Sub
        If TbTarih1.TarihTr = "" Then SORU("Uyarı", "Tarih hatalı.", "T") : TbTarih1.Focus() : Exit Sub
        If CariIslemKontrol(Cari_ID, 0) = False Then Exit Sub
        Try
            If KKON.Text = X_ESKI_KAYIT Then
                ' The stored customer is read back. Once lines exist, their account entries were
                ' posted to that customer, so a change to another customer is refused.
                If Satirlar.Rows.Count > 0 And Cari_ID <> CLng(Val(VT_BILGI(KUL.tfrm & "bordro", "a_id", "a_cariid", M_ID()))) Then
                    SORU("Uyarı", "Satırı olan bordronun carisi değiştirilemez.", "T") : Exit Sub
                End If
                ' TbTarih1.TarihTr is parsed as dd.MM.yyyy with the invariant culture, and the
                ' check above has already refused an empty value.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "bordro SET a_bordrono = @NO, a_bordrotar = @TARIH, a_cariid = @CARI, a_aciklama = @ACK WHERE a_tur = @TUR AND a_id = @ID",
                    "@NO", Trim(TextBox2.Text), "@TARIH", Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture), "@CARI", Cari_ID, "@ACK", TextBox4.Text, "@TUR", ISLTUR(), "@ID", M_ID())
            Else
                ' The insert and SCOPE_IDENTITY run in one batch, so DEGER is the id just given to
                ' this slip. a_toplam starts at 0 and grows as lines post to it.
                Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tfrm & "bordro (a_tur, a_bordrono, a_bordrotar, a_cariid, a_aciklama, a_toplam) VALUES (@TUR, @NO, @TARIH, @CARI, @ACK, 0) SELECT SCOPE_IDENTITY() AS DEGER",
                    "@TUR", ISLTUR(), "@NO", Trim(TextBox2.Text), "@TARIH", Date.ParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture), "@CARI", Cari_ID, "@ACK", TextBox4.Text)
                ' Writing the new id into TextBox1 makes M_ID, and so every later line query,
                ' refer to this slip.
                TextBox1.Text = NULN(DT, 0, "DEGER").ToString
                ComboBox1.Enabled = False
                KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    ''' <summary>Reloads the slip's lines.</summary>
    Public Sub G_DOLDUR()
        Try
            ' Lines are ordered by maturity date, and the grid and B_SATSIL index rows in this
            ' order.
            Satirlar = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_tur, a_masterid, a_id, a_portno, a_serino, a_borclu, a_banka, a_sube, a_hesap, a_vadetar, a_tutar, a_durum, a_kilit, a_yertur, a_yerid" &
                " FROM " & KUL.tfrm & "bordrodetay WHERE a_tur = @TUR AND a_masterid = @ID ORDER BY a_vadetar", "@TUR", ISLTUR(), "@ID", M_ID())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' If the query threw, Satirlar still holds its previous rows and the grid shows them.
        DGV1.DataSource = Satirlar
        ' The customer can be changed only while the slip has no lines.
        TextBox3.Enabled = Satirlar.Rows.Count = 0
        toplam_bul()
    End Sub

    Public Sub toplam_bul()
        Dim Toplam As Double = 0
        For Each R As DataRow In Satirlar.Rows
            ' Null amounts count as 0. For example, rows of 100, null and 250.5 give 350.5, and
            ' Format separates the digits according to the current culture.
            Toplam += Val(If(IsDBNull(R("a_tutar")), 0, R("a_tutar")))
        Next
        Label9.Text = Format(Toplam, "##,##0.00")
    End Sub

    Private Sub B_EKLE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_EKLE.Click
        ' Lines are stored under the slip's id, so the slip has to be saved first.
        If KKON.Text <> X_ESKI_KAYIT Then SORU("Uyarı", "Önce bordroyu kaydediniz.", "T") : Exit Sub
        If Giris() Then
            ' CSBORDRODETS inherits CSBORDRODET, so one variable holds either form, and SG gets
            ' the note form.
            Dim FRM As CSBORDRODET = If(ISLTUR() = "SG", New CSBORDRODETS, New CSBORDRODET)
            FRM.ISLTUR = ISLTUR() : FRM.M_ID = M_ID() : FRM.M_KOD = Trim(TextBox2.Text) : FRM.C_ID = Cari_ID
            FRM.YER = TURLER(ComboBox1.SelectedIndex)(2)
            FRM.ShowDialog()
            FRM.Dispose()
            ' Reloading after the dialog closes picks up every line added while it was open.
            G_DOLDUR()
        Else
            Dim FRM As New CSBORDROPOR
            ' An endorsement draws its items from the matching received type: ÇÇC from ÇG and SÇC
            ' from SG.
            FRM.ISLTUR = ISLTUR() : FRM.AISLTUR = If(ISLTUR() = "ÇÇC", "ÇG", "SG")
            FRM.M_ID = M_ID() : FRM.M_KOD = Trim(TextBox2.Text) : FRM.C_ID = Cari_ID
            ' The portfolio form is given this form as CAGIRAN, and unlike the received branch, no
            ' G_DOLDUR follows the dialog here.
            FRM.CAGIRAN = Me
            FRM.ShowDialog()
        End If
    End Sub

    ''' <summary>Takes a line off the slip: its account entry, the balances and, for an endorsement, the portfolio item's lock.</summary>
    Private Sub B_SATSIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SATSIL.Click
        Dim S As Integer = DGV1.X_Secili_Satir
        ' Any index outside the loaded rows, including -1, is refused.
        If S < 0 Or S >= Satirlar.Rows.Count Then SORU("Uyarı", "Silinecek satır seçilmemiş.", "T") : Exit Sub
        Dim R As DataRow = Satirlar.Rows(S)
        Dim Tutar As Double = NULD(Satirlar, S, "a_tutar")
        ' A nonzero a_kilit on a received line blocks deletion.
        If Giris() And NULN(Satirlar, S, "a_kilit") <> 0 Then SORU("Uyarı", "Ciro edilmiş evrak silinemez.", "T") : Exit Sub
        If SORU("Soru ?", "Satır Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Dim TERS As New TERS_ISLEM
            ' a_yertur and a_yerid point at the line's account entry. That entry is removed first,
            ' then the customer balance and the slip total are reduced by the same amount.
            TERS.ISLEM_SIL(NULN(Satirlar, S, "a_yertur"), NULN(Satirlar, S, "a_yerid"))
            ' A- undoes a received item and B- an endorsed one. For example, a 1000 cheque that
            ' CSBORDRODET added with A+ is taken off here with A-.
            BG.cari_guncelle(Cari_ID, Tutar, If(Giris(), "A-", "B-"))
            BG.bordro_guncelle(ISLTUR(), M_ID(), Tutar, "-")
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bordrodetay WHERE a_tur = @TUR AND a_masterid = @MAS AND a_id = @ID",
                "@TUR", ISLTUR(), "@MAS", M_ID(), "@ID", R("a_id"))
            If Not Giris() Then
                Dim Kaynak As String = If(ISLTUR() = "ÇÇC", "ÇG", "SG")
                ' On an endorsement, the line's a_id is the portfolio item's id under its source
                ' type, so the same id returns that item to Portföyde and unlocks it.
                Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "bordrodetay SET a_kilit = 0, a_durum = 'Portföyde' WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Kaynak, "@ID", R("a_id"))
                Dim CEK_S As New Cek_Seyir
                CEK_S.C_TUR = Kaynak : CEK_S.C_MASTERID = CLng(Val(VT_BILGI(KUL.tfrm & "bordrodetay", "a_id", "a_masterid", R("a_id"))))
                CEK_S.C_ID = CLng(R("a_id")) : CEK_S.C_DURUM = "Portföyde" : CEK_S.C_TARIH = TTAR.TARIH
                CEK_S.C_ACIKLAMA = "Ciro bordrosundan çıkarıldı"
                CEK_S.EKLE_cek_seyir()
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' The reload runs even after a failure, so the grid and total show what the database now
        ' holds.
        G_DOLDUR()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_SIL.Click
        If KKON.Text <> X_ESKI_KAYIT Then SORU("Uyarı", "Silinecek kayıt bulunamadı.", "T") : Exit Sub
        ' Each line must first be removed through B_SATSIL, which also undoes that line's
        ' postings.
        If Satirlar.Rows.Count > 0 Then SORU("Uyarı", "Önce bordronun satırlarını siliniz.", "T") : Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "bordro WHERE a_tur = @TUR AND a_id = @ID", "@TUR", ISLTUR(), "@ID", M_ID())
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' Temizle runs even if the delete failed, which returns the form to new-slip mode.
        Temizle()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class

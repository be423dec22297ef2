' Keeps a list of the payments recorded against one document and lets the user add a cash payment
' or remove one. The caller sets the Fatura_ fields and then calls Yukle; every query, insert and
' delete filters on Fatura_Turu and Fatura_ID. Yukle fills the grid through Sorgu and sums the
' paid amounts. It also fills in the remaining amount and loads the cash boxes. B_TAHSIL calls
' Kasa_Tahsilat and B_SIL deletes a voucher and its link. Both buttons then call Yukle again, so
' the totals shown always match the table.
Imports eyaz.eyazdll4

''' <summary>
''' Tahsilat İşlemleri of a document (Fatura_Turu, Fatura_ID of account Fatura_CariId, branch
''' Fatura_SubeId, dated Fatura_Tarihi, for Fatura_Tutari): Yukle lists the payments that close it
''' (faturakapat), what they add up to and what is left. Kasa Tahsilatı writes a cash voucher of
''' the chosen cash box for the amount typed (a collection, 29; for a purchase or a given order a
''' payment, 30) and links it to the document; Sil removes a link with its cash voucher.
''' </summary>
Public Class FATURA_KAPAT
    Inherits LISTE_RAPOR

    ''' <summary>
    ''' Fatura_Turu and Fatura_ID together form the key of this document's rows in faturakapat
    ''' (a_ftur, a_fid). Set them before the first Yukle call.
    ''' </summary>
    Public Fatura_Turu As Long
    Public Fatura_ID As Long
    Public Fatura_CariId As Long
    Public Fatura_SubeId As Long
    ''' <summary>
    ''' An empty value makes Kasa_Tahsilat fall back to TTAR.TARIH(). Tarih_Deger parses this value
    ''' again for a_tarih.
    ''' </summary>
    Public Fatura_Tarihi As String = ""
    ''' <summary>
    ''' The paid amounts are subtracted from this value. It is never read from the database here.
    ''' </summary>
    Public Fatura_Tutari As Double

    Private ReadOnly Panel3 As New Panel With {.Dock = DockStyle.Bottom, .Height = 40}
    Friend WithEvents L_TOPLAM As New Label With {.Location = New Point(8, 12), .Size = New Size(420, 20), .ForeColor = Color.Black}
    Friend WithEvents CB_KASA As New ComboBox With {.Location = New Point(8, 8), .Size = New Size(180, 23), .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents T_TUTAR As New TextBox With {.Location = New Point(194, 8), .Size = New Size(90, 23), .TextAlign = HorizontalAlignment.Right}
    Friend WithEvents T_ACK As New TextBox With {.Location = New Point(290, 8), .Size = New Size(200, 23)}
    Friend WithEvents B_TAHSIL As New DevExpress.XtraEditors.SimpleButton With {.Text = "Kasa Tahsilatı", .Location = New Point(496, 6), .Size = New Size(110, 27)}
    Friend WithEvents B_SIL As New DevExpress.XtraEditors.SimpleButton With {.Text = "Sil", .Location = New Point(612, 6), .Size = New Size(70, 27)}

    Public Sub New()
        MyBase.New()
        BASLIK = "Tahsilat İşlemleri"
        TARIHLI = False
        B_LISTE.Visible = False
        Panel1.Controls.Add(L_TOPLAM)
        ' This moves the label to 38 inside Panel1, replacing the Top of 12 it was created with.
        L_TOPLAM.Top = 38
        Panel3.Controls.AddRange({CB_KASA, T_TUTAR, T_ACK, B_TAHSIL, B_SIL})
        Me.Controls.Add(Panel3)
    End Sub

    ''' <summary>A purchase invoice or a given order is paid; the others are collected.</summary>
    Private Function Dekont_Turu() As Long
        ' For example, a type of 12 is in the list and gives 30, while a type of 10 is not and
        ' gives 29.
        If Fatura_Turu = 34 OrElse Array.IndexOf({17L, 12L, 13L, 18L, 19L, 21L, 54L, 22L, 71L, 87L, 88L}, Fatura_Turu) >= 0 Then Return 30
        Return 29
    End Function

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Sıra", "a_sira", 40)
        Kolon(1, "Tarih", "a_tarih", 80, "dd.MM.yyyy")
        Kolon(2, "Evrak", "a_evrak", 80)
        Kolon(3, "Açıklama", "a_ack", 250)
        Kolon(4, "Tutar", "a_tutar", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        ' The pairs are added as name then value, and the names match the placeholders in the
        ' query below.
        Prm.AddRange({"@FTUR", Fatura_Turu, "@FID", Fatura_ID})
        ' a_etur and a_eid are not shown as columns. B_SIL still reads them from the grid row to
        ' find the voucher to delete.
        Return "SELECT a_sira, a_tarih, a_evrak, a_ack, a_tutar, a_etur, a_eid FROM " & KUL.tper & "faturakapat WHERE a_ftur = @FTUR AND a_fid = @FID ORDER BY a_sira"
    End Function

    ''' <summary>Lists the payments of the document and shows its total, what is paid and what is left; returns what is left.</summary>
    Public Function Yukle() As Double
        Dim DT As DataTable = Listele()
        Dim Odenen As Double = 0
        ' For a total of 1000 with rows of 300 and 200, Odenen is 500 and Kalan is 500.
        For I As Integer = 0 To DT.Rows.Count - 1
            Odenen += NULD(DT, I, "a_tutar")
        Next
        L_TOPLAM.Text = Sozlukde_Bul("Tutar", L_LISAN) & ": " & Format(Fatura_Tutari, "##,##0.00") & "   " &
                        Sozlukde_Bul("Ödenen", L_LISAN) & ": " & Format(Odenen, "##,##0.00") & "   " &
                        Sozlukde_Bul("Kalan", L_LISAN) & ": " & Format(Fatura_Tutari - Odenen, "##,##0.00")
        ' If the document is overpaid, the label shows a negative Kalan but the box shows 0.00.
        ' For 1000 with 1200 paid, the label shows -200, and B_TAHSIL then refuses 0 until an
        ' amount is typed.
        T_TUTAR.Text = Format(Math.Max(Fatura_Tutari - Odenen, 0), "0.00")
        ' The cash boxes are loaded on the first Yukle only. If loading fails, DataSource stays
        ' Nothing and the next Yukle tries again.
        If CB_KASA.DataSource Is Nothing Then
            CB_KASA.DisplayMember = "a_adi"
            CB_KASA.ValueMember = "a_id"
            Try
                CB_KASA.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "kasa ORDER BY a_kod")
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
            End Try
        End If
        ' Unlike T_TUTAR, the returned value can be negative.
        Return Fatura_Tutari - Odenen
    End Function

    ''' <summary>Writes the cash voucher and links it to the document as its next payment; the voucher's id, or 0.</summary>
    Public Function Kasa_Tahsilat(ByVal Kasa_ID As Long, ByVal Tutar As Double, ByVal Aciklama As String) As Long
        Dim Kasa As New XKasa_Dekontlari
        Dim Tarih As String = If(Trim(Fatura_Tarihi) = "", TTAR.TARIH(), Fatura_Tarihi)
        Kasa.V01_Cari_Id = Fatura_CariId
        Kasa.V01_Kasa_Id = Kasa_ID
        Kasa.V04_RefId = Fatura_CariId
        Kasa.V05_Tarihi = Tarih
        Kasa.V05_VadeTarihi = Tarih
        Kasa.V06_Aciklama = Aciklama
        Kasa.V07_Tutar = Tutar
        Kasa.V08_IslemYeri = If(Fatura_Turu = 33 OrElse Fatura_Turu = 34, "SIPARIS", "FATURA")
        Kasa.V09_YerTur = Fatura_Turu
        Kasa.V10_YerId = Fatura_ID
        Kasa.V12_Dovkur = 1
        Kasa.V13_Dovtut = Tutar
        Kasa.V15_SubeId = Fatura_SubeId
        ' Dekont_Ekle returns 0 when it fails, and then no faturakapat row is written. The voucher
        ' is created first because its id is needed for a_eid.
        Dim Dekont_ID As Long = Kasa.Dekont_Ekle(Dekont_Turu())
        If Dekont_ID = 0 Then
            MKUTU(Kasa.Hata_text, "T", "Hata")
            Return 0
        End If
        ' The document's first payment has no MAX. Both a Nothing result (replaced by 0) and a
        ' DBNull result (whose text Val reads as 0) give Sira 1. If the highest existing number is
        ' 3, the new row gets 4.
        Dim Sira As Long = CLng(Val(If(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_sira) FROM " & KUL.tper & "faturakapat WHERE a_ftur = @FTUR AND a_fid = @FID",
                                                                      "@FTUR", Fatura_Turu, "@FID", Fatura_ID), 0).ToString)) + 1
        ' a_evrak 'KASA' is the marker B_SIL checks before deleting the voucher. a_refid holds the
        ' cash box, and a_etur/a_eid point back to the voucher.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar, a_cekimturu, a_cekimtaksit)" &
                                             " VALUES (@FTUR, @FID, @SIRA, N'KASA', @KASA, @ETUR, @EID, '', 0, 0, @TARIH, @ACK, @TUTAR, '', 0)",
                                             "@FTUR", Fatura_Turu, "@FID", Fatura_ID, "@SIRA", Sira, "@KASA", Kasa_ID, "@ETUR", Dekont_Turu(), "@EID", Dekont_ID,
                                             "@TARIH", Tarih_Deger(Tarih), "@ACK", Aciklama, "@TUTAR", Tutar)
        Return Dekont_ID
    End Function

    ''' <summary>The document's date as a date; today when it cannot be read.</summary>
    Private Shared Function Tarih_Deger(ByVal Tarih As String) As Date
        Dim T As Date
        ' The text is parsed with Turkish culture and the time part is dropped.
        If Date.TryParse(Tarih, New Globalization.CultureInfo("tr-TR"), Globalization.DateTimeStyles.None, T) Then Return T.Date
        Return Now.Date
    End Function

    Private Sub B_TAHSIL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_TAHSIL.Click
        ' Val treats only a dot as the decimal sign, so "12,50" becomes 12.5.
        Dim Tutar As Double = Val(Replace(T_TUTAR.Text, ",", "."))
        If CB_KASA.SelectedValue Is Nothing Then SORU("Uyarı", "Kasa seçilmemiş.", "T") : Exit Sub
        If Tutar <= 0 Then SORU("Uyarı", "Tutar sıfır olamaz.", "T") : T_TUTAR.Focus() : Exit Sub
        Try
            ' The returned voucher id is not used. On 0, Kasa_Tahsilat has already shown the
            ' error.
            Kasa_Tahsilat(CLng(CB_KASA.SelectedValue), Tutar, Trim(T_ACK.Text))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        ' This runs after success and after failure alike.
        Yukle()
    End Sub

    Private Sub B_SIL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SIL.Click
        If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell Is Nothing Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Dim I As Integer = DGV1.CurrentCell.RowIndex
        Try
            ' Only KASA rows carry a voucher. Other rows lose just their link.
            If DGV1.X_NULA(I, "a_evrak") = "KASA" Then
                Dim Kasa As New XKasa_Dekontlari
                ' The type stored at insert time (29 or 30) is passed back, so the voucher is
                ' looked up with the same type it was written with.
                Kasa.Dekont_Sil(CLng(DGV1.X_NULN(I, "a_etur")), CLng(DGV1.X_NULN(I, "a_eid")))
            End If
            ' The row is found by its a_sira within the document. Gaps left by deletes are not
            ' refilled, because new rows take MAX + 1.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "faturakapat WHERE a_ftur = @FTUR AND a_fid = @FID AND a_sira = @SIRA",
                                                 "@FTUR", Fatura_Turu, "@FID", Fatura_ID, "@SIRA", CLng(DGV1.X_NULN(I, "a_sira")))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Yukle()
    End Sub
End Class

' Finds the stocks a saved stock count leaves out and writes each into the count as a line counted
' at zero, alongside report and price-entry handlers of the same form. Button15 fills a count that
' has no lines yet from the whole stock list, keeping stocks whose balance at the count date
' passes ComboBox5's sign filter. Button16 marks the stocks already in the count in tbl_gsmik
' under the user's code, then lists the unmarked non-zero depot balances in DGV5 inside GroupBox2.
' Button19 writes those rows into the count and Button20 prints the same list. Each written line
' stores the balance as a_mevcut, zero as a_sayilan and the negated balance as a_miktar, numbered
' on from the count's highest a_sira, after which Detay_Yukle reloads the lines.
Imports System.Data.OleDb
Imports eyaz
Imports eyaz.eyazdll4
Imports System.Data.SqlClient

Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pressed from code when DGV1 is double-clicked.
    ''' </summary>
    Friend WithEvents Button4 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Holds the uncounted-stock list; Button16 shows it, Button18 and Button19 hide it.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Shows how many rows Button16 put in DGV5.
    ''' </summary>
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' Query text that Button17 runs as the data of the r_sayfis report.
    ''' </summary>
    Friend WithEvents V_SQL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Button16 binds its query here (a_id is the stock id); Button19 reads a_id, a_reftip and
    ''' a_sfiyat back per row.
    ''' </summary>
    Friend WithEvents DGV5 As eyaz.XGrid
    ''' <summary>
    ''' Its text picks Button15's sign filter; the load handler fills it with XL_Tumu, Negatif and
    ''' Pozitif.
    ''' </summary>
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Zeroes every stock with a balance into a count that has no lines yet, using the purchase
    ''' price.
    ''' </summary>
    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        Dim sql As String = ""
        Dim veri1, veri2, veri3 As New DataTable
        Dim ix As Long = 0
        Dim jx As Long = 0
        Dim vid As Long = 0
        Dim miktar As Double = 0
        Dim fiy As Double = 0
        Dim veri4 As New DataTable
        Dim gir_mik As Double = 0
        Dim cik_mik As Double = 0
        ' Val gives 0 for blank or non-numeric text, so both stop here.
        If Val(TextBox3.Text) = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "İşlem nosu boş olamaz", "T")
            TextBox3.Focus()
            Exit Sub
        End If

        If Val(HL_LISTE1.T_Kod.Tag) = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Mutlaka bir depo seçilmelidir.", "T")
            HL_LISTE1.Focus()
            Exit Sub
        End If

        ' An enabled TextBox3 means the count is still new and unsaved; lines need a stored count
        ' id.
        If TextBox3.Enabled = True Then
            eyaz.eyazdll4.SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
            TextBox8.Focus()
            Exit Sub
        End If

        'kayıt var mı yoksa sanal kayıt yapilacak
        sql = ""
        sql = "SELECT a_id, a_sira"
        sql = sql & " FROM " & KUL.tper & "stsaydet"
        sql = sql & " WHERE(a_id = " & Val(TextBox3.Text) & " )"
        veri1 = SQL_TABLO(sql, "T", False, False, False)

        ' Only an empty count may be filled this way, so no stock gets a second line.
        If veri1.Rows.Count > 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Bu işlem için Hiç kayıt olmamalıdır.", "T")
            Exit Sub
        End If

        'STOK LISTESI
        sql = ""
        sql = "SELECT a_id, a_kod, a_adi, a_giren, a_cikan, a_kalan, a_reftip"
        ' Stocks with a_selo = 1 and those with a_reftip 'A' are left out; a NULL a_selo is kept.
        sql = sql & " FROM " & KUL.tfrm & "stok where (a_selo !=1 or a_selo is null)  AND a_reftip !='A'"
        veri1 = SQL_TABLO(sql, "T", False, False, False)

        sql = ""
        sql = "SELECT MAX(a_sira) AS eb"
        sql = sql & " FROM " & KUL.tper & "stsaydet"
        sql = sql & " WHERE(a_id = " & Val(TextBox3.Text) & ")"
        veri3 = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
        ' Numbering continues after the highest a_sira; ix grows only when a line is written, so
        ' skipped stocks leave no gap.
        ix = 1 + NULN(veri3, 0, "eb")
        For jx = 0 To veri1.Rows.Count - 1
            vid = NULN(veri1, jx, "a_id")
            ' The balance is entries minus exits up to the count date in Ttextbox3, for the chosen
            ' depot, stock and a_reftip.
            gir_mik = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), vid, NULA(veri1, jx, "a_reftip"))
            cik_mik = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), vid, NULA(veri1, jx, "a_reftip"))
            miktar = gir_mik - cik_mik
            ' For balances -3, 0 and 4: XL_Tumu or any unmatched text writes -3 and 4, Negatif
            ' writes only -3, Pozitif writes only 4.
            Select Case ComboBox5.Text
                Case XL_Tumu
                    If miktar = 0 Then GoTo olk51
                Case Sozlukde_Bul("Negatif", L_LISAN)
                    If miktar >= 0 Then GoTo olk51
                Case Sozlukde_Bul("Pozitif", L_LISAN)
                    If miktar <= 0 Then GoTo olk51
                Case Else
                    If miktar = 0 Then GoTo olk51
            End Select
            ' Price is the stock's purchase price a_afiyat.
            fiy = Val(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_afiyat", CDbl(vid)))

            sql = ""
            sql = "INSERT INTO " & KUL.tper & "stsaydet"
            sql = sql & " (a_id, a_sira, a_depo_id, a_stok_id, a_tarih, a_mevcut, a_sayilan, a_miktar, a_mikdur, a_fiyat, a_tutar, a_kesin, a_cuser, a_cdate, a_ctime)"
            sql = sql & " VALUES ("
            sql = sql & " " & Val(TextBox3.Text) & ","                  'a_id
            sql = sql & " " & ix & ","                                'a_sira
            sql = sql & " " & Val(HL_LISTE1.T_Kod.Tag) & ","                  'a_depo
            sql = sql & " " & vid & ","                  'a_stok_id
            sql = sql & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "'," 'a_tarih
            ' Balance 5 at price 2 gives a_mevcut 5, a_sayilan 0, a_miktar -5, a_tutar -10;
            ' balance -3 gives a_miktar 3, a_tutar 6.
            sql = sql & " " & miktar & ","                  'a_mevcut
            sql = sql & " " & 0 & ","                  'a_sayilan
            sql = sql & " " & -miktar & ","                  'a_miktar
            sql = sql & " 'E',"                         'a_mikdur
            sql = sql & " " & fiy & ","                  'a_fiyat
            sql = sql & " " & fiy * -miktar & ","                  'a_tutar
            ' Lines start with a_kesin 0.
            sql = sql & " 0,"                  'a_kesin
            sql = sql & " " & Val(KUL.KOD) & ","                  'a_cuser
            sql = sql & " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "'," 'a_cdate
            sql = sql & " N'" & DateTime.Now.ToShortTimeString() & "'"          'a_ctime
            sql = sql & " )"
            eyaz.eyazdll4.SQL_KOS(sql, False)
            ix = ix + 1
' Skipped stocks jump here, past both the insert and the a_sira increment.
olk51:
        Next jx

        ' Reloads the count's lines so the new ones show.
        Detay_Yukle(Val(TextBox3.Text))

    End Sub

    Private Sub Label14_Click(sender As System.Object, e As System.EventArgs) Handles Label14.Click

    End Sub

    Private Sub Button18_Click(sender As System.Object, e As System.EventArgs) Handles Button18.Click
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Lists depot stocks with a non-zero balance that have no line in this count and opens
    ''' GroupBox2.
    ''' </summary>
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        Dim sql As String = ""
        Dim veri1 As New DataTable
        Dim j As Int32 = 0
        If TextBox3.Enabled = True Then
            eyaz.eyazdll4.SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
            TextBox8.Focus()
            Exit Sub
        End If

        ' Button1 showing XL_ONAYIPTAL means the count is approved, and approved counts must not
        ' change.
        If Button1.Text = XL_ONAYIPTAL Then
            eyaz.eyazdll4.SORU("Uyarı", "Onaylı Belge Değiştirilemez.", "T")
            TextBox8.Focus()
            Exit Sub
        End If

        eyaz.eyazdll4.FARE(Me, 1)
        sql = ""
        ' Only this user's marker rows are cleared, so runs by different users keep separate sets.
        sql = "DELETE FROM tbl_gsmik WHERE a_user = " & Val(eyaz.eyazdll4.KUL.KOD)
        eyaz.eyazdll4.SQL_KOS(sql, False)

        sql = ""
        sql = "SELECT a_id, a_stok_id"
        sql = sql & " FROM " & KUL.tper & "stsaydet"
        sql = sql & " WHERE(a_id = " & Val(TextBox3.Text) & ")"
        veri1 = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        ' One marker row per count line; only a_id (the stock id) matters here, the other columns
        ' are written as zero.
        For j = 0 To veri1.Rows.Count - 1
            sql = ""
            sql = "INSERT INTO tbl_gsmik (a_user, a_id, a_gir, a_cik, a_girmaliyet, a_cikmaliyet)"
            sql = sql & " VALUES "
            sql = sql & " ( "
            sql = sql & " " & Val(eyaz.eyazdll4.KUL.KOD) & ", "
            sql = sql & " " & eyaz.eyazdll4.NULN(veri1, j, "a_stok_id") & ", "
            sql = sql & " " & 0 & ", "
            sql = sql & " " & 0 & ", "
            sql = sql & " " & 0 & ", "
            sql = sql & " " & 0 & " "
            sql = sql & " ) "
            eyaz.eyazdll4.SQL_KOS(sql, False)
        Next
        ' The left join keeps stokdeg rows of the chosen depot; tbl_gsmik.a_id IS NULL drops every
        ' stock marked above, and a_kalan <> 0 drops empty balances.
        sql = ""
        sql = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_reftip, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_kalan, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_afiyat, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_sfiyat"
        sql = sql & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok INNER JOIN"
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id = " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id LEFT OUTER JOIN"
        sql = sql & " tbl_gsmik ON " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id = tbl_gsmik.a_id AND tbl_gsmik.a_user = " & Val(eyaz.eyazdll4.KUL.KOD)
        sql = sql & " WHERE "
        sql = sql & " (" & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_ambid = " & Val(HL_LISTE1.T_Kod.Tag) & ") AND "
        sql = sql & " (" & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_kalan <> 0) AND "
        sql = sql & " (tbl_gsmik.a_id IS NULL)"
        sql = sql & " ORDER BY " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod"

        veri1 = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        DGV5.DataSource = veri1
        Label22.Text = veri1.Rows.Count

        eyaz.eyazdll4.FARE(Me, 0)
        GroupBox2.Visible = True

    End Sub

    ''' <summary>
    ''' Writes every DGV5 row into the count as a zero-counted line.
    ''' </summary>
    Private Sub Button19_Click(sender As System.Object, e As System.EventArgs) Handles Button19.Click
        Dim veriax As New DataTable
        Dim sqlax As String = ""
        Dim ix, j As Integer
        Dim gir_mik, cik_mik, miktar As Double
        eyaz.eyazdll4.FARE(Me, 1)

        sqlax = ""
        sqlax = "SELECT MAX(a_sira) AS eb"
        sqlax = sqlax & " FROM " & eyaz.eyazdll4.KUL.tper & "stsaydet"
        sqlax = sqlax & " WHERE(a_id = " & Val(TextBox3.Text) & ")"
        veriax = eyaz.eyazdll4.SQL_TABLO(sqlax, "T", False, False, False)
        ' a_sira continues after the count's highest line, as in Button15.
        ix = eyaz.eyazdll4.NULN(veriax, 0, "eb") + 1

        ' No sign or zero filter here: each grid row becomes a line whatever its balance.
        For j = 0 To DGV5.Rows.Count - 1
            ' The balance is recomputed at the count date rather than taken from the grid's
            ' a_kalan.
            gir_mik = Stok_Gir_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), DGV5.X_NULN(j, "a_id"), DGV5.X_NULA(j, "a_reftip"))
            cik_mik = Stok_Cik_Mik(Ttextbox3.TextBox1.Text, Val(HL_LISTE1.T_Kod.Tag), DGV5.X_NULN(j, "a_id"), DGV5.X_NULA(j, "a_reftip"))
            miktar = gir_mik - cik_mik

            sqlax = ""
            sqlax = "INSERT INTO " & eyaz.eyazdll4.KUL.tper & "stsaydet"
            sqlax = sqlax & " (a_id, a_sira, a_depo_id, a_stok_id, a_tarih, a_mevcut, a_sayilan, a_miktar, a_mikdur, a_fiyat, a_tutar, a_kesin, a_cuser, a_cdate, a_ctime)"
            sqlax = sqlax & " VALUES ("
            sqlax = sqlax & " " & Val(TextBox3.Text) & ","                  'a_id
            sqlax = sqlax & " " & ix & ","                                'a_sira
            sqlax = sqlax & " " & Val(HL_LISTE1.T_Kod.Tag) & ","                  'a_depo
            sqlax = sqlax & " " & DGV5.X_NULN(j, "a_id") & ","                  'a_stok_id
            sqlax = sqlax & " N'" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "'," 'a_tarih
            sqlax = sqlax & " " & miktar & ","                  'a_mevcut
            sqlax = sqlax & " " & 0 & ","                  'a_sayilan
            sqlax = sqlax & " " & -miktar & ","                  'a_miktar
            sqlax = sqlax & " 'E',"                         'a_mikdur
            ' Unlike Button15, the price here is the sale price a_sfiyat; a balance of 4 at 10
            ' gives a_tutar -40.
            sqlax = sqlax & " " & DGV5.X_NULD(j, "a_sfiyat") & ","                  'a_fiyat
            sqlax = sqlax & " " & DGV5.X_NULD(j, "a_sfiyat") * -miktar & ","                  'a_tutar
            sqlax = sqlax & " 0,"                  'a_kesin
            sqlax = sqlax & " " & Val(eyaz.eyazdll4.KUL.KOD) & ","                  'a_cuser
            sqlax = sqlax & " N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.TTAR.TARIH()) & "'," 'a_cdate
            sqlax = sqlax & " N'" & DateTime.Now.ToShortTimeString() & "'"          'a_ctime
            sqlax = sqlax & " )"
            eyaz.eyazdll4.SQL_KOS(sqlax, False)
            ix = ix + 1
        Next j


        Detay_Yukle(Val(TextBox3.Text))
        eyaz.eyazdll4.FARE(Me, 0)
        ' The list is hidden once written; Button16 must run again to rebuild it.
        GroupBox2.Visible = False
        eyaz.eyazdll4.SORU("Bilgi", "Aktarım İşlemi Tamamlandı", "T")
        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' Prints the uncounted list through r_stok_sayma.frx.
    ''' </summary>
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click
        If DGV5.Rows.Count = 0 Then Exit Sub
        Dim veri1 As New DataTable
        Dim sql As String = ""

        If TextBox3.Enabled = True Then Exit Sub

        ' Same query as Button16, so it reflects the tbl_gsmik markers as Button16 last wrote them
        ' for this user, not lines added since.
        sql = ""
        sql = sql & "SELECT "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_kalan, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_afiyat, "
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stok.a_sfiyat"
        sql = sql & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stok INNER JOIN"
        sql = sql & " " & eyaz.eyazdll4.KUL.tfrm & "stokdeg ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id = " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id LEFT OUTER JOIN"
        sql = sql & " tbl_gsmik ON " & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_id = tbl_gsmik.a_id AND tbl_gsmik.a_user = " & Val(eyaz.eyazdll4.KUL.KOD)
        sql = sql & " WHERE "
        sql = sql & " (" & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_ambid = " & Val(HL_LISTE1.T_Kod.Tag) & ") AND "
        sql = sql & " (" & eyaz.eyazdll4.KUL.tfrm & "stokdeg.a_kalan <> 0) AND "
        sql = sql & " (tbl_gsmik.a_id IS NULL)"
        sql = sql & " ORDER BY " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod"

        veri1 = eyaz.eyazdll4.SQL_TABLO(sql, "VERI", True, True, True)

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_stok_sayma.frx"
        FR.R_VERI = veri1
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()

        eyaz.eyazdll4.FARE(Me, 0)

        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' Runs the text in V_SQL and shows the rows with r_sayfis.frx; an empty box does nothing.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Dim sql As String = ""
        Dim veri1 As New DataTable
        If V_SQL.Text = "" Then Exit Sub
        sql = V_SQL.Text
        veri1 = eyaz.eyazdll4.SQL_TABLO(sql, "VERI", True, True, True)

        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_sayfis.frx"
        FR.R_VERI = veri1
        FR.R_SQL = ""
        FR.MdiParent = genel.F_ANA
        FR.Show()
        eyaz.eyazdll4.FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Opens the price picker for the stock in TextBox6 and Label13 and copies the chosen price
    ''' into TextBox8.
    ''' </summary>
    Private Sub Label23_Click(sender As System.Object, e As System.EventArgs) Handles Label23.Click
        Dim FYT As New STOKFIYAT
        FYT.S_KODU.Text = TextBox6.Text
        FYT.S_ADI.Text = Label13.Text
        FYT.C_KODU.Text = "0"
        FYT.C_ADI.Text = ""
        FYT.DOLDUR()
        FYT.ShowDialog()
        TextBox8.Text = FYT.FIYAT.Text
        TextBox8.Focus()
        ' Disposed only after FIYAT has been read, since the result lives in the dialog's
        ' controls.
        FYT.Dispose()
    End Sub

    Private Sub DGV1_DoubleClick(sender As Object, e As System.EventArgs) Handles DGV1.DoubleClick
        Button4.PerformClick()
    End Sub

    ''' <summary>
    ''' Leaving the price box and changing the unit both run satir_hesapla, so a typed or picked
    ''' price and a new unit go through the same step.
    ''' </summary>
    Private Sub TextBox8_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox8.LostFocus
        satir_hesapla()
    End Sub

    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles BIRIMLER.SelectedIndexChanged
        satir_hesapla()
    End Sub
End Class

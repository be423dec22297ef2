' Supports an invoice form (FATURA_AL) with five routines that read data and fill its controls.
' IADE_BUL and SIP_BUL act on the product in the current XGrid1 row and the account id in
' TextBox19.Tag, showing quantity sums in labels and a filtered order list in XGrid2.
' Grid2_Olustur defines the columns of the form's tablo field. irsaliye_bagla then appends stkhdet
' lines tied to an invoice into tablo, so Grid2_Olustur must run first or its named column
' assignments fail. toplam_bul totals the rows of DGV1, subtracting a_tur 20 rows and adding every
' other row.
Imports System.Data.SqlClient
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms.DataGridViewCell
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils

Partial Public Class FATURA_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Label54 with the product name and three quantity labels for the current account and
    ''' product. Label58 is the sum of a_mik over a_tur 17 or 54, Label59 the sum over a_tur 20, and
    ''' Label60 their difference. For example, 10 and 3 give 7.
    ''' </summary>
    Sub IADE_BUL()
        If GroupBox6.Visible = False Then Exit Sub
        Dim sorgu As String = ""
        Dim tablo As New DataTable
        Dim stokid As Int64 = 0
        Dim stokadi As String = ""
        ' With no current cell, CurrentCell is Nothing and the row lookup throws. The catch sets
        ' stokid to 0, so the check below exits without querying.
        Try
            stokid = NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid")
            stokadi = NULA(XGrid1, XGrid1.CurrentCell.RowIndex, "sadi")
        Catch ex As Exception
            stokid = 0
        End Try
        ' A missing account (Tag value 0) also stops here, before any SQL runs or Label54 changes.
        If stokid = 0 Or Val(TextBox19.Tag) = 0 Then Exit Sub
        Label54.Text = stokadi

        sorgu = ""
        sorgu = "SELECT  SUM(a_mik) AS adet"
        sorgu += " FROM " & KUL.tper & "stkhdet"
        sorgu += " WHERE  "
        sorgu += " " & "(a_cari_id = " & Val(TextBox19.Tag) & ")" & " "
        sorgu += " " & "AND" & " " & "(a_stok_id = " & stokid & ")" & " "
        sorgu += " AND (a_tur = 17 OR a_tur = 54)"
        tablo = SQL_TABLO(sorgu, "T", False, False, False)
        Label58.Text = NULN(tablo, 0, "adet")
        ' This is the same query as above with only the a_tur condition changed. Both sums must
        ' use the same account and product filters, or the difference in Label60 is meaningless.
        sorgu = ""
        sorgu = "SELECT  SUM(a_mik) AS adet"
        sorgu += " FROM " & KUL.tper & "stkhdet"
        sorgu += " WHERE  "
        sorgu += " " & "(a_cari_id = " & Val(TextBox19.Tag) & ")" & " "
        sorgu += " " & "AND" & " " & "(a_stok_id = " & stokid & ")" & " "
        sorgu += " AND (a_tur = 20)"
        tablo = SQL_TABLO(sorgu, "T", False, False, False)
        Label59.Text = NULN(tablo, 0, "adet")

        Label60.Text = Val(Label58.Text) - Val(Label59.Text)
    End Sub


    ''' <summary>
    ''' Builds one order-line query from the on-screen filters and binds the result to XGrid2. It
    ''' does nothing while GroupBox3 is hidden.
    ''' </summary>
    Sub SIP_BUL()
        Dim sorgu As String = ""
        Dim tablo As New DataTable
        Dim i1 As Integer = 0
        If GroupBox3.Visible = False Then Exit Sub
        sorgu = ""
        sorgu = "SELECT "
        sorgu += " " & KUL.tper & "sipdet.a_tur, "
        sorgu += " " & KUL.tper & "sipdet.a_id, "
        sorgu += " " & KUL.tper & "sipdet.a_sira, "
        sorgu += " " & KUL.tper & "sipdet.a_tarih AS tarih, "
        sorgu += " " & KUL.tfrm & "ambar.a_adi As " & "Depo_Adi" & ", "
        sorgu += " " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        sorgu += " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan, " & KUL.tfrm & "cari.a_kod AS ckod, "
        sorgu += " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
        sorgu += " " & KUL.tper & "sipdet.a_tel, " & KUL.tper & "sipdet.a_ack, "
        sorgu += " " & KUL.tper & "sipdet.a_brmfiy, " & KUL.tper & "sipdet.a_kdv, " & KUL.tper & "sipdet.a_isk, "
        sorgu += " " & KUL.tper & "sipmas.a_kod, "
        sorgu += " " & KUL.tper & "sipmas.a_bno , " & KUL.tper & "sipdet.a_isk1, " & KUL.tper & "sipdet.a_isk2, " & KUL.tper & "sipdet.a_isk3, "
        sorgu += " " & KUL.tper & "sipdet.a_isk4," & KUL.tper & "sipdet.a_isk5,"
        sorgu += " " & KUL.tper & "sipdet.a_ambar_id ,"
        sorgu += " " & KUL.tper & "sipmas.a_ack As " & "GACK" & ","
        sorgu += " " & KUL.tper & "sipmas.a_kur_guncelle As " & "KURGUNCEL" & ", "
        sorgu += " " & KUL.tper & "sipdet.a_sbrm,"
        sorgu += " " & KUL.tper & "sipdet.a_sbrmcrp,"
        sorgu += " " & KUL.tper & "sipdet.a_sbrmfiy"
        sorgu += " FROM         " & KUL.tper & "sipdet INNER JOIN"
        sorgu += " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id INNER JOIN"
        sorgu += " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        sorgu += " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        sorgu += " " & KUL.tfrm & "ambar ON " & KUL.tper & "sipdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
        sorgu += " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        sorgu += " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id "

        ' ComboBox15 is compared with translated words from Sozlukde_Bul, so the match follows the
        ' language in L_LISAN. "Verilen" selects a_tur 34 and "Alınan" selects a_tur 33.
        If ComboBox15.Text = Sozlukde_Bul("Verilen", L_LISAN) Then sorgu += " WHERE  (" & KUL.tper & "sipdet.a_tur = 34) "
        If ComboBox15.Text = Sozlukde_Bul("Alınan", L_LISAN) Then sorgu += " WHERE  (" & KUL.tper & "sipdet.a_tur = 33) "

        ' An empty combo still gets a WHERE clause. The AND conditions appended next need a WHERE
        ' before them.
        If ComboBox15.Text = "" Then sorgu += " WHERE  (" & KUL.tper & "sipdet.a_tur = -1453) "
        ' Lines are kept only when the header has a_kesin = 1 and a_kapat = 0 and the line's
        ' a_refsira is null.
        sorgu += "  AND (" & KUL.tper & "sipmas.a_kesin = 1 ) AND (" & KUL.tper & "sipdet.a_refsira is null) "
        sorgu += " AND (" & KUL.tper & "sipmas.a_kapat =0 )"

        ' The TextBox5 date is converted by TTAR.TR2UK and its quotes are doubled before it goes
        ' into the literal. Only lines dated on or before it are listed.
        sorgu += "  AND (" & KUL.tper & "sipdet.a_tarih <= '" & CStr(TTAR.TR2UK(TextBox5.Text)).Replace("'", "''") & "' )"

        ' RadioButton1 keeps lines whose a_mik minus a_kapamik is above zero, and RadioButton2
        ' keeps lines where it is exactly zero. With neither checked, no quantity filter applies.
        ' The same difference is returned as kalan.
        If RadioButton1.Checked = True Then sorgu += " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
        If RadioButton2.Checked = True Then sorgu += " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
        ' Index 0 filters by the product of the current XGrid1 row, 1 by the selected account and
        ' 2 by both. With no current cell in XGrid1, indexes 0 and 2 match no product.
        If ComboBox5.SelectedIndex = 0 Then sorgu += " AND (" & KUL.tper & "sipdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid")) & ") "

        ' Index 1 reads the account id from TextBox19.Tag. An empty or non-numeric Tag gives 0
        ' through Val.
        If ComboBox5.SelectedIndex = 1 Then sorgu += " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        If ComboBox5.SelectedIndex = 2 Then
            sorgu += " AND (" & KUL.tper & "sipdet.a_stok_id = " & If(XGrid1.CurrentCell Is Nothing, 0, NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid")) & ") "
            sorgu += " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If

        ' The barcode filter applies only when CheckBox4 is checked and TextBox31 is not empty.
        ' The N prefix makes the literal Unicode, and single quotes are doubled.
        If CheckBox4.Checked = True Then
            If TextBox31.Text <> "" Then
                sorgu += " AND (" & KUL.tfrm & "stok.a_barkod = N" & "'" & TextBox31.Text.Replace("'", "''") & "'" & ")"
            End If
        End If

        ' Newest dates come first, and lines on the same date are ordered by a_sirano.
        sorgu += " ORDER BY " & KUL.tper & "sipdet.a_tarih DESC," & KUL.tper & "sipdet.a_sirano"

        Dim sip As DataTable = SQL_TABLO(sorgu, "siparis", False, False, False)
        XGrid2.DataSource = sip
        ' When the barcode search returns exactly one line, TextBox31 is cleared and focus moves
        ' to the a_tur column of row 0. With zero or several matches, the barcode text stays in
        ' the box.
        If CheckBox4.Checked = True Then
            If TextBox31.Text <> "" Then
                If sip.Rows.Count = 1 Then
                    TextBox31.Text = ""
                    XGrid2.GridView1.FocusedRowHandle = 0
                    XGrid2.GridView1.FocusedColumn = XGrid2.GridView1.Columns("a_tur")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the stkhdet lines whose a_fattur and a_fatid equal tur and id into the form's tablo
    ''' field. Each copied row is stamped with tur and id. Rows are appended and tablo is not
    ''' cleared here, so every call adds to the rows already present.
    ''' </summary>
    Sub irsaliye_bagla(tur As Long, id As Long)
        Dim sorgu As String = ""
        ' This local tablo holds the query result. Inside the loop, Me.tablo names the form's
        ' field that receives the new rows.
        Dim tablo As New DataTable
        Dim satir As DataRow
        Dim tabload As New DataTable
        Dim stok_id As Int64 = 0

        sorgu = ""
        sorgu = "SELECT "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_tur, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_id, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sira As sira, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sirano As sirano, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_mik as smik, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_brmfiy as sfiyat, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_kdv as skdvo, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_kdvtut as skdvtut, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk as sisko, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk1 as sisko1, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk2 as sisko2, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk3 as sisko3, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk4 as sisko4, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isk5 as sisko5, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sbrm as sabirim, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sbrmcrp as sbrmcarp, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sbrmmik as sbrmmik, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_sbrmfiy as sbrmfiy, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_isktut as sisktut, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_tutar as stutar, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_ack as sack, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_otv as otvy, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_otvtut as otvt, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_oivy as oivy, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_oivt as oivt, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_did as sdovtur, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_dtut as sdovtut, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_dkur as sdovkur, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_perid as per_id, "
        sorgu = sorgu & " " & KUL.tfrm & "stok.a_kod as skod, "
        sorgu = sorgu & " " & KUL.tfrm & "stok.a_adi as sadi, "
        sorgu = sorgu & " " & KUL.tfrm & "stok.a_birim as sbrm, "
        sorgu = sorgu & " " & KUL.tfrm & "stok.a_tur as sstur, "
        sorgu = sorgu & " " & KUL.tfrm & "stok.a_opsgun as sopsgun, "
        sorgu = sorgu & " " & KUL.tfrm & "ambar.a_adi as a_ambar_adi, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_ambar_id, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_indirim, "

        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_gsisko, "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_gsiskt, "

        ' sdovadi, sdovtutharic and MMSEV are selected as constants only to give the result those
        ' columns. The loop sets their real values.
        sorgu = sorgu & " " & "'' As " & "sdovadi" & ", "
        sorgu = sorgu & " " & "0.00 As " & "sdovtutharic" & ", "

        sorgu = sorgu & " " & KUL.tfrm & "stok.a_reftip, "
        sorgu = sorgu & " " & "0 As " & "MMSEV" & ", "

        sorgu = sorgu & " " & KUL.tfrm & "stok.a_selo"
        sorgu = sorgu & " FROM " & KUL.tper & "stkhdet LEFT OUTER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "ambar ON " & KUL.tper & "stkhdet.a_ambar_id = " & KUL.tfrm & "ambar.a_id LEFT OUTER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        sorgu = sorgu & " " & "WHERE "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_fattur = " & tur & " AND "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_fatid = " & id & " AND "

        ' Lines whose own a_tur equals the invoice type are excluded, as are lines with a non-null
        ' a_refsira.
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_tur <> " & tur & " AND "
        sorgu = sorgu & " " & KUL.tper & "stkhdet.a_refsira IS NULL "
        sorgu = sorgu & " " & "ORDER BY " & KUL.tper & "stkhdet.a_sirano "
        FARE(Me, 1)
        tablo = SQL_TABLO(sorgu, "T", False, False, False)
        For i1 As Int64 = 0 To tablo.Rows.Count - 1
            satir = Me.tablo.NewRow
            ' The invoice's type and number replace the line's own in a_tur and a_id. The line's
            ' original a_tur and a_id are kept in itur and ino below.
            satir("a_tur") = tur
            satir("a_id") = id
            satir("bos") = ""
            satir("sira") = Trim(NULA(tablo, i1, "sira"))
            satir("sid") = Trim(NULA(tablo, i1, "sid"))
            satir("sirano") = NULN(tablo, i1, "sirano")
            satir("skod") = Trim(NULA(tablo, i1, "skod"))
            satir("sadi") = Trim(NULA(tablo, i1, "sadi"))
            satir("smik") = NULD(tablo, i1, "smik")
            satir("sbrm") = Trim(NULA(tablo, i1, "sbrm"))
            satir("sfiyat") = NULD(tablo, i1, "sfiyat")
            satir("skdvo") = NULD(tablo, i1, "skdvo")
            satir("sisko") = NULD(tablo, i1, "sisko")
            satir("sisko1") = NULD(tablo, i1, "sisko1")
            satir("sisko2") = NULD(tablo, i1, "sisko2")
            satir("sisko3") = NULD(tablo, i1, "sisko3")
            satir("sisko4") = NULD(tablo, i1, "sisko4")
            satir("sisko5") = NULD(tablo, i1, "sisko5")
            satir("sack") = NULA(tablo, i1, "sack")
            ' stutar is recomputed as quantity times unit price, for example 2 × 50 = 100. The
            ' stored a_tutar value goes to tut_top instead.
            satir("stutar") = NULD(tablo, i1, "smik") * NULD(tablo, i1, "sfiyat")
            satir("sisktut") = NULD(tablo, i1, "sisktut")
            satir("skdvtut") = NULD(tablo, i1, "skdvtut")

            satir("sdovtur") = NULN(tablo, i1, "sdovtur")

            ' The currency code is looked up in tbl_doviz by the line's a_did.
            satir("sdovadi") = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(tablo, i1, "sdovtur"))
            satir("sdovtut") = NULD(tablo, i1, "sdovtut")
            satir("sdovkur") = NULD(tablo, i1, "sdovkur")

            ' This is the foreign amount with the VAT rate removed, divided by quantity. For
            ' example, 236 / 1.18 / 2 = 100. A zero quantity gives 0 instead of dividing. The
            ' result then passes through kurus with 2.
            satir("sdovtutharic") = If(NULD(tablo, i1, "smik") <> 0, NULD(tablo, i1, "sdovtut") / (1 + (NULD(tablo, i1, "skdvo") / 100)) / NULD(tablo, i1, "smik"), 0)
            satir("sdovtutharic") = kurus(Val(satir("sdovtutharic")), 2)

            satir("a_indirim") = NULD(tablo, i1, "a_indirim")
            satir("a_gsisko") = NULD(tablo, i1, "a_gsisko")
            satir("a_gsiskt") = NULD(tablo, i1, "a_gsiskt")

            satir("itur") = NULN(tablo, i1, "a_tur")
            satir("ino") = NULN(tablo, i1, "a_id")
            satir("tut_kdv") = NULD(tablo, i1, "skdvtut")
            satir("tut_isk") = NULD(tablo, i1, "sisktut")
            satir("tut_top") = NULD(tablo, i1, "stutar")

            satir("otvy") = NULD(tablo, i1, "otvy")
            satir("otvt") = NULD(tablo, i1, "otvt")
            satir("oivy") = NULD(tablo, i1, "oivy")
            satir("oivt") = NULD(tablo, i1, "oivt")

            satir("per_id") = NULD(tablo, i1, "per_id")
            ' The person's name is fetched from the personel table by a_perid.
            satir("per_ad") = VT_BILGI(KUL.tfrm & "personel", "a_id", "a_adi", NULN(tablo, i1, "per_id"))
            satir("sstur") = Trim(NULA(tablo, i1, "sstur"))
            satir("a_ambar_adi") = NULA(tablo, i1, "a_ambar_adi")
            satir("a_ambar_id") = NULN(tablo, i1, "a_ambar_id")

            satir("sopsgun") = NULN(tablo, i1, "sopsgun")
            ' When the line has no secondary unit (a_sbrm empty), the stock's base unit is used
            ' with multiplier 1. Quantity and price then mirror smik and sfiyat.
            If NULA(tablo, i1, "sabirim") <> "" Then
                satir("sabirim") = NULA(tablo, i1, "sabirim")
                satir("sbrmcarp") = NULD(tablo, i1, "sbrmcarp")
                satir("sbrmmik") = NULD(tablo, i1, "sbrmmik")
                satir("sbrmfiy") = NULD(tablo, i1, "sbrmfiy")
            Else
                satir("sabirim") = Trim(NULA(tablo, i1, "sbrm"))
                satir("sbrmcarp") = 1
                satir("sbrmmik") = NULD(tablo, i1, "smik")
                satir("sbrmfiy") = NULD(tablo, i1, "sfiyat")
            End If
            satir("a_reftip") = NULA(tablo, i1, "a_reftip")
            satir("MMSEV") = 0
            satir("a_selo") = NULN(tablo, i1, "a_selo")
            ' Unit price including tax is the stored a_tutar divided by quantity. For example, 118
            ' / 2 = 59, and zero quantity gives 0.
            satir("sbrmfykdv") = If(NULD(tablo, i1, "smik") <> 0, NULD(tablo, i1, "stutar") / NULD(tablo, i1, "smik"), 0)
            Me.tablo.Rows.Add(satir)
        Next
        ' Str reserves a leading space for the sign of positive numbers, so the label text starts
        ' with a space.
        L_SATSAY.Text = Str(Me.tablo.Rows.Count)
        FARE(Me, 0)
    End Sub




    ''' <summary>
    ''' Adds the column schema of the form's tablo field. DataTable rejects a duplicate column name,
    ''' so this must run only once per form. Columns such as bos1, S, indirim, masraf, sidnew,
    ''' a_sipdur and a_reftur are not set by irsaliye_bagla and stay empty in the rows it adds.
    ''' </summary>
    Sub Grid2_Olustur()
        Dim col(38) As DataGridTextBoxColumn
        ''''''''''''''''2.DataGrid''''''''''''''''''''''''
        tablo.Columns.Add("a_tur", GetType(Integer))
        tablo.Columns.Add("a_id", GetType(Integer))
        tablo.Columns.Add("bos", GetType(String))
        tablo.Columns.Add("bos1", GetType(String))
        tablo.Columns.Add("sira", GetType(String))
        tablo.Columns.Add("sirano", GetType(Integer))
        tablo.Columns.Add("sid", GetType(String))
        tablo.Columns.Add("skod", GetType(String))
        tablo.Columns.Add("sadi", GetType(String))

        ' Amounts, rates and quantities are Double. sira and sid are strings, matching the trimmed
        ' text that irsaliye_bagla writes into them.
        tablo.Columns.Add("smik", GetType(Double))
        tablo.Columns.Add("sbrm", GetType(String))
        tablo.Columns.Add("sfiyat", GetType(Double))
        tablo.Columns.Add("skdvo", GetType(Double))
        tablo.Columns.Add("sisko", GetType(Double))
        tablo.Columns.Add("sisko1", GetType(Double))
        tablo.Columns.Add("sisko2", GetType(Double))
        tablo.Columns.Add("sisko3", GetType(Double))
        tablo.Columns.Add("sisko4", GetType(Double))
        tablo.Columns.Add("sisko5", GetType(Double))
        tablo.Columns.Add("sack", GetType(String))

        tablo.Columns.Add("S", GetType(String))
        tablo.Columns.Add("stutar", GetType(Double))
        tablo.Columns.Add("sisktut", GetType(Double))
        tablo.Columns.Add("skdvtut", GetType(Double))
        tablo.Columns.Add("sdovtur", GetType(Integer))
        tablo.Columns.Add("sdovtut", GetType(Double))
        tablo.Columns.Add("sdovkur", GetType(Double))

        ' itur and ino keep the copied line's own type and number, stored as Double.
        tablo.Columns.Add("itur", GetType(Double))
        tablo.Columns.Add("ino", GetType(Double))
        tablo.Columns.Add("tut_kdv", GetType(Double))
        tablo.Columns.Add("tut_isk", GetType(Double))
        tablo.Columns.Add("tut_top", GetType(Double))
        tablo.Columns.Add("otvy", GetType(Double))
        tablo.Columns.Add("otvt", GetType(Double))
        tablo.Columns.Add("oivy", GetType(Double))
        tablo.Columns.Add("oivt", GetType(Double))

        tablo.Columns.Add("per_id", GetType(Double))
        tablo.Columns.Add("per_ad", GetType(String))
        tablo.Columns.Add("indirim", GetType(Double))
        tablo.Columns.Add("masraf", GetType(Double))

        tablo.Columns.Add("sstur", GetType(String))
        tablo.Columns.Add("sidnew", GetType(String))
        tablo.Columns.Add("sabirim", GetType(String))
        tablo.Columns.Add("sbrmcarp", GetType(Double))
        tablo.Columns.Add("sbrmmik", GetType(Double))
        tablo.Columns.Add("sbrmfiy", GetType(Double))
        tablo.Columns.Add("a_sipdur", GetType(String))

        tablo.Columns.Add("a_ambar_adi", GetType(String))
        tablo.Columns.Add("a_ambar_id", GetType(Integer))

        tablo.Columns.Add("a_indirim", GetType(Double))

        tablo.Columns.Add("a_gsisko", GetType(Double))
        tablo.Columns.Add("a_gsiskt", GetType(Double))

        tablo.Columns.Add("sdovadi", GetType(String))
        tablo.Columns.Add("sdovtutharic", GetType(Double))

        tablo.Columns.Add("a_reftip", GetType(String))
        tablo.Columns.Add("MMSEV", GetType(Integer))
        tablo.Columns.Add("a_selo", GetType(Integer))

        tablo.Columns.Add("sopsgun", GetType(Integer))
        tablo.Columns.Add("sbrmfykdv", GetType(Double))
        tablo.Columns.Add("a_reftur", GetType(String))
    End Sub


    ''' <summary>
    ''' Sums a_tuttop into Label32 and a_kdvtop into Label52 across every DGV1 row. Rows with a_tur
    ''' 20 are subtracted. For example, a row of 100 plus a type-20 row of 30 gives 70.
    ''' </summary>
    Public Sub toplam_bul()
        Dim t As Integer = 0
        Dim t1 As Double = 0
        Dim t2 As Double = 0
        For t = 0 To DGV1.X_RowCount - 1
            If DGV1.X_NULD(t, "a_tur") = 20 Then
                t1 = t1 - DGV1.X_NULD(t, "a_tuttop")
                t2 = t2 - DGV1.X_NULD(t, "a_kdvtop")
            Else
                t1 = t1 + DGV1.X_NULD(t, "a_tuttop")
                t2 = t2 + DGV1.X_NULD(t, "a_kdvtop")
            End If
        Next
        ' Both totals are shown with thousands grouping and two decimals.
        Label52.Text = Format(t2, "##,###.#0")
        Label32.Text = Format(t1, "##,###.#0")

    End Sub

End Class

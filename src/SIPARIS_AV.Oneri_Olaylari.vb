' Lists received-order lines from the database, lets the user move chosen lines into a second grid
' and picks the supplier and the filter values used along the way. Load prepares the warehouse
' list, both grids and the filter defaults; Button2 then builds a parameterised query from every
' filled filter and binds the result to XDG1. Button4 copies the selected XDG1 rows into XDG2's
' table and recalculates each new row, and Button1 later writes those rows as a given order and
' stamps the supplier into each source line's a_akcari_id. The "not ordered" and "ordered" filters
' read that column back.
Imports eyaz.eyazdll4

' Load and the handlers of the order suggestion form, on the form's own
' column setup (Grid1_Olustur, Grid2_Olustur), its subs (depo_doldur, KALEM_HESAPLA, Button1_Click) and
' the order form SIPARIS (alınan sipariş = tür 33, verilen sipariş = tür 34).
Partial Public Class SIPARIS_AV

    Private Sub SIPARIS_AV_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        depo_doldur()
        Grid1_Olustur()
        Grid2_Olustur()
        ' Both date fields start at today, so the first search covers only today's lines.
        TextBox1.Text = CStr(TTAR.TARIH())
        TextBox2.Text = CStr(TTAR.TARIH())
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Tümü", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Sipariş Verilmemiş", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Sipariş Verilmiş", L_LISAN))
        ' Button2 tests SelectedIndex 1 and 2, so the three items must stay in this order; index 1
        ' makes the default search list only lines with no supplier recorded.
        ComboBox1.SelectedIndex = 1
        ' These Enabled states are set from the checkboxes here once; the CheckedChanged handlers
        ' keep them in step afterwards.
        SGruplar1.Calis = True : SGruplar1.Birlikte = CHK_BAGIMSIZ.Checked : SGruplar1.Calistir()
        SGruplar1.Enabled = CHK_GRP.Checked
        ComboBox2.Enabled = CheckBox1.Checked
        Cmb_ILET.Enabled = CHK_ILET.Checked
    End Sub

    ''' <summary>"Bul": alınan sipariş satırları (tür 33) süzgeçlere göre XDG1'e listelenir.</summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Prm holds name, value pairs in sequence; each filter appends its name then its value, so
        ' a pair never splits.
        Dim Prm As New List(Of Object)
        Dim SQL As String
        SQL = "SELECT sipdet.a_tarih AS Siparis_Tarihi, sipdet.a_stok_id AS Stok_id, stok.a_kod AS Stok_Kodu, stok.a_adi AS Stok_Adi,"
        SQL &= " sipdet.a_sbrm AS Stok_Birim, sipdet.a_mik AS Miktar, COALESCE(sipdet.a_kapamik, 0) AS Kapanan_Miktar,"
        ' Kalan_Miktar treats a null as 0: 10 ordered with 4 closed gives 6, and Button4 uses that
        ' 6 as the new line's quantity.
        SQL &= " COALESCE(sipdet.a_mik, 0) - COALESCE(sipdet.a_kapamik, 0) AS Kalan_Miktar, sipdet.a_brmfiy AS Birim_Fiyat,"
        SQL &= " sipdet.a_tel AS Siparis_Telefon, sipdet.a_ack AS Siparis_Aciklamasi, sipdet.a_kdv AS Kdv_Oran, sipdet.a_kdvtut AS Kdv_Tutar,"
        SQL &= " sipdet.a_isk AS Isk_Oran, sipdet.a_isk1 AS Isk_Oran1, sipdet.a_isk2 AS Isk_Oran2, sipdet.a_isk3 AS Isk_Oran3,"
        SQL &= " sipdet.a_isk4 AS Isk_Oran4, sipdet.a_isk5 AS Isk_Oran5, sipdet.a_isktut AS Isk_Tutar, sipdet.a_tutar AS Toplam,"
        SQL &= " cari.a_kod AS Cari_Kodu, cari.a_adi AS Cari_Adi, yazar.a_kod AS Yazar_Kodu, yazar.a_adi AS Yazar_Adi,"
        SQL &= " yayinevi.a_kod AS Yayin_Evi_Kodu, yayinevi.a_adi AS Yayin_Evi_Adi, sipdet.a_akcari_id, sipdet.a_tur, sipdet.a_id,"
        SQL &= " sipdet.a_did, sipdet.a_dkur, sipdet.a_dtut, sipdet.a_gsisko AS Genel_Isk, sipdet.a_ambar_id, ambar.a_adi AS a_ambar_adi"
        SQL &= " FROM " & KUL.tper & "sipdet AS sipdet"
        SQL &= " INNER JOIN " & KUL.tper & "sipmas AS sipmas ON sipmas.a_tur = sipdet.a_tur AND sipmas.a_id = sipdet.a_id"
        SQL &= " INNER JOIN " & KUL.tfrm & "stok AS stok ON stok.a_id = sipdet.a_stok_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "cari AS cari ON cari.a_id = sipmas.a_cari_id"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "yazar AS yazar ON yazar.a_id = stok.a_yazar"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi AS yayinevi ON yayinevi.a_id = stok.a_yayinevi"
        SQL &= " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS ambar ON ambar.a_id = sipdet.a_ambar_id"
        ' Only received-order lines, type 33, are ever listed.
        SQL &= " WHERE sipdet.a_tur = 33"
        ' A date bound is added only when the text converts to a valid date; an empty or
        ' unreadable field leaves that side of the range open.
        If IsDate(TTAR.TR2UK(TextBox1.Text)) Then SQL &= " AND sipdet.a_tarih >= @BAS" : Prm.AddRange({"@BAS", CDate(TTAR.TR2UK(TextBox1.Text))})
        If IsDate(TTAR.TR2UK(TextBox2.Text)) Then SQL &= " AND sipdet.a_tarih <= @BIT" : Prm.AddRange({"@BIT", CDate(TTAR.TR2UK(TextBox2.Text))})
        If Trim(TextBox6.Text) <> "" Then SQL &= " AND stok.a_kod = @STOK" : Prm.AddRange({"@STOK", Trim(TextBox6.Text)})
        If Trim(TextBox3.Text) <> "" Then SQL &= " AND cari.a_kod = @CARI" : Prm.AddRange({"@CARI", Trim(TextBox3.Text)})
        If Trim(TextBox7.Text) <> "" Then SQL &= " AND yazar.a_kod = @YAZAR" : Prm.AddRange({"@YAZAR", Trim(TextBox7.Text)})
        If Trim(TextBox5.Text) <> "" Then SQL &= " AND yayinevi.a_kod = @YAYIN" : Prm.AddRange({"@YAYIN", Trim(TextBox5.Text)})
        ' The % on both sides matches the text anywhere in the description.
        If Trim(TextBox4.Text) <> "" Then SQL &= " AND sipdet.a_ack LIKE @ACK" : Prm.AddRange({"@ACK", "%" & Trim(TextBox4.Text) & "%"})
        If Trim(T_GRUP5.Text) <> "" Then SQL &= " AND stok.a_grup5 = @GRUP5" : Prm.AddRange({"@GRUP5", Trim(T_GRUP5.Text)})
        If Trim(T_GRUP6.Text) <> "" Then SQL &= " AND stok.a_grup6 = @GRUP6" : Prm.AddRange({"@GRUP6", Trim(T_GRUP6.Text)})
        If CHK_GRP.Checked Then
            Dim Gruplar() As ComboBox = {SGruplar1.G1, SGruplar1.G2, SGruplar1.G3, SGruplar1.G4}
            ' Combo i maps by position to stok.a_grup(i+1) and parameter @G(i+1), so G3 filters
            ' a_grup3; an empty or "all" combo adds nothing.
            For i As Integer = 0 To Gruplar.Length - 1
                If Gruplar(i).Text <> "" AndAlso Gruplar(i).Text <> XL_Tumu Then
                    SQL &= " AND stok.a_grup" & (i + 1) & " = @G" & (i + 1) : Prm.AddRange({"@G" & (i + 1), Trim(Gruplar(i).Text)})
                End If
            Next
        End If
        ' D_Combo index 0 is "all warehouses"; the others end with the warehouse id (depo_doldur).
        If D_Combo.SelectedIndex > 0 Then
            ' The same last-word rule as Button1 applies, so "Merkez Depo 5" filters warehouse 5.
            SQL &= " AND sipdet.a_ambar_id = @AMBAR" : Prm.AddRange({"@AMBAR", CLng(Val(D_Combo.Text.Split(" ")(D_Combo.Text.Split(" ").Length - 1)))})
        End If
        ' Button1 marks a source line with the supplier it was ordered from in a_akcari_id.
        If ComboBox1.SelectedIndex = 1 Then SQL &= " AND COALESCE(sipdet.a_akcari_id, 0) = 0"
        ' Index 0 adds neither condition and lists lines whether or not they were ordered.
        If ComboBox1.SelectedIndex = 2 Then SQL &= " AND COALESCE(sipdet.a_akcari_id, 0) <> 0"
        SQL &= " ORDER BY sipdet.a_tarih, sipdet.a_id, sipdet.a_sira"
        ' Each search replaces XDG1's data with the new result.
        XDG1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
    End Sub

    ''' <summary>"..." of "Sipariş Yeri": the supplier the order is given to (TextBox14, its id in Tag, name in Label9).</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim XFRM As New CARI_Y
        XFRM.ShowDialog()
        ' The Tag keeps the supplier id; Button1 stops when Val of this Tag is 0.
        If XFRM.KOD <> "" Then TextBox14.Text = XFRM.KOD : TextBox14.Tag = XFRM.ID : Label9.Text = XFRM.ADI
        XFRM.Dispose()
        TextBox14.Focus()
    End Sub

    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button1 reads the Tag, so this lookup makes a typed code work without the dialog.
    ''' </summary>
    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        TextBox14.Tag = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox14.Text)
        Label9.Text = VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_adi", TextBox14.Text)
    End Sub

    ''' <summary>"Seçilenleri Listeye At": the selected received-order lines become lines of the order (XDG2).</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' New rows go straight into XDG2's bound DataTable, so the grid shows them without a
        ' reload.
        Dim LTAR As DataTable = CType(XDG2.DataSource, DataTable)
        For Each S As Integer In XDG1.GridView1.GetSelectedRows()
            ' Negative handles are not data rows and are skipped.
            If S < 0 Then Continue For
            Dim R As DataRow = LTAR.NewRow()
            ' The count is read before the add, so positions are 1-based: the third row added gets
            ' 3.
            R("sira") = LTAR.Rows.Count + 1
            R("sid") = XDG1.X_NULA(S, "Stok_id")
            R("skod") = XDG1.X_NULA(S, "Stok_Kodu")
            R("sadi") = XDG1.X_NULA(S, "Stok_Adi")
            ' The new line orders only what is still open; the closed quantity is kept alongside
            ' in skar.
            R("smik") = XDG1.X_NULD(S, "Kalan_Miktar")
            R("skar") = XDG1.X_NULD(S, "Kapanan_Miktar")
            R("stel") = XDG1.X_NULA(S, "Siparis_Telefon")
            R("sack") = XDG1.X_NULA(S, "Siparis_Aciklamasi")
            R("sbrm") = XDG1.X_NULA(S, "Stok_Birim")
            R("sfiyat") = XDG1.X_NULD(S, "Birim_Fiyat")
            R("skdvo") = XDG1.X_NULD(S, "Kdv_Oran")
            R("sisko") = XDG1.X_NULD(S, "Isk_Oran")
            R("sisko1") = XDG1.X_NULD(S, "Isk_Oran1")
            R("sisko2") = XDG1.X_NULD(S, "Isk_Oran2")
            R("sisko3") = XDG1.X_NULD(S, "Isk_Oran3")
            R("sisko4") = XDG1.X_NULD(S, "Isk_Oran4")
            R("sisko5") = XDG1.X_NULD(S, "Isk_Oran5")
            R("sgisko") = XDG1.X_NULD(S, "Genel_Isk")
            R("sdovtur") = XDG1.X_NULA(S, "a_did")
            R("sdovkur") = XDG1.X_NULD(S, "a_dkur")
            R("sdovtut") = XDG1.X_NULD(S, "a_dtut")
            ' The source line's supplier, type and id travel with the row; Button1 uses a_tur and
            ' a_id to mark that source line.
            R("a_akcari_id") = XDG1.X_NULA(S, "a_akcari_id")
            R("a_tur") = XDG1.X_NULA(S, "a_tur")
            R("a_id") = XDG1.X_NULA(S, "a_id")
            R("c_kod") = XDG1.X_NULA(S, "Cari_Kodu")
            R("c_adi") = XDG1.X_NULA(S, "Cari_Adi")
            ' A null warehouse id becomes 0 here instead of staying null.
            R("a_ambar_id") = CInt(XDG1.X_NULN(S, "a_ambar_id"))
            R("a_ambar_adi") = XDG1.X_NULA(S, "a_ambar_adi")
            LTAR.Rows.Add(R)
            ' The row just added is the last one, so its index is Count - 1.
            KALEM_HESAPLA(LTAR.Rows.Count - 1, "H")
        Next
    End Sub

    ''' <summary>"Seçileni Listeden Kaldır".</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If XDG2.RowCount = 0 Then Exit Sub
        ' Only the focused row is removed; the source line in XDG1 is untouched.
        XDG2.GridView1.DeleteRow(XDG2.X_Secili_Satir)
    End Sub

    ''' <summary>"..." of "Stok Kodu": the stock picked goes to TextBox6 (id in Tag, name in Label24).</summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim SS As New STOK_Y
        ' STU is cleared before the dialog opens.
        SS.STU = ""
        SS.ShowDialog()
        If Trim(SS.KOD) <> "" Then
            TextBox6.Text = SS.KOD
            ' The id and name are looked up again by the chosen code instead of taken from the
            ' dialog.
            TextBox6.Tag = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", TextBox6.Text)
            Label24.Text = VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_adi", TextBox6.Text)
        End If
        SS.Dispose()
        TextBox6.Focus()
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        ' F3 opens the same stock picker as the button.
        If e.KeyCode = Keys.F3 Then Button15_Click(sender, e)
    End Sub

End Class

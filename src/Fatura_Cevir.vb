' Merges several stock-movement documents of one type and one current account into a single new
' document. Button2 runs bul to list the account's documents that have not been taken over yet in
' DGV1. Moving the current cell in DGV1 shows each document's lines in DGV2 through bul_det,
' Button3 copies selected rows into DGV3, and Button5 removes them. Button7 inserts a new master
' row, copies every line of each DGV3 document into it, repoints their faturakapat rows, deletes
' the source documents and then writes the summed totals. ComboBox1 picks the source type and,
' through tur_doldur2, limits ComboBox2 to the matching target type. GroupBox1 stays locked
' between Button2 and BYeni, so the filter used to fill DGV3 can't change before the merge.
Imports eyaz.eyazdll4

Public Class Fatura_Cevir
    ''' <summary>
    ''' Loads the lines of one document (type Tur, id Id) from the stkhdet table into DGV2, joined
    ''' to the stok table for code, name and stock type, ordered by a_sira. The table names are
    ''' prefixed with KUL.tper and KUL.tfrm respectively.
    ''' </summary>
    Sub bul_det(ByVal Tur As Int64, ByVal Id As Int64)
        Dim Sorgu As String = ""
        Dim DT_DET As New DataTable
        ' FARE is called with 1 here and with 0 once the grid is bound, so it brackets the query.
        FARE(Me, 1)
        Sorgu = "SELECT "
        Sorgu = Sorgu & " SHD.a_tur, "
        Sorgu = Sorgu & " SHD.a_id, "
        Sorgu = Sorgu & " SHD.a_sira, "
        Sorgu = Sorgu & " SHD.a_cari_id, "
        Sorgu = Sorgu & " SHD.a_ambar_id, "
        Sorgu = Sorgu & " SHD.a_stok_id, "
        Sorgu = Sorgu & " S.a_kod, "
        Sorgu = Sorgu & " S.a_adi, "
        Sorgu = Sorgu & " SHD.a_mik, "
        Sorgu = Sorgu & " SHD.a_brmfiy, "
        Sorgu = Sorgu & " SHD.a_kdvtut, "
        Sorgu = Sorgu & " SHD.a_isktut, "
        Sorgu = Sorgu & " SHD.a_otvtut, "
        Sorgu = Sorgu & " SHD.a_tutar ,"
        Sorgu = Sorgu & " S.a_reftip "
        Sorgu = Sorgu & " FROM " & KUL.tper & "stkhdet AS SHD INNER JOIN"
        Sorgu = Sorgu & " " & KUL.tfrm & "stok AS S ON SHD.a_stok_id = S.a_id"
        ' Tur and Id are Int64, so they concatenate as plain digits. The 0, 0 call from
        ' DGV1_CurrentCellChanged matches only lines stored with type 0 and id 0.
        Sorgu = Sorgu & " WHERE (SHD.a_tur = " & Tur & ") AND (SHD.a_id = " & Id & ")"
        Sorgu = Sorgu & " ORDER BY SHD.a_sira"
        DT_DET = SQL_TABLO(Sorgu, "T", False, False, False)
        ' Rebinding replaces whatever lines the previously selected document showed.
        DGV2.DataSource = DT_DET
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Fills DGV1 with the documents that can be merged. These are master rows of the type chosen
    ''' in ComboBox1 for the selected account, dated between TbTarih1 and TbTarih2, marked active,
    ''' without an mf_id/mf_tur link, not flagged a_efat = 1, and not referenced by lines of another
    ''' document type.
    ''' </summary>
    Sub bul()
        Dim Sorgu As String = ""
        Dim DT_exc As New DataTable
        Dim TurTxt As String = ""
        FARE(Me, 1)
        ' ComboBox1.SelectedValue holds the maxid a_id loaded by tur_doldur1. Val turns it into
        ' the number used twice below and yields 0 for non-numeric text.
        TurTxt = Trim(ComboBox1.SelectedValue.ToString)
        Sorgu = "SELECT   M.a_tur, M.a_id, M.a_cari_id, M.a_tarih, M.a_kod, M.a_bno, M.a_ack, M.a_tuttop, stkhdet.Tane, M.a_sube_id"
        Sorgu = Sorgu & " FROM   " & KUL.tper & "stkhmas AS M LEFT OUTER JOIN"
        Sorgu = Sorgu & " (SELECT a_ftur, a_fid, SUM(a_tutar) AS Tutar"
        Sorgu = Sorgu & "   FROM " & KUL.tper & "faturakapat"
        Sorgu = Sorgu & "   GROUP BY a_ftur, a_fid) AS fat_kapa ON M.a_tur = fat_kapa.a_ftur AND M.a_id = fat_kapa.a_fid LEFT OUTER JOIN"
        ' Counts detail lines per (line type, a_fattur, a_fatid). a_fattur/a_fatid point a line at
        ' another document, so a non-null count for a master row means some line already refers to
        ' it.
        Sorgu = Sorgu & " (SELECT COUNT(a_id) AS Tane, a_tur, a_fattur, a_fatid"
        Sorgu = Sorgu & "   FROM " & KUL.tper & "stkhdet"
        Sorgu = Sorgu & "   GROUP BY a_tur, a_fattur, a_fatid"
        ' Example: with source type 70, lines of type 70 are ignored by the HAVING. A line of type
        ' 11 with a_fattur 70 and a_fatid 5 makes Tane non-null for document 70/5, and the Tane IS
        ' NULL test then drops that document.
        Sorgu = Sorgu & "   HAVING (a_tur <> " & Val(TurTxt) & ")) AS stkhdet ON M.a_tur = stkhdet.a_fattur AND M.a_id = stkhdet.a_fatid"
        Sorgu = Sorgu & " WHERE  (M.a_ka = N'A') "
        Sorgu = Sorgu & " AND (M.a_tur = " & Val(TurTxt) & ") "
        ' A document counts as unlinked only when both mf_id and mf_tur are 0 or NULL.
        Sorgu = Sorgu & " AND (M.mf_id = 0 OR M.mf_id IS NULL) AND (M.mf_tur = 0 OR M.mf_tur IS NULL) "
        ' The selected account id lives in CARI_HESAP.T_Kod.Tag. Button2 refuses to call bul while
        ' Val of it is 0.
        Sorgu = Sorgu & " AND (M.a_cari_id = " & Val(CARI_HESAP.T_Kod.Tag) & ") "
        ' TarihUk values are embedded as N'...' literals with single quotes doubled, and BETWEEN
        ' includes both end dates.
        Sorgu = Sorgu & " AND (M.a_tarih Between N'" & Replace(TbTarih1.TarihUk, "'", "''") & "' AND N'" & Replace(TbTarih2.TarihUk, "'", "''") & "')"
        Sorgu = Sorgu & " AND (stkhdet.Tane IS NULL) "
        ' The explicit IS NULL branch keeps rows whose a_efat is NULL, since NULL <> 1 alone would
        ' drop them.
        Sorgu = Sorgu & " AND (M.a_efat <> 1 or M.a_efat is null) "
        Sorgu = Sorgu & " ORDER BY M.a_tarih"
        DT_exc = SQL_TABLO(Sorgu, "T", False, False, False)
        DGV1.DataSource = DT_exc
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Sets up the form: account caption, default dates, the ENT_GIT focus chain, the column
    ''' layouts of the three grids, the type combos and the document-number and note boxes.
    ''' </summary>
    Private Sub Fatura_Cevir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Dim TurTxt As Int64 = 0
        Dim TMP_Font As Font
        Dim TMP_Font2 As Font
        Dim Izgara As IZGARA2
        Dim Izgara2 As IZGARA2
        Dim Izgara3 As IZGARA2
        CARI_HESAP.T_BASLIK.Text = Sozlukde_Bul("Cari Hesap", L_LISAN)
        CARI_HESAP.T_BASLIK.Tag = "CARI_Y"
        ' ENT_GIT chains CARI_HESAP to TbTarih1, TbTarih1 to TbTarih2 and TbTarih2 to Button2.
        CARI_HESAP.T_ENT_GIT = TbTarih1
        ' All three date boxes start at TTAR.TARIH. TbTarih1 and TbTarih2 bound the search in bul,
        ' and TbTarih3 dates the merged document in Button7.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        TbTarih3.TextBox1.Text = TTAR.TARIH
        Tmetin1.Metin.Text = ""
        Tmetin2.Metin.Text = ""
        TbTarih1.ENT_GIT = TbTarih2
        TbTarih2.ENT_GIT = Button2
        TMP_Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Izgara = New IZGARA2
        With Izgara
            ' DGV1 columns 0 to 2 (type, id, account id) get width 0 and False flags.
            ' DGV1_CurrentCellChanged and Button3 still read a_tur, a_id and a_cari_id from them
            ' by name.
            .Kolon_Ekle(DGV1, "T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 1, "Evrak Id", "a_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 2, "Cari Id", "a_cari_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 3, "Tarih", "a_tarih", 90, 20, "", "dd.MM.yyyy", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 4, "İşlem No", "a_kod", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 5, "Belge No", "a_bno", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 6, "Aciklama", "a_ack", 100, 200, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 7, "Tutar", "a_tuttop", 90, 20, "0", "##,##0.#0######", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV1, "T", 8, "Şube", "a_sube_id", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
        End With
        TMP_Font2 = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Izgara2 = New IZGARA2
        With Izgara2
            ' DGV2 displays bul_det's result, and the field names passed here are the ones bul_det
            ' selects. Its first six id columns get width 0.
            .Kolon_Ekle(DGV2, "T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 1, "Evrak Id", "a_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 2, "Evrak Sira", "a_sira", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 3, "Cari_Id", "a_cari_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 4, "Depo_Id", "a_ambar_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 5, "Stok_Id", "a_stok_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 6, "Stok Kodu", "a_kod", 90, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 7, "Stok Adı", "a_adi", 100, 200, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 8, "Miktar", "a_mik", 60, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 9, "Fiyat", "a_brmfiy", 90, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 10, "Kdv", "a_kdvtut", 80, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 11, "İskonto", "a_isktut", 80, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 12, "Ötv", "a_otvtut", 80, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 13, "Tutar", "a_tutar", 100, 20, "0", "", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
            .Kolon_Ekle(DGV2, "T", 14, "Stok Tip", "a_reftip", 100, 20, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font2)
        End With
        ' DGV3 is filled row by row in Button3. Its column names are what Button3 writes to and
        ' Button7 reads from, so a_tur, a_id and a_sube_id must keep these names.
        Dim TMP_Font3 As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Izgara3 = New IZGARA2
        With Izgara3
            .Kolon_Ekle(DGV3, "T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 1, "Evrak Id", "a_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 2, "Cari Id", "a_cari_id", 0, 10, "", "", DataGridViewContentAlignment.NotSet, False, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 3, "Tarih", "a_tarih", 90, 20, "", "dd.MM.yyyy", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 4, "İşlem No", "a_kod", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 5, "Belge No", "a_bno", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 6, "Aciklama", "a_ack", 100, 200, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 7, "Tutar", "a_tuttop", 90, 20, "0", "##,##0.#0######", DataGridViewContentAlignment.TopRight, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
            .Kolon_Ekle(DGV3, "T", 8, "Şube", "a_sube_id", 80, 20, "", "", DataGridViewContentAlignment.NotSet, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font)
            .Kolon_Ekle(DGV3, "T", 14, "Stok Tip", "a_reftip", 100, 20, "0", "", DataGridViewContentAlignment.TopRight, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, TMP_Font3)
        End With
        ' tur_doldur1 loads the five source types, and "70" is made the default. Any change of
        ' ComboBox1's index refills ComboBox2 through ComboBox1_SelectedIndexChanged.
        tur_doldur1(ComboBox1)
        ComboBox1.SelectedValue = "70"
        Lisan_Yukle("T-SET", Me)
        Tmetin1.Yukle2("BNO", Tmetin2, TbTarih3, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
        Tmetin2.Yukle2("ACK", Button7, Tmetin1, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 512, "", Me)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Disposing the form closes it without writing anything, so rows collected in DGV3 are
        ' dropped.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Starts a search. It requires an account, empties DGV3 so no document from an earlier search
    ''' can be merged, and fills DGV1. It then enables Button7 and locks GroupBox1; BYeni undoes
    ''' both.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Val(CARI_HESAP.T_Kod.Tag) = 0 Then
            SORU("Uyarı", "Cari Hesap Seçilmelidir.", "T")
            CARI_HESAP.Focus()
            Exit Sub
        End If
        ' Setting RowCount to 0 clears DGV3, which is filled by hand rather than bound.
        DGV3.RowCount = 0
        bul()
        Button7.Enabled = True
        GroupBox1.Enabled = False
    End Sub

    Private Sub DGV1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellContentClick

    End Sub

    ''' <summary>
    ''' Keeps DGV2 in step with the DGV1 row under the current cell. When the grid has no current
    ''' cell, for example while it is rebound or empty, CurrentCell is Nothing and reading RowIndex
    ''' throws, so the catch falls back to the 0/0 lookup.
    ''' </summary>
    Private Sub DGV1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DGV1.CurrentCellChanged
        Dim Tur As Int64 = 0
        Dim Id As Int64 = 0
        Try
            Tur = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            Id = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            bul_det(0, 0)
            Exit Sub
        End Try
        bul_det(Tur, Id)
    End Sub

    ''' <summary>
    ''' Copies each selected DGV1 row into DGV3 unless DGV3 already holds a row with the same a_id.
    ''' Comparing a_id alone works because Button2 empties DGV3 on every search and bul lists one
    ''' type at a time. Example: selecting ids 5 and 7 while DGV3 holds 5 adds only 7.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim X1 As Integer = 0
        Dim X2 As Integer = 0
        Dim VAR As Boolean = False
        For X1 = 0 To DGV1.Rows.Count - 1
            If Not DGV1.Rows(X1).Selected Then Continue For
            VAR = False
            For X2 = 0 To DGV3.Rows.Count - 1
                If NULN(DGV1, X1, "a_id") = NULN(DGV3, X2, "a_id") Then
                    VAR = True
                    Exit For
                End If
            Next
            If VAR Then Continue For
            ' The cells below are written at index Rows.Count - 1, the row just appended.
            DGV3.Rows.Add(1)
            DGV3.Item("a_tur", DGV3.Rows.Count - 1).Value = NULN(DGV1, X1, "a_tur")
            DGV3.Item("a_id", DGV3.Rows.Count - 1).Value = NULN(DGV1, X1, "a_id")
            DGV3.Item("a_cari_id", DGV3.Rows.Count - 1).Value = NULN(DGV1, X1, "a_cari_id")
            DGV3.Item("a_tarih", DGV3.Rows.Count - 1).Value = NULA(DGV1, X1, "a_tarih")
            DGV3.Item("a_kod", DGV3.Rows.Count - 1).Value = NULA(DGV1, X1, "a_kod")
            DGV3.Item("a_bno", DGV3.Rows.Count - 1).Value = NULA(DGV1, X1, "a_bno")
            DGV3.Item("a_ack", DGV3.Rows.Count - 1).Value = NULA(DGV1, X1, "a_ack")
            DGV3.Item("a_tuttop", DGV3.Rows.Count - 1).Value = NULD(DGV1, X1, "a_tuttop")
            ' Button7 takes the branch of the merged document from the first non-zero a_sube_id
            ' copied here.
            DGV3.Item("a_sube_id", DGV3.Rows.Count - 1).Value = NULD(DGV1, X1, "a_sube_id")
            DGV3.Item("a_reftip", DGV3.Rows.Count - 1).Value = NULA(DGV1, X1, "a_reftip")
        Next
    End Sub

    ''' <summary>
    ''' Removes the rows selected in DGV3 so they are left out of the merge. DGV1 is untouched, so a
    ''' removed document can be added again with Button3.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        For Each row As DataGridViewRow In DGV3.SelectedRows
            DGV3.Rows.Remove(row)
        Next
    End Sub

    ''' <summary>
    ''' Performs the merge. After validation it reserves a new id for the target type and checks
    ''' that the padded number and the document number are unused. It inserts the master with zero
    ''' totals, then copies each source document's lines under running line numbers while summing
    ''' totals. It repoints the faturakapat rows and deletes the sources, writes the totals and
    ''' passes the sum to BG.cari_guncelle.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Dim DT_det As New DataTable
        Dim Tur As Int64 = 0
        Dim Gyr As Int64 = 0
        Dim GyrTxt As String = ""
        Dim X1 As Int64 = 0
        Dim X2 As Int64 = 0
        Dim Sira As Int64 = 0
        Dim Toplam As Double = 0
        Dim Toplam_kdv As Double = 0
        Dim Toplam_isk As Double = 0
        Dim Toplam_otv As Double = 0
        Dim Sube_id As Integer = 0
        Dim MST_tablo As String = ""
        Dim DTL_tablo As String = ""
        Dim Kod_det_tp As String = ""
        If Val(CARI_HESAP.T_Kod.Tag) = 0 Then
            SORU("Uyarı", "Cari Hesap Seçilmelidir.", "T")
            CARI_HESAP.Focus()
            Exit Sub
        End If
        If Tmetin1.Metin.Text = "" Then
            SORU("Uyarı", "Belge Numarası Boş Olamaz.", "T")
            Tmetin1.Focus()
            Exit Sub
        End If
        If DGV3.Rows.Count = 0 Then
            SORU("Uyarı", "Birleştirilmek istenen belgeler seçilmemiş.", "T")
            Tmetin1.Focus()
            Exit Sub
        End If
        ' The period check runs only when genel.MaliDonemKontrolPrm is 1. It tests TbTarih3, the
        ' date the new document will carry, and a False result ends the merge before anything is
        ' written.
        If genel.MaliDonemKontrolPrm = 1 Then
            If genel.MaliDonemKontrol(TbTarih3.TextBox1.Text) = False Then Exit Sub
        End If
        ' ComboBox2 holds the target type that tur_doldur2 derived from the source type: source 11
        ' or 70 gives 11, 10 gives 10, and 17 or 71 gives 17.
        Tur = Val(Trim(ComboBox2.SelectedValue.ToString))
        ' Sales types 10, 11 and 70 take their id from TSAY.MAX_FIS_SCFAT and use stkcmas/stkcdet.
        ' Purchase types 17 and 71 use TSAY.MAX_FIS_SGFAT and stkgmas/stkgdet. Any other value
        ' leaves both table names empty.
        Select Case Tur
            Case 10, 11, 70
                Gyr = TSAY.MAX_FIS_SCFAT(Tur, 1)
                MST_tablo = "stkcmas"
                DTL_tablo = "stkcdet"
            Case 17, 71
                Gyr = TSAY.MAX_FIS_SGFAT(Tur, 1)
                MST_tablo = "stkgmas"
                DTL_tablo = "stkgdet"
        End Select
        ' Str puts a leading space before a non-negative number, so Trim runs before padding. The
        ' number is then left-padded with zeros to 10 characters, so Gyr 123 becomes "0000000123".
        ' A value of 10 or more digits stays as is.
        GyrTxt = Trim(Str(Gyr))
        If GyrTxt.Length < 10 Then
            GyrTxt = StrDup(10 - GyrTxt.Length, "0") & GyrTxt
        End If
        Sorgu = "SELECT a_tur, a_id, a_kod"
        Sorgu = Sorgu & " FROM " & KUL.tper & MST_tablo
        ' Stops when another document of this type already uses the padded number as a_kod. The
        ' a_id <> Gyr condition lets a row that already carries the new id pass.
        Sorgu = Sorgu & " WHERE a_tur =" & Tur & " AND a_kod=N'" & GyrTxt & "' AND a_id <> " & Gyr & ";"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu İşlem nosu başka bir evrakta kullanılmış", "T")
            Tmetin1.Focus()
            Exit Sub
        End If
        Sorgu = "SELECT a_bno"
        Sorgu = Sorgu & " FROM " & KUL.tper & MST_tablo
        ' The document number must be unique across the whole master table, for every type and not
        ' just Tur.
        Sorgu = Sorgu & " WHERE a_bno=N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "';"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T")
            Tmetin1.Focus()
            Exit Sub
        End If
        ' The branch is the first non-zero a_sube_id among DGV3 rows in grid order. If all are 0,
        ' it stays 0.
        For X1 = 0 To DGV3.Rows.Count - 1
            If NULN(DGV3, CInt(X1), "a_sube_id") <> 0 Then
                Sube_id = NULN(DGV3, CInt(X1), "a_sube_id")
                Exit For
            End If
        Next
        Toplam = 0
        Toplam_kdv = 0
        Toplam_isk = 0
        Toplam_otv = 0
        Sorgu = ""
        ' The master row is inserted as INSERT ... SELECT of literals with every total at 0; the
        ' totals are written after the lines are copied. The warehouse is fixed at 1 here, while
        ' each line keeps its own a_ambar_id.
        Sorgu = "INSERT INTO " & KUL.tper & MST_tablo
        Sorgu = Sorgu & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
        Sorgu = Sorgu & " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, "
        Sorgu = Sorgu & " a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_vadetarihi, a_fattur, a_katur, a_kayer, a_taksay, a_dkatur, a_dkayer, "
        Sorgu = Sorgu & " a_dtaksay, a_harpuan, a_kdvtevora, a_kdvtevtut, a_otvtop, a_sube_id, a_kdvyuv) "
        Sorgu = Sorgu & " Select "
        Sorgu = Sorgu & " " & Tur & " as a_tur,"
        Sorgu = Sorgu & " " & Gyr & " as a_id,"
        Sorgu = Sorgu & " N'" & GyrTxt & "' as a_kod,"
        Sorgu = Sorgu & " N'" & Replace(Tmetin1.Metin.Text, "'", "''") & "' as a_bno,"
        Sorgu = Sorgu & " N'" & Replace(Tmetin2.Metin.Text, "'", "''") & "' as a_ack,"
        Sorgu = Sorgu & " N'" & Replace(TbTarih3.TarihUk, "'", "''") & "' as a_tarih,"
        Sorgu = Sorgu & " " & Val(CARI_HESAP.T_Kod.Tag) & " as a_cari_id,"
        Sorgu = Sorgu & " " & 1 & " as a_ambar_id,"
        Sorgu = Sorgu & " " & 0 & " as a_giskonto,"
        Sorgu = Sorgu & " " & 0 & " as a_isktop,"
        Sorgu = Sorgu & " " & 0 & " as a_kdvtop,"
        Sorgu = Sorgu & " " & 0 & " as a_tuttop,"
        Sorgu = Sorgu & " " & Val(KUL.KOD) & " as a_cuser,"
        ' Creation and modification stamps both take today's date converted with TTAR.TR2UK, the
        ' short time, and KUL.KOD as the user.
        Sorgu = Sorgu & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        Sorgu = Sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        Sorgu = Sorgu & " " & Val(KUL.KOD) & " as a_muser,"
        Sorgu = Sorgu & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        Sorgu = Sorgu & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        Sorgu = Sorgu & " 0 as a_bloke,"
        Sorgu = Sorgu & " 0 as a_kesin,"
        Sorgu = Sorgu & " N'" & "" & "' as a_fcari,"
        Sorgu = Sorgu & " N'" & "" & "' as a_fadres1,"
        Sorgu = Sorgu & " N'" & "" & "' as a_fadres2,"
        Sorgu = Sorgu & " N'" & "" & "' as a_fvno,"
        Sorgu = Sorgu & " N'" & "" & "' as a_fvda,"
        ' a_ka 'A' is the same marker that bul requires on source documents.
        Sorgu = Sorgu & " 'A' as a_ka,"
        ' The new padded number doubles as the waybill number, and TbTarih3 fills the document,
        ' waybill and due dates.
        Sorgu = Sorgu & " N'" & GyrTxt & "' as a_irsaliye,"
        Sorgu = Sorgu & " N'" & Replace(TbTarih3.TarihUk, "'", "''") & "' as a_irsaliyetar,"
        Sorgu = Sorgu & " N'" & Replace(TbTarih3.TarihUk, "'", "''") & "' as a_vadetarihi,"
        Sorgu = Sorgu & " " & 0 & " as a_fattur,"
        Sorgu = Sorgu & " " & 0 & " as a_katur,"
        Sorgu = Sorgu & " " & 0 & " as a_kayer,"
        Sorgu = Sorgu & " " & 0 & " as a_taksay,"
        Sorgu = Sorgu & " " & 0 & " as a_dkatur,"
        Sorgu = Sorgu & " " & 0 & " as a_dkayer,"
        Sorgu = Sorgu & " " & 0 & " as a_dtaksay,"
        Sorgu = Sorgu & " " & 0 & " as a_harpuan,"
        Sorgu = Sorgu & " " & 0 & " as a_kdvtevora,"
        Sorgu = Sorgu & " " & 0 & " as a_kdvtevtut,"
        Sorgu = Sorgu & " " & 0 & " as a_otvtop,"
        ' A branch of 0 is stored as NULL in the master. The line inserts below write Sube_id
        ' unchanged, so in that case they get 0.
        If Sube_id = 0 Then
            Sorgu = Sorgu & "  Null As a_sube_id, "
        Else
            Sorgu = Sorgu & "  " & Sube_id & " as a_sube_id, "
        End If
        Sorgu = Sorgu & " " & 0 & " as a_kdvyuv;"
        ' Lines, deletions and totals are written only when SQL_KOS reports the master insert
        ' succeeded. Otherwise the Else branch shows an error.
        If SQL_KOS(Sorgu) Then
            ' Sira runs across all source documents. Two sources with 3 and 2 lines give line
            ' numbers 1 to 5 in the new document.
            Sira = 0
            For X1 = 0 To DGV3.Rows.Count - 1
                'Satir Detay Kayit
                Sorgu = ""
                ' Source lines are read from the target detail table DTL_tablo, using each source
                ' document's own type and id.
                Sorgu = "SELECT a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                Sorgu = Sorgu & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid, "
                Sorgu = Sorgu & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_refsira"
                Sorgu = Sorgu & " FROM " & KUL.tper & DTL_tablo
                Sorgu = Sorgu & " WHERE (a_tur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND (a_id = " & NULN(DGV3, CInt(X1), "a_id") & ")"
                DT_det = SQL_TABLO(Sorgu, "T", False, False, False)
                For X2 = 0 To DT_det.Rows.Count - 1
                    Sira = Sira + 1
                    Sorgu = ""
                    Sorgu = "INSERT INTO " & KUL.tper & DTL_tablo
                    Sorgu = Sorgu & " ("
                    ' a_sira and a_sirano both take the running Sira. Date and account come from
                    ' the form, while stock, warehouse, quantity, prices, taxes, discounts and
                    ' unit fields are copied.
                    Sorgu = Sorgu & " a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_otv, a_otvtut, a_tutar, a_ack, "
                    Sorgu = Sorgu & " a_durum, a_perid, a_atar, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_indirim, a_masraf, a_isk3, a_isk4, a_isk5, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid, "
                    Sorgu = Sorgu & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id, a_refsira"
                    Sorgu = Sorgu & " )"
                    Sorgu = Sorgu & " Values "
                    Sorgu = Sorgu & " ( "
                    Sorgu = Sorgu & " " & Tur & ", "
                    Sorgu = Sorgu & " " & Gyr & ", "
                    Sorgu = Sorgu & " " & Sira & ", "
                    Sorgu = Sorgu & " " & Sira & ", "
                    Sorgu = Sorgu & " N'" & Replace(TbTarih3.TarihUk, "'", "''") & "', "
                    Sorgu = Sorgu & " " & Val(CARI_HESAP.T_Kod.Tag) & ", "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_stok_id") & ", "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_ambar_id") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_mik") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_brmfiy") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_kdv") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_kdvtut") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk1") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk2") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isktut") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_otv") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_otvtut") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_tutar") & ", "
                    Sorgu = Sorgu & " N'" & Replace(NULA(DT_det, X2, "a_ack"), "'", "''") & "', "
                    Sorgu = Sorgu & " N'" & Replace(NULA(DT_det, X2, "a_durum"), "'", "''") & "', "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_perid") & ", "
                    Sorgu = Sorgu & " N'" & Replace(TTAR.TR2UK(NULA(DT_det, X2, "a_atar")), "'", "''") & "', "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_bloke") & ", "
                    Sorgu = Sorgu & " " & 0 & ", "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_did") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_dtut") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_dkur") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_indirim") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_masraf") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk3") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk4") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_isk5") & ", "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_masmer") & ", "
                    Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_masyer") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_fatfiyat") & ", "
                    ' a_fateh 'E' and a_fattur/a_fatid set to Tur and Gyr tie each copied line to
                    ' the new document.
                    Sorgu = Sorgu & " N'E', "
                    Sorgu = Sorgu & " " & Tur & ", "
                    Sorgu = Sorgu & " " & Gyr & ", "
                    Sorgu = Sorgu & " N'" & Replace(NULA(DT_det, X2, "a_sbrm"), "'", "''") & "', "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_sbrmcrp") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_sbrmmik") & ", "
                    Sorgu = Sorgu & " " & NULD(DT_det, X2, "a_sbrmfiy") & ", "
                    Sorgu = Sorgu & " " & Sube_id & " ,"
                    ' A line with a_refsira 0 is stored with NULL there and counts as a main line.
                    ' A line with a non-zero a_refsira keeps that value and is left out of the
                    ' totals.
                    If NULN(DT_det, X2, "a_refsira") = 0 Then
                        Sorgu = Sorgu & "  NULL"
                    Else
                        Sorgu = Sorgu & " " & NULN(DT_det, X2, "a_refsira") & " "
                    End If
                    Sorgu = Sorgu & " ) "
                    SQL_KOS(Sorgu, False)
                    ' Totals cover main lines only. Example: lines of 100 and 50 plus a line with
                    ' a_refsira 1 and 20 give Toplam 150.
                    If NULN(DT_det, X2, "a_refsira") = 0 Then
                        Toplam = Toplam + NULD(DT_det, X2, "a_tutar")
                        Toplam_kdv = Toplam_kdv + NULD(DT_det, X2, "a_kdvtut")
                        Toplam_isk = Toplam_isk + NULD(DT_det, X2, "a_isktut")
                        Toplam_otv = Toplam_otv + NULD(DT_det, X2, "a_otvtut")
                    End If
                    ' Each copied line's stock id, warehouse and quantity go to BG.stok_miktar and
                    ' BG.depo_stok_miktar. The code is "C-" for types 10, 11 and 70 and "G-" for
                    ' 17 and 71, matching the table choice above.
                    Select Case Tur
                        Case 10, 11, 70
                            BG.stok_miktar(NULN(DT_det, X2, "a_stok_id"), NULD(DT_det, X2, "a_mik"), "C-")
                            BG.depo_stok_miktar(NULN(DT_det, X2, "a_ambar_id"), NULN(DT_det, X2, "a_stok_id"), NULD(DT_det, X2, "a_mik"), "C-")
                        Case 17, 71
                            BG.stok_miktar(NULN(DT_det, X2, "a_stok_id"), NULD(DT_det, X2, "a_mik"), "G-")
                            BG.depo_stok_miktar(NULN(DT_det, X2, "a_ambar_id"), NULN(DT_det, X2, "a_stok_id"), NULD(DT_det, X2, "a_mik"), "G-")
                    End Select
                Next
            Next
            ' Top grows by 100 per source document, so the first source's faturakapat rows get
            ' a_sira + 100 and the second's a_sira + 200. This keeps them apart under the new
            ' document while each source's a_sira values stay below 100.
            Dim Top As Integer = 0
            For X1 = 0 To DGV3.Rows.Count - 1
                Top = Top + 100
                ' Each source is handled in one BEGIN TRAN/COMMIT TRAN batch. Its faturakapat rows
                ' are moved to the new document, then its rows in stkhmas, stkhdet, the target
                ' master and detail tables and nakitgc are deleted. This must follow the copy
                ' loop, which reads DTL_tablo rows deleted here.
                Sorgu = " BEGIN TRAN "
                Sorgu = Sorgu & " UPDATE " & KUL.tper & "faturakapat SET a_ftur=" & Tur & ", a_fid= " & Gyr & ", a_sira= a_sira+" & Top
                Sorgu = Sorgu & " WHERE (a_ftur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND a_fid = " & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " DELETE FROM " & KUL.tper & "stkhmas"
                Sorgu = Sorgu & " WHERE (a_tur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND a_id = " & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " DELETE FROM " & KUL.tper & "stkhdet"
                Sorgu = Sorgu & " WHERE (a_tur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND a_id = " & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " DELETE FROM " & KUL.tper & MST_tablo
                Sorgu = Sorgu & " WHERE (a_tur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND a_id = " & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " DELETE FROM " & KUL.tper & DTL_tablo
                Sorgu = Sorgu & " WHERE (a_tur = " & NULN(DGV3, CInt(X1), "a_tur") & ") AND a_id = " & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " DELETE "
                Sorgu = Sorgu & " FROM " & KUL.tper & "nakitgc "
                Sorgu = Sorgu & " WHERE a_yertur=" & NULN(DGV3, CInt(X1), "a_tur") & " AND a_yerid=" & NULN(DGV3, CInt(X1), "a_id")
                Sorgu = Sorgu & " COMMIT TRAN "
                SQL_KOS(Sorgu, False)
            Next
            'Mastor toplam bilgileri
            Sorgu = ""
            ' Writes the main-line sums into the master row inserted earlier, found by Tur and
            ' Gyr.
            Sorgu = "Update " & KUL.tper & MST_tablo
            Sorgu = Sorgu & " SET "
            Sorgu = Sorgu & " a_isktop = " & Toplam_isk & ", "
            Sorgu = Sorgu & " a_kdvtop = " & Toplam_kdv & ", "
            Sorgu = Sorgu & " a_tuttop = " & Toplam & ", "
            Sorgu = Sorgu & " a_otvtop = " & Toplam_otv & " "
            Sorgu = Sorgu & " WHERE a_tur = " & Tur & " AND a_id = " & Gyr & ""
            SQL_KOS(Sorgu, False)
            'cari kayıtları güncelle
            BG.cari_guncelle(CLng(Val(CARI_HESAP.T_Kod.Tag)), Toplam, "B-")
            ' The confirmation names the document kind for each type code and asks the user to
            ' approve the new document.
            Select Case Tur
                Case 10
                    SORU("Bilgi", TbTarih3.TextBox1.Text & Sozlukde_Bul(" Tarihli ", L_LISAN) & GyrTxt & Sozlukde_Bul(" İşlem Nolu ", L_LISAN) & Tmetin1.Metin.Text & Sozlukde_Bul(" Belge nolu Perakende Satış Faturası Oluşturuldu. Lütfen Bu Faturayı Onaylayınız.", L_LISAN), "T")
                Case 11
                    SORU("Bilgi", TbTarih3.TextBox1.Text & Sozlukde_Bul(" Tarihli ", L_LISAN) & GyrTxt & Sozlukde_Bul(" İşlem Nolu ", L_LISAN) & Tmetin1.Metin.Text & Sozlukde_Bul(" Belge nolu Toptan Satış Faturası Oluşturuldu. Lütfen Bu Faturayı Onaylayınız.", L_LISAN), "T")
                Case 17
                    SORU("Bilgi", TbTarih3.TextBox1.Text & Sozlukde_Bul(" Tarihli ", L_LISAN) & GyrTxt & Sozlukde_Bul(" İşlem Nolu ", L_LISAN) & Tmetin1.Metin.Text & Sozlukde_Bul(" Belge nolu MAl Alış Faturası Oluşturuldu. Lütfen Bu Faturayı Onaylayınız.", L_LISAN), "T")
                Case 70
                    SORU("Bilgi", TbTarih3.TextBox1.Text & Sozlukde_Bul(" Tarihli ", L_LISAN) & GyrTxt & Sozlukde_Bul(" İşlem Nolu ", L_LISAN) & Tmetin1.Metin.Text & Sozlukde_Bul(" Belge nolu Satış Fişi Oluşturuldu. Lütfen Bu Faturayı Onaylayınız.", L_LISAN), "T")
                Case 71
                    SORU("Bilgi", TbTarih3.TextBox1.Text & Sozlukde_Bul(" Tarihli ", L_LISAN) & GyrTxt & Sozlukde_Bul(" İşlem Nolu ", L_LISAN) & Tmetin1.Metin.Text & Sozlukde_Bul(" Belge nolu Alış Fişi Oluşturuldu. Lütfen Bu Faturayı Onaylayınız.", L_LISAN), "T")
            End Select
            ' DGV3 is emptied and bul runs again, so the deleted source documents drop out of
            ' DGV1.
            DGV3.RowCount = 0
            bul()
        Else
            SORU("Hata", "Fatura Master Bilgisi Oluşturulamadı", "T")
        End If
    End Sub

    ''' <summary>
    ''' Reverses what Button2 set: the search criteria are unlocked and Button7 stays disabled until
    ''' the next search.
    ''' </summary>
    Private Sub BYeni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BYeni.Click
        Button7.Enabled = False
        GroupBox1.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the five source types (a_id 10, 11, 17, 70, 71) from maxid, sorted by a_adi, and hands
    ''' LCD_doldur the a_id and a_adi fields.
    ''' </summary>
    Sub tur_doldur1(ByRef cb As ComboBox)
        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Sorgu = "Select a_gc, a_id, a_kod, a_adi"
        Sorgu = Sorgu & " From " & KUL.tper & "maxid"
        Sorgu = Sorgu & " Where  a_id = 70 or a_id = 11 or a_id = 10 or a_id=17 or a_id=71"
        Sorgu = Sorgu & " Order By a_adi"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        LCD_doldur(DT, "a_id", "a_adi", cb)
    End Sub
    ''' <summary>
    ''' Restricts ComboBox2 to the one target type for the chosen source: 11 and 70 map to 11, 10 to
    ''' 10, and 17 and 71 to 17. Any other Tur adds no WHERE, so every maxid row is listed.
    ''' </summary>
    Sub tur_doldur2(ByRef cb As ComboBox, ByVal Tur As Int64)
        Dim Sorgu As String = ""
        Dim DT As New DataTable
        Sorgu = "Select a_gc, a_id, a_kod, a_adi"
        Sorgu = Sorgu & " From " & KUL.tper & "maxid"
        Select Case Tur
            Case 11, 70
                Sorgu = Sorgu & " Where  a_id = 11"
            Case 10
                Sorgu = Sorgu & " Where  a_id = 10"
            Case 17, 71
                Sorgu = Sorgu & " Where  a_id = 17"
        End Select
        Sorgu = Sorgu & " Order By a_adi"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        LCD_doldur(DT, "a_id", "a_adi", cb)
    End Sub

    Private Sub DGV2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV2.CellContentClick

    End Sub

    ''' <summary>
    ''' Each change of source type re-derives the target, so ComboBox2 follows the type whose
    ''' documents bul will list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        tur_doldur2(ComboBox2, CLng(Val(Trim(ComboBox1.SelectedValue.ToString))))
    End Sub
End Class

' Edits the production trees of type AGAC_TUR: each tree is one head row in uagacmas and its
' material lines in uagacdet, both tied by a_tur and a_id. The list page filters and picks trees,
' and the tree page edits one at a time. Three fields carry the state across handlers: AGAC_ID (0
' until the tree is saved), DEGISTI (unsaved edits), and the lines table tablo bound to DGV3.
' Every edit ends in Toplam_Hesapla, which leaves the unformatted totals in label Tags. Kaydet
' validates the head, inserts or updates it, then rewrites all its lines.
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' Üretim Ağacı Tanımları: the production trees the production slip reads by their code, as STOK_PAKET keeps
''' them: the head in uagacmas (type 63: date TextBox5, code TextBox7, document no TextBox8, note TextBox9,
''' production name TextBox11, output stock TextBox19 as a_cari_id, general discount TextBox20) and its materials
''' in uagacdet (lines grid DGV3). The list page finds the trees of a date range (TextBox1 - TextBox2), of a code
''' (TextBox4), of an output stock (TextBox14) or holding a material (TextBox23).
''' </summary>
Partial Public Class U_AGAC

    Friend WithEvents DGV1 As eyaz.XGrid
    ''' <summary>
    ''' Bound to tablo, so grid edits land directly in the rows that Toplam_Hesapla and Kaydet read.
    ''' </summary>
    Friend WithEvents DGV3 As eyaz.XGrid

    Const AGAC_TUR As Integer = 63
    ''' <summary>
    ''' Zero means the tree on screen is not yet saved: Kaydet inserts when it is 0 and updates
    ''' otherwise, and TextBox7's Enter looks up a code only while it is 0.
    ''' </summary>
    Dim AGAC_ID As Long = 0
    ''' <summary>The pages change only through the form's buttons.</summary>
    Dim TAB_IZIN As Boolean = False
    ''' <summary>True while the tree on screen has changes not saved.</summary>
    Dim DEGISTI As Boolean = False

    Private Sub U_AGAC_Load(sender As Object, e As EventArgs) Handles Me.Load
        DGV3.X_Kolon_Ekle("BT", 0, "Stok Kodu", "a_skod", 120)
        DGV3.X_Kolon_Ekle("T", 1, "Stok Adı", "a_sadi", 250, 0, "", "", 0, True)
        DGV3.X_Kolon_Ekle("HM", 2, "Miktar", "a_mik", 90, 0, "0", "##,##0.#####", 4)
        DGV3.X_Kolon_Ekle("HM", 3, "Birim Fiyat", "a_brmfiy", 90, 0, "0", "##,##0.00###", 4)
        DGV3.X_Kolon_Ekle("HM", 4, "Kdv", "a_kdv", 60, 0, "0", "##0.##", 4)
        DGV3.X_Kolon_Ekle("HMZ", 5, "Tutar", "a_tutar", 100, 0, "0", "##,##0.00", 4, True)
        DGV1.X_Kolon_Ekle("T", 0, "Ağaç Kodu", "a_kod", 120, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("TAR", 1, "Tarih", "a_tarih", 90, 0, "", "dd.MM.yyyy", 0, True)
        DGV1.X_Kolon_Ekle("T", 2, "Üretimin Adı", "a_sipadi", 200, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("T", 3, "Çıktı Stok", "a_sadi", 200, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("HM", 4, "Tutar", "a_tuttop", 90, 0, "0", "##,##0.00", 4, True)
        ' The list starts from the first of January of the current year up to today.
        TextBox1.Text = "01.01." & Now.Year
        TextBox2.Text = TTAR.TARIH
        Yeni_Kayit()
        Listele()
        Sayfa(TabPage2)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Sayfa(ByVal P As TabPage)
        ' The flag is raised only around this one selection so TabControl1_Selecting lets it
        ' through, then dropped so that tab clicks by the user are cancelled.
        TAB_IZIN = True : TabControl1.SelectedTab = P : TAB_IZIN = False
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If Not TAB_IZIN Then e.Cancel = True
    End Sub

    Private Sub U_AGAC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Asks only when there are unsaved edits; answering No cancels the close before CIKART
        ' runs.
        If DEGISTI AndAlso SORU("Uyarı", "Kaydedilmemiş değişiklikler var. Çıkılsın mı?", "HE") = XL_Hayir Then e.Cancel = True : Exit Sub
        genel.U_YONET.CIKART("Üretim Ağacı Tanımları")
    End Sub

    ''' <summary>Empties the head and the material lines for a new tree, dated today.</summary>
    Private Sub Yeni_Kayit()
        AGAC_ID = 0
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green : K_ID.Text = ""
        For Each T As TextBox In {TextBox7, TextBox8, TextBox9, TextBox11, TextBox19, TextBox20}
            T.Text = ""
        Next
        TextBox5.Text = TTAR.TARIH
        ' The Tag holds the output stock's id, and Kaydet refuses to save while it is 0.
        TextBox19.Tag = 0 : Label29.Text = ""
        ' A fresh table is built each time rather than cleared, so the grid rebinds to it.
        ' a_stok_id is the hidden key that Kaydet requires, and the other names match DGV3's field
        ' names.
        tablo = New DataTable
        tablo.Columns.Add("a_stok_id", GetType(Long))
        tablo.Columns.Add("a_skod", GetType(String))
        tablo.Columns.Add("a_sadi", GetType(String))
        tablo.Columns.Add("a_mik", GetType(Double))
        tablo.Columns.Add("a_brmfiy", GetType(Double))
        tablo.Columns.Add("a_kdv", GetType(Double))
        tablo.Columns.Add("a_tutar", GetType(Double))
        DGV3.DataSource = tablo
        Toplam_Hesapla()
        DEGISTI = False
    End Sub

    Private Sub Listele()
        ' Parameters go as a flat name, value list; each filter is appended only when its box
        ' holds something usable, and @TUR is reused inside the material subquery.
        Dim PRM As New List(Of Object) From {"@TUR", AGAC_TUR}
        Dim S As String = "SELECT M.a_id, M.a_kod, M.a_tarih, M.a_sipadi, M.a_tuttop, S.a_adi AS a_sadi FROM " & KUL.tper & "uagacmas M LEFT OUTER JOIN " & KUL.tfrm & "stok S ON M.a_cari_id = S.a_id WHERE M.a_tur = @TUR"
        ' A date box that does not parse drops its bound instead of raising an error.
        If IsDate(TextBox1.Text) Then S &= " AND M.a_tarih >= @T1" : PRM.AddRange({"@T1", CDate(TextBox1.Text)})
        If IsDate(TextBox2.Text) Then S &= " AND M.a_tarih <= @T2" : PRM.AddRange({"@T2", CDate(TextBox2.Text)})
        If Trim(TextBox4.Text) <> "" Then S &= " AND M.a_kod = @KOD" : PRM.AddRange({"@KOD", Trim(TextBox4.Text)})
        ' The Tag is the id set by Filtre_Stok; it is 0 when the code is unknown or the box was
        ' emptied, which switches the filter off.
        If Val(TextBox14.Tag & "") > 0 Then S &= " AND M.a_cari_id = @CID" : PRM.AddRange({"@CID", Val(TextBox14.Tag & "")})
        ' Keeps heads whose id appears among lines holding that stock, so a tree shows once
        ' however many lines use the material.
        If Val(TextBox23.Tag & "") > 0 Then S &= " AND M.a_id IN (SELECT a_id FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_stok_id = @DID)" : PRM.AddRange({"@DID", Val(TextBox23.Tag & "")})
        DGV1.DataSource = SqlServer.Veritabani.Tablo(B_SQL, S & " ORDER BY M.a_kod", PRM.ToArray)
    End Sub

    Private Function Sayi(ByVal R As DataRow, ByVal Alan As String) As Double
        ' Empty cells count as 0, so lines without price, rate or quantity still total and save.
        If IsDBNull(R(Alan)) Then Return 0
        Return CDbl(R(Alan))
    End Function

    ''' <summary>Reads the tree with code Kod into the form; False when there is none.</summary>
    Private Function Agac_Oku(ByVal Kod As String) As Boolean
        ' Looked up by code, not id; Kaydet keeps codes unique within the type, so at most one
        ' head is expected.
        Dim M As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT M.*, S.a_kod AS a_skod, S.a_adi AS a_sadi FROM " & KUL.tper & "uagacmas M LEFT OUTER JOIN " & KUL.tfrm & "stok S ON M.a_cari_id = S.a_id WHERE M.a_tur = @TUR AND M.a_kod = @KOD", "@TUR", AGAC_TUR, "@KOD", Kod)
        If M.Rows.Count = 0 Then Return False
        ' The screen is emptied only after a match, so a failed lookup leaves the current entries
        ' untouched; this also gives a fresh tablo for the lines below.
        Yeni_Kayit()
        AGAC_ID = NULN(M, 0, "a_id")
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red : K_ID.Text = AGAC_ID.ToString
        ' An unreadable stored date leaves today's date that Yeni_Kayit set.
        If IsDate(NULA(M, 0, "a_tarih")) Then TextBox5.Text = TTAR.KTAR(NULA(M, 0, "a_tarih"))
        TextBox7.Text = NULA(M, 0, "a_kod") : TextBox8.Text = NULA(M, 0, "a_bno")
        TextBox11.Text = NULA(M, 0, "a_sipadi") : TextBox9.Text = NULA(M, 0, "a_ack")
        TextBox19.Tag = NULN(M, 0, "a_cari_id") : TextBox19.Text = NULA(M, 0, "a_skod") : Label29.Text = NULA(M, 0, "a_sadi")
        TextBox20.Text = NULN(M, 0, "a_giskonto").ToString
        ' Ordered by a_sira, which Kaydet numbers 1, 2, … in grid order, so lines come back in the
        ' order they were saved.
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_stok_id, S.a_kod AS a_skod, S.a_adi AS a_sadi, D.a_mik, D.a_brmfiy, D.a_kdv, D.a_tutar FROM " & KUL.tper & "uagacdet D LEFT OUTER JOIN " & KUL.tfrm & "stok S ON D.a_stok_id = S.a_id WHERE D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira", "@TUR", AGAC_TUR, "@ID", AGAC_ID)
        For Each R As DataRow In D.Rows
            tablo.Rows.Add(R("a_stok_id"), R("a_skod"), R("a_sadi"), Sayi(R, "a_mik"), Sayi(R, "a_brmfiy"), Sayi(R, "a_kdv"), Sayi(R, "a_tutar"))
        Next
        Toplam_Hesapla()
        ' Filling the boxes counts as loading, not editing.
        DEGISTI = False
        Return True
    End Function

    ''' <summary>Line amounts (quantity × price), their sum less the general discount, its VAT and the total.</summary>
    Private Sub Toplam_Hesapla()
        Dim Ara As Double = 0, Kdv As Double = 0
        For Each R As DataRow In tablo.Rows
            ' Rows marked deleted have no current values to read.
            If R.RowState = DataRowState.Deleted Then Continue For
            ' Line amounts are always recomputed, so a stored a_tutar is replaced by quantity ×
            ' price on load and before each save.
            R("a_tutar") = Sayi(R, "a_mik") * Sayi(R, "a_brmfiy")
            Ara += R("a_tutar")
            Kdv += R("a_tutar") * Sayi(R, "a_kdv") / 100
        Next
        ' The same percentage cuts both sums; Val of empty text is 0, meaning no discount.
        Ara -= Ara * Val(TextBox20.Text) / 100
        Kdv -= Kdv * Val(TextBox20.Text) / 100
        Label12.Text = Sozlukde_Bul("Ara Toplam", L_LISAN) & " : " & Format(Ara, "##,##0.00")
        Label13.Text = Sozlukde_Bul("KDV", L_LISAN) & " : " & Format(Kdv, "##,##0.00")
        Label17.Text = Sozlukde_Bul("Genel Toplam", L_LISAN) & " : " & Format(Ara + Kdv, "##,##0.00")
        ' The Tags keep the unrounded values that Kaydet writes as @TUT and @KDV.
        Label17.Tag = Ara + Kdv : Label13.Tag = Kdv
    End Sub

    ''' <summary>Writes the head and its material lines; Kesin 1 marks the tree approved.</summary>
    Private Function Kaydet(ByVal Kesin As Integer) As Boolean
        ' Checks run in order (code, output stock, date), and each stops the save with a message
        ' and focus on the box at fault.
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "Ağaç Kodu boş olamaz.", "T") : TextBox7.Focus() : Return False
        If Val(TextBox19.Tag & "") = 0 Then SORU("Uyarı", "Çıktı Stok seçilmedi.", "T") : TextBox19.Focus() : Return False
        If Not IsDate(TextBox5.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TextBox5.Focus() : Return False
        ' Finds another tree of this type with the same code; for a new tree AGAC_ID is 0, so any
        ' existing tree with the code counts.
        Dim Baska = SqlServer.Veritabani.Deger(B_SQL, "SELECT a_id FROM " & KUL.tper & "uagacmas WHERE a_tur = @TUR AND a_kod = @KOD AND a_id <> @ID", "@TUR", AGAC_TUR, "@KOD", Trim(TextBox7.Text), "@ID", AGAC_ID)
        If Baska IsNot Nothing AndAlso Not IsDBNull(Baska) Then SORU("Uyarı", "Bu Ağaç Kodu başka bir ağaçta kullanılıyor.", "T") : Return False
        ' Run again so the Tags read below match the current lines and discount.
        Toplam_Hesapla()
        Dim P As New List(Of Object) From {"@TUR", AGAC_TUR, "@KOD", Trim(TextBox7.Text), "@BNO", TextBox8.Text, "@ADI", TextBox11.Text, "@ACK", TextBox9.Text,
            "@CID", Val(TextBox19.Tag & ""), "@GISK", Val(TextBox20.Text), "@KDV", CDbl(Label13.Tag), "@TUT", CDbl(Label17.Tag), "@KESIN", Kesin,
            "@TARIH", CDate(TextBox5.Text), "@KUL", Val(KUL.KOD), "@TAR", Now.Date, "@SAAT", Now.ToString("HH:mm:ss")}
        If AGAC_ID = 0 Then
            ' The new id is the highest a_id in the whole head table, of any type, plus one; for
            ' example, 41 gives 42. It is stored before the insert so later saves of this tree
            ' update instead.
            AGAC_ID = Val(NULA(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS a_id FROM " & KUL.tper & "uagacmas"), 0, "a_id")) + 1
            P.AddRange({"@ID", AGAC_ID})
            ' a_adet is fixed at 1 and a_isleyis and a_bloke at 0 for every new head.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_kod, a_bno, a_sipadi, a_ack, a_cari_id, a_adet, a_isleyis, a_giskonto, a_kdvtop, a_tuttop, a_kesin, a_bloke, a_tarih, a_cuser, a_cdate, a_ctime)" &
                " VALUES (@TUR, @ID, @KOD, @BNO, @ADI, @ACK, @CID, 1, 0, @GISK, @KDV, @TUT, @KESIN, 0, @TARIH, @KUL, @TAR, @SAAT)", P.ToArray)
        Else
            P.AddRange({"@ID", AGAC_ID})
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "uagacmas SET a_kod = @KOD, a_bno = @BNO, a_sipadi = @ADI, a_ack = @ACK, a_cari_id = @CID, a_giskonto = @GISK, a_kdvtop = @KDV," &
                " a_tuttop = @TUT, a_kesin = @KESIN, a_tarih = @TARIH, a_muser = @KUL, a_mdate = @TAR, a_mtime = @SAAT WHERE a_tur = @TUR AND a_id = @ID", P.ToArray)
            ' Lines are replaced wholesale: all old lines go here and the loop below inserts the
            ' current ones.
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", AGAC_ID)
        End If
        Dim Sira As Integer = 0
        For Each R As DataRow In tablo.Rows
            ' Lines with no stock or zero quantity are not saved and vanish on reload; Sira counts
            ' only saved lines, so it runs 1, 2, … without gaps.
            If R.RowState = DataRowState.Deleted OrElse IsDBNull(R("a_stok_id")) OrElse Sayi(R, "a_mik") = 0 Then Continue For
            Sira += 1
            ' a_kdvtut is per line before the general discount; for example, a tutar of 20 at KDV
            ' 18 gives 3.6. Lines take the head's date and a_kesin.
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacdet (a_tur, a_id, a_sira, a_stok_id, a_mik, a_brmfiy, a_kdv, a_tutar, a_kdvtut, a_tarih, a_kesin, a_bloke) VALUES (@TUR, @ID, @SIRA, @SID, @MIK, @FIY, @KDV, @TUT, @KDVT, @TAR, @KESIN, 0)",
                "@TUR", AGAC_TUR, "@ID", AGAC_ID, "@SIRA", Sira, "@SID", R("a_stok_id"), "@MIK", Sayi(R, "a_mik"), "@FIY", Sayi(R, "a_brmfiy"), "@KDV", Sayi(R, "a_kdv"),
                "@TUT", Sayi(R, "a_tutar"), "@KDVT", Sayi(R, "a_tutar") * Sayi(R, "a_kdv") / 100, "@TAR", CDate(TextBox5.Text), "@KESIN", Kesin)
        Next
        DEGISTI = False
        ' After a save the screen shows the stored tree, with its id, and the list is refreshed.
        KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red : K_ID.Text = AGAC_ID.ToString
        Listele()
        Return True
    End Function

    ''' <summary>Puts the stock with code Kod on material line Satir (a new line when Satir is past the end).</summary>
    Private Sub Satira_Stok(ByVal Satir As Integer, ByVal Kod As String)
        Dim S As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, a_alkdvor, a_afiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Kod)
        ' The code must match exactly; an unknown code leaves the row as it was.
        If S.Rows.Count = 0 Then SORU("Uyarı", "Stok bulunamadı: " & Kod, "T") : Exit Sub
        Dim R As DataRow
        ' An index inside the table reuses that line; any other index, including a negative one,
        ' adds a new line with quantity 1.
        If Satir >= 0 AndAlso Satir < tablo.Rows.Count Then R = tablo.Rows(Satir) Else R = tablo.NewRow : R("a_mik") = 1 : tablo.Rows.Add(R)
        R("a_stok_id") = NULN(S, 0, "a_id") : R("a_skod") = NULA(S, 0, "a_kod") : R("a_sadi") = NULA(S, 0, "a_adi")
        R("a_kdv") = NULN(S, 0, "a_alkdvor")
        ' A price already typed is kept, but the KDV rate is always taken from the stock.
        If Sayi(R, "a_brmfiy") = 0 Then R("a_brmfiy") = NULN(S, 0, "a_afiyat")
        DEGISTI = True
        Toplam_Hesapla()
    End Sub

    Private Sub Cikti_Stok(ByVal Kod As String)
        Dim S As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Kod)
        ' An unknown code zeroes the Tag and blanks the name, which makes Kaydet refuse to save.
        TextBox19.Tag = If(S.Rows.Count = 0, 0, NULN(S, 0, "a_id"))
        Label29.Text = If(S.Rows.Count = 0, "", NULA(S, 0, "a_adi"))
        ' The production name defaults to the stock's name only when it is still empty.
        If Trim(TextBox11.Text) = "" Then TextBox11.Text = Label29.Text
    End Sub

    ''' <summary>The list's stock filters: output stock (TextBox14) and a material the tree holds (TextBox23, its name in Label37).</summary>
    Private Sub Filtre_Stok(ByVal Kutu As TextBox)
        Dim S As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(Kutu.Text))
        ' Tag 0 when no stock has the code, which turns that list filter off.
        Kutu.Tag = If(S.Rows.Count = 0, 0, NULN(S, 0, "a_id"))
        If Kutu Is TextBox23 Then Label37.Text = If(S.Rows.Count = 0, "", NULA(S, 0, "a_adi"))
    End Sub

    ''' <summary>
    ''' The dialog is returned after it closes so callers can read KOD; each caller disposes it.
    ''' </summary>
    Private Function Stok_Sec() As STOK_Y
        Dim F As New STOK_Y
        F.ShowDialog()
        Return F
    End Function

    '---------------------------------------------------------------- the list page

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An emptied box must also drop the id picked earlier, or the old stock would still filter
        ' the list.
        If Trim(TextBox14.Text) = "" Then TextBox14.Tag = 0
        If Trim(TextBox23.Text) = "" Then TextBox23.Tag = 0
        Listele()
    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        ' Enter on the search button moves to the results.
        If e.KeyChar = ChrW(13) Then DGV1.Focus() : e.Handled = True
    End Sub

    ''' <summary>Ekle: an empty tree on the tree page.</summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Yeni_Kayit()
        Sayfa(TabPage1)
        TextBox5.Focus()
    End Sub

    ''' <summary>Düzelt: the tree chosen in the list (a double click does the same).</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, DGV1.XGrid_DoubleClick
        Dim R As DataRow = DGV1.GridView1.GetFocusedDataRow
        If R Is Nothing Then SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        ' The tree is re-read from the database by its code rather than taken from the list row.
        If Not Agac_Oku(R("a_kod").ToString) Then SORU("Uyarı", "Düzeltilmek istenilen kayıt bulunamadı.", "T") : Exit Sub
        Sayfa(TabPage1)
        TextBox7.Focus()
    End Sub

    ''' <summary>Sil: the tree chosen in the list with its material lines.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim R As DataRow = DGV1.GridView1.GetFocusedDataRow
        If R Is Nothing Then SORU("Uyarı", "Silinecek kayıt seçilmemiş", "T") : Exit Sub
        ' Permission is checked before the confirmation; lines are deleted before their head.
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        If SORU("Uyarı", R("a_kod").ToString & " silinsin mi?", "HE") = XL_Hayir Then Exit Sub
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", R("a_id"))
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", R("a_id"))
        Listele()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Close()
    End Sub

    ''' <summary>List dates: date keys, Enter on to the next box, the date written in full when left.</summary>
    Private Sub Tarih_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox5.KeyDown
        KeyDown_DATE(DirectCast(sender, TextBox), e)
    End Sub

    Private Sub Tarih_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox5.KeyPress
        KeyPress_DATE(DirectCast(sender, TextBox), e)
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        ' Enter moves from start date to end date, from end date to the code filter, and from the
        ' tree's date to its code.
        If sender Is TextBox1 Then TextBox2.Focus() Else If sender Is TextBox2 Then TextBox4.Focus() Else TextBox7.Focus()
    End Sub

    Private Sub Tarih_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus, TextBox2.LostFocus, TextBox5.LostFocus
        Dim T As TextBox = DirectCast(sender, TextBox)
        T.Text = tarih_mi(T)
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Enter in the code filter runs the search.
        If e.KeyChar = ChrW(13) Then e.Handled = True : Button2_Click(sender, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim F = Stok_Sec()
        ' The id is resolved at once so the next search uses it.
        If F.KOD <> "" Then TextBox14.Text = F.KOD : Filtre_Stok(TextBox14)
        F.Dispose()
    End Sub

    Private Sub TextBox14_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F5 Then Button1_Click(sender, e)
    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox14.KeyPress
        ' The code is resolved before searching so the filter uses the current id.
        If e.KeyChar = ChrW(13) Then e.Handled = True : Filtre_Stok(TextBox14) : Button2_Click(sender, e)
    End Sub

    Private Sub TextBox14_LostFocus(sender As Object, e As EventArgs) Handles TextBox14.LostFocus
        Filtre_Stok(TextBox14)
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim F = Stok_Sec()
        If F.KOD <> "" Then TextBox23.Text = F.KOD : Filtre_Stok(TextBox23)
        F.Dispose()
    End Sub

    Private Sub TextBox23_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox23.KeyDown
        If e.KeyCode = Keys.F5 Then SimpleButton3_Click(sender, e)
        ' TextBox23 handles Enter in KeyDown, while TextBox14 does so in KeyPress.
        If e.KeyCode = Keys.Enter Then Filtre_Stok(TextBox23) : Button2_Click(sender, e)
    End Sub

    Private Sub TextBox23_LostFocus(sender As Object, e As EventArgs) Handles TextBox23.LostFocus
        Filtre_Stok(TextBox23)
    End Sub

    '---------------------------------------------------------------- the tree page

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Yeni_Kayit()
        TextBox5.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Kaydet(0)
    End Sub

    ''' <summary>Onayla: the tree is saved approved (a_kesin 1) and the page empties for the next.</summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' A failed check returns False, so the entries stay on screen for correction.
        If Kaydet(1) Then Yeni_Kayit()
    End Sub

    ''' <summary>Kapat: back to the list.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        If DEGISTI AndAlso SORU("Uyarı", "Kaydedilmemiş değişiklikler var. Çıkılsın mı?", "HE") = XL_Hayir Then Exit Sub
        ' The page is emptied and the list refreshed on the way back.
        Yeni_Kayit()
        Sayfa(TabPage2)
        Listele()
    End Sub

    ''' <summary>F5 (and the button beside the code): the list of trees; the one picked is read.</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim F As New A_YARDIM
        F.URETIM_TUR = "0,1"
        F.YUKLE("AGAC_Y")
        F.ShowDialog()
        ' A code that no longer exists makes Agac_Oku return False, and the screen stays as it
        ' was.
        If F.KOD <> "" Then Agac_Oku(F.KOD)
        F.Dispose()
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then Button10_Click(sender, e)
        ' Only a new tree loads by code on Enter; on a loaded tree, typing a different code
        ' renames it at the next save.
        If e.KeyCode = Keys.Enter AndAlso Trim(TextBox7.Text) <> "" AndAlso AGAC_ID = 0 Then Agac_Oku(Trim(TextBox7.Text))
    End Sub

    ''' <summary>Enter moves on through the head's boxes: code, document no, note, production name, output stock, discount.</summary>
    Private Sub Bas_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox8.KeyPress, TextBox9.KeyPress, TextBox11.KeyPress, TextBox19.KeyPress
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If sender Is TextBox7 Then
            TextBox8.Focus()
        ElseIf sender Is TextBox8 Then
            TextBox9.Focus()
        ElseIf sender Is TextBox9 Then
            TextBox11.Focus()
        ElseIf sender Is TextBox11 Then
            TextBox19.Focus()
        Else
            TextBox20.Focus()
        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim F = Stok_Sec()
        ' Picking marks the tree changed; resolving the code on LostFocus does not.
        If F.KOD <> "" Then TextBox19.Text = F.KOD : Cikti_Stok(F.KOD) : DEGISTI = True
        F.Dispose()
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F5 Then Button14_Click(sender, e)
    End Sub

    Private Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' Typing a code and leaving the box resolves its id and name.
        Cikti_Stok(Trim(TextBox19.Text))
    End Sub

    ''' <summary>General discount: digits only, the totals follow it.</summary>
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Only digits, control keys and the dot pass; Val reads the dot as the decimal point.
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c) Then e.Handled = True
    End Sub

    Private Sub TextBox20_Degisti(sender As Object, e As EventArgs) Handles TextBox20.LostFocus, TextBox20.TextChanged
        Toplam_Hesapla()
    End Sub

    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        TextBox20.SelectAll()
    End Sub

    ''' <summary>Satır Ekle: a material line from the stock list.</summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim F = Stok_Sec()
        If F.KOD <> "" Then Satira_Stok(tablo.Rows.Count, F.KOD)
        F.Dispose()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' Walks backward so removing a row does not shift the indexes still to be checked;
        ' selected grid row i is taken to be tablo row i.
        For i As Integer = tablo.Rows.Count - 1 To 0 Step -1
            If DGV3.X_IsRowSelected(i) Then tablo.Rows.RemoveAt(i) : DEGISTI = True
        Next
        Toplam_Hesapla()
    End Sub

    Private Sub DGV3_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles DGV3.XGrid_But_Click
        ' A negative handle (no focused row or the new-item row) turns into an appended line
        ' below.
        Dim Satir As Integer = DGV3.GridView1.FocusedRowHandle
        Dim F = Stok_Sec()
        If F.KOD <> "" Then Satira_Stok(If(Satir < 0, tablo.Rows.Count, Satir), F.KOD)
        F.Dispose()
    End Sub

    Private Sub DGV3_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV3.XGrid_CellValueChanged
        DEGISTI = True
        ' Editing the code column replaces the line's stock; any other edit just recomputes the
        ' totals.
        If e.Column.FieldName = "a_skod" Then
            Satira_Stok(e.RowHandle, Trim(If(e.Value, "").ToString))
        Else
            Toplam_Hesapla()
        End If
    End Sub

    ''' <summary>Ek Notlar: the saved tree's notes (nots, under its type and id), as the production slip reads them.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes are keyed by the tree's id, so only a saved tree can hold them.
        If AGAC_ID = 0 Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim EKN As New EK_NOTLAR()
        EKN.TextBox7.Text = TextBox7.Text
        ' The Tags pass the id and type under which EK_NOTLAR reads and writes the notes.
        EKN.TextBox7.Tag = AGAC_ID
        EKN.FTUR.Text = Me.Text
        EKN.FTUR.Tag = AGAC_TUR
        EKN.not_oku()
        EKN.ShowDialog()
        TextBox7.Focus()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("U_AGAC.html")
    End Sub

End Class

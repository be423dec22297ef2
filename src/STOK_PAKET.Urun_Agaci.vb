' Edits and lists product tree records of type 63: a head row in uagacmas and material lines in
' uagacdet. The list (DGV1) can be filtered by output stock and by a material the tree holds.
' Agac_Oku loads a tree's head into the text boxes and its lines into tablo, which is bound to
' DGV3. Toplam_Hesapla recomputes line amounts and totals from tablo, and Kaydet inserts or
' updates the head and writes every line again. AGAC_ID holds the open tree's id, 0 for a new one,
' and Ldegis.Text is "1" while there are unsaved edits.
Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The product tree (package stock) definitions: the head in uagacmas (type 63, the tree the production slip
''' reads by its code: output stock a_cari_id, quantity a_adet) and its materials in uagacdet (a_stok_id, a_mik).
''' </summary>
Partial Public Class STOK_PAKET

    ''' <summary>
    ''' Used as a_tur in every read, write and delete here, on both uagacmas and uagacdet.
    ''' </summary>
    Const AGAC_TUR As Integer = 63
    ''' <summary>
    ''' 0 marks a new, unsaved tree: Kaydet then inserts it under a fresh id. Any other value makes
    ''' Kaydet update that head.
    ''' </summary>
    Dim AGAC_ID As Long = 0

    Private Sub STOK_PAKET_Load(sender As Object, e As EventArgs) Handles Me.Load
        DGV3.X_Kolon_Ekle("BT", 0, "Stok Kodu", "a_skod", 120)
        DGV3.X_Kolon_Ekle("T", 1, "Stok Adı", "a_sadi", 250, 0, "", "", 0, True)
        DGV3.X_Kolon_Ekle("HM", 2, "Miktar", "a_mik", 90, 0, "0", "##,##0.#####", 4)
        DGV3.X_Kolon_Ekle("HM", 3, "Birim Fiyat", "a_brmfiy", 90, 0, "0", "##,##0.00###", 4)
        DGV3.X_Kolon_Ekle("HM", 4, "Kdv", "a_kdv", 60, 0, "0", "##0.##", 4)
        DGV3.X_Kolon_Ekle("HMZ", 5, "Tutar", "a_tutar", 100, 0, "0", "##,##0.00", 4, True)
        DGV1.X_Kolon_Ekle("T", 0, "Ağaç Kodu", "a_kod", 120, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("T", 1, "Üretimin Adı", "a_sipadi", 250, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("T", 2, "Çıktı Stok", "a_sadi", 250, 0, "", "", 0, True)
        DGV1.X_Kolon_Ekle("HM", 3, "Adet", "a_adet", 80, 0, "0", "##,##0.##", 4, True)
        ' Fiyatları Güncelle (Button19) works on every tree selected in the list.
        DGV1.GridView1.OptionsSelection.MultiSelect = True
        ' The form opens on an empty new tree, so tablo exists and is bound before any line can be
        ' edited.
        Yeni_Kayit()
        Listele()
    End Sub

    ''' <summary>Empties the head and the material lines for a new tree.</summary>
    Private Sub Yeni_Kayit()
        AGAC_ID = 0
        KKON.Text = "YENİ KAYIT" : K_ID.Text = ""
        ' The discount box TextBox20 is emptied too; Val reads an empty box as 0.
        For Each T As TextBox In {TextBox7, TextBox8, TextBox3, TextBox19, Label27, TextBox9, TextBox18, TextBox21, TextBox22, TextBox20}
            T.Text = ""
        Next
        ' TextBox19.Tag holds the output stock id, and Kaydet refuses to save while it is 0.
        TextBox19.Tag = 0
        ' A new table is built each time, so no line of the tree opened before carries over, and
        ' DGV3 is bound to it again.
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
    End Sub

    Private Sub Listele()
        Dim S As String = "SELECT M.a_id, M.a_kod, M.a_sipadi, M.a_adet, S.a_adi AS a_sadi FROM " & KUL.tper & "uagacmas M LEFT OUTER JOIN " & KUL.tfrm & "stok S ON M.a_cari_id = S.a_id WHERE M.a_tur = @TUR"
        ' Each filter is added only when its box's Tag holds a stock id above 0. @CID and @DID are
        ' always passed, even when the SQL does not use them.
        If Val(TextBox14.Tag) > 0 Then S &= " AND M.a_cari_id = @CID"
        ' Keeps only the heads that have at least one material line with the chosen stock.
        If Val(TextBox23.Tag) > 0 Then S &= " AND M.a_id IN (SELECT a_id FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_stok_id = @DID)"
        DGV1.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, S & " ORDER BY M.a_kod", "@TUR", AGAC_TUR, "@CID", Val(TextBox14.Tag), "@DID", Val(TextBox23.Tag))
    End Sub

    ''' <summary>Reads the tree with code Kod into the form; False when there is none.</summary>
    Private Function Agac_Oku(ByVal Kod As String) As Boolean
        Dim M As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT M.*, S.a_kod AS a_skod, S.a_adi AS a_sadi FROM " & KUL.tper & "uagacmas M LEFT OUTER JOIN " & KUL.tfrm & "stok S ON M.a_cari_id = S.a_id WHERE M.a_tur = @TUR AND M.a_kod = @KOD", "@TUR", AGAC_TUR, "@KOD", Kod)
        ' It returns before Yeni_Kayit, so an unknown code leaves the form as it was.
        If M.Rows.Count = 0 Then Return False
        ' The form is emptied first, so only this tree's lines end up in tablo.
        Yeni_Kayit()
        AGAC_ID = NULN(M, 0, "a_id")
        KKON.Text = "DÜZELTME" : K_ID.Text = AGAC_ID.ToString
        TextBox7.Text = NULA(M, 0, "a_kod") : TextBox8.Text = NULA(M, 0, "a_bno")
        TextBox3.Text = NULA(M, 0, "a_sipadi") : TextBox9.Text = NULA(M, 0, "a_ack")
        TextBox19.Tag = NULN(M, 0, "a_cari_id") : TextBox19.Text = NULA(M, 0, "a_skod") : Label27.Text = NULA(M, 0, "a_sadi")
        TextBox18.Text = NULA(M, 0, "a_sipozel1") : TextBox21.Text = NULA(M, 0, "a_sipozel2") : TextBox22.Text = NULA(M, 0, "a_sipozel3")
        TextBox20.Text = NULN(M, 0, "a_giskonto").ToString
        ' Lines are read in a_sira order, the order in which Kaydet numbers them.
        Dim D As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_stok_id, S.a_kod AS a_skod, S.a_adi AS a_sadi, D.a_mik, D.a_brmfiy, D.a_kdv, D.a_tutar FROM " & KUL.tper & "uagacdet D LEFT OUTER JOIN " & KUL.tfrm & "stok S ON D.a_stok_id = S.a_id WHERE D.a_tur = @TUR AND D.a_id = @ID ORDER BY D.a_sira", "@TUR", AGAC_TUR, "@ID", AGAC_ID)
        For Each R As DataRow In D.Rows
            ' a_tutar is read here but is worked out again by Toplam_Hesapla just after.
            tablo.Rows.Add(R("a_stok_id"), R("a_skod"), R("a_sadi"), Val(Sayi(R, "a_mik")), Val(Sayi(R, "a_brmfiy")), Val(Sayi(R, "a_kdv")), Val(Sayi(R, "a_tutar")))
        Next
        Toplam_Hesapla()
        Return True
    End Function

    ''' <summary>
    ''' Turns a NULL cell into 0, so empty amounts, prices and rates count as zero in sums and
    ''' writes.
    ''' </summary>
    Private Function Sayi(ByVal R As DataRow, ByVal Alan As String) As Double
        If IsDBNull(R(Alan)) Then Return 0
        Return CDbl(R(Alan))
    End Function

    Private Sub Toplam_Hesapla()
        Dim Ara As Double = 0, Kdv As Double = 0
        For Each R As DataRow In tablo.Rows
            If R.RowState = DataRowState.Deleted Then Continue For
            ' a_tutar is always quantity × unit price, so any value already in that column is
            ' replaced.
            R("a_tutar") = Sayi(R, "a_mik") * Sayi(R, "a_brmfiy")
            Ara += R("a_tutar")
            ' Each line's VAT is its amount × a_kdv / 100.
            Kdv += R("a_tutar") * Sayi(R, "a_kdv") / 100
        Next
        Ara -= Ara * Val(TextBox20.Text) / 100
        Kdv -= Kdv * Val(TextBox20.Text) / 100
        ' Kaydet reads these labels back to get the totals it stores.
        Label34.Text = Format(Ara, "##,##0.00") : Label12.Text = Format(Kdv, "##,##0.00") : Label5.Text = Format(Ara + Kdv, "##,##0.00")
    End Sub

    ''' <summary>Writes the head and its material lines; Kesin 1 marks the tree approved.</summary>
    Private Function Kaydet(ByVal Kesin As Integer) As Boolean
        If Trim(TextBox7.Text) = "" Then SORU("Uyarı", "Ağaç Kodu boş olamaz.", "T") : TextBox7.Focus() : Return False
        If Val(TextBox19.Tag) = 0 Then SORU("Uyarı", "Çıktı Stok seçilmedi.", "T") : TextBox19.Focus() : Return False
        ' Looks for a different tree of type 63 that already has this code. The open tree is left
        ' out through a_id <> @ID, so saving a tree under its own code passes.
        Dim Baska = Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT a_id FROM " & KUL.tper & "uagacmas WHERE a_tur = @TUR AND a_kod = @KOD AND a_id <> @ID", "@TUR", AGAC_TUR, "@KOD", Trim(TextBox7.Text), "@ID", AGAC_ID)
        ' Both Nothing and DBNull are taken as "no other tree".
        If Baska IsNot Nothing AndAlso Not IsDBNull(Baska) Then SORU("Uyarı", "Bu Ağaç Kodu başka bir ağaçta kullanılıyor.", "T") : Return False
        Toplam_Hesapla()
        ' The totals are read back from the labels just filled, so the stored totals are the
        ' two-decimal values on screen.
        Dim Ara As Double = Val(Replace(Label34.Text, ",", "")), Kdv As Double = Val(Replace(Label12.Text, ",", ""))
        ' These parameters serve both the insert and the update. @ID is added later, because a new
        ' tree has no id yet. A combo with nothing picked (index -1) is stored as 0, and @TUT is
        ' Ara + Kdv.
        Dim P As New List(Of Object) From {"@TUR", AGAC_TUR, "@KOD", Trim(TextBox7.Text), "@BNO", TextBox8.Text, "@ADI", TextBox3.Text, "@ACK", TextBox9.Text,
            "@CID", Val(TextBox19.Tag), "@PTUR", Math.Max(PaketTurComb.SelectedIndex, 0), "@DUR", ComboBox1.Text, "@OZ1", TextBox18.Text, "@OZ2", TextBox21.Text, "@OZ3", TextBox22.Text,
            "@GISK", Val(TextBox20.Text), "@KDV", Kdv, "@TUT", Ara + Kdv, "@KESIN", Kesin, "@KUL", Val(KUL.KOD), "@TAR", Now.Date, "@SAAT", Now.ToString("HH:mm:ss")}
        If AGAC_ID = 0 Then
            ' The new id is the largest a_id in uagacmas, counted over all types and not only 63,
            ' plus one.
            AGAC_ID = Val(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS a_id FROM " & KUL.tper & "uagacmas"), 0, "a_id")) + 1
            P.AddRange({"@ID", AGAC_ID})
            ' A new head always gets a_adet 1, a_isleyis 0 and a_bloke 0, and the current user,
            ' date and time as its creation fields.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacmas (a_tur, a_id, a_kod, a_bno, a_sipadi, a_ack, a_cari_id, a_adet, a_isleyis, a_pakettur, a_sipdur, a_sipozel1, a_sipozel2, a_sipozel3, a_giskonto, a_kdvtop, a_tuttop, a_kesin, a_bloke, a_tarih, a_cuser, a_cdate, a_ctime) VALUES (@TUR, @ID, @KOD, @BNO, @ADI, @ACK, @CID, 1, 0, @PTUR, @DUR, @OZ1, @OZ2, @OZ3, @GISK, @KDV, @TUT, @KESIN, 0, @TAR, @KUL, @TAR, @SAAT)", P.ToArray)
        Else
            P.AddRange({"@ID", AGAC_ID})
            ' The update leaves a_adet and the creation fields as they are and sets only the
            ' change fields a_muser, a_mdate and a_mtime.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "uagacmas SET a_kod = @KOD, a_bno = @BNO, a_sipadi = @ADI, a_ack = @ACK, a_cari_id = @CID, a_pakettur = @PTUR, a_sipdur = @DUR, a_sipozel1 = @OZ1, a_sipozel2 = @OZ2, a_sipozel3 = @OZ3, a_giskonto = @GISK, a_kdvtop = @KDV, a_tuttop = @TUT, a_kesin = @KESIN, a_muser = @KUL, a_mdate = @TAR, a_mtime = @SAAT WHERE a_tur = @TUR AND a_id = @ID", P.ToArray)
            ' The old lines are deleted so that the loop below writes the whole current set; a new
            ' tree has no lines to delete.
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", AGAC_ID)
        End If
        Dim Sira As Integer = 0
        For Each R As DataRow In tablo.Rows
            ' Deleted lines, lines without a stock and lines with a zero amount are skipped. Sira
            ' counts only the lines written, so a_sira runs 1..n with no gaps.
            If R.RowState = DataRowState.Deleted OrElse IsDBNull(R("a_stok_id")) OrElse Sayi(R, "a_mik") = 0 Then Continue For
            Sira += 1
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "uagacdet (a_tur, a_id, a_sira, a_stok_id, a_mik, a_brmfiy, a_kdv, a_tutar, a_kdvtut, a_tarih, a_kesin, a_bloke) VALUES (@TUR, @ID, @SIRA, @SID, @MIK, @FIY, @KDV, @TUT, @KDVT, @TAR, @KESIN, 0)",
                "@TUR", AGAC_TUR, "@ID", AGAC_ID, "@SIRA", Sira, "@SID", R("a_stok_id"), "@MIK", Sayi(R, "a_mik"), "@FIY", Sayi(R, "a_brmfiy"), "@KDV", Sayi(R, "a_kdv"),
                "@TUT", Sayi(R, "a_tutar"), "@KDVT", Sayi(R, "a_tutar") * Sayi(R, "a_kdv") / 100, "@TAR", Now.Date, "@KESIN", Kesin)
        Next
        ' Marks the tree as saved, so closing the form no longer asks.
        Ldegis.Text = "0"
        ' The list is refreshed to show the new or changed code and name.
        Listele()
        Return True
    End Function

    ''' <summary>Puts the stock with code Kod on material line Satir (a new line when Satir is past the end).</summary>
    Private Sub Satira_Stok(ByVal Satir As Integer, ByVal Kod As String)
        Dim S As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, a_alkdvor, a_afiyat FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Kod)
        If S.Rows.Count = 0 Then SORU("Uyarı", "Stok bulunamadı: " & Kod, "T") : Exit Sub
        Dim R As DataRow
        ' A valid index reuses that line. Any other index adds a new line that starts with amount
        ' 1.
        If Satir >= 0 AndAlso Satir < tablo.Rows.Count Then R = tablo.Rows(Satir) Else R = tablo.NewRow : R("a_mik") = 1 : tablo.Rows.Add(R)
        R("a_stok_id") = NULN(S, 0, "a_id") : R("a_skod") = NULA(S, 0, "a_kod") : R("a_sadi") = NULA(S, 0, "a_adi")
        R("a_kdv") = NULN(S, 0, "a_alkdvor")
        ' A price already on the line is kept; only a zero or empty price is filled from the
        ' card's a_afiyat.
        If Sayi(R, "a_brmfiy") = 0 Then R("a_brmfiy") = NULN(S, 0, "a_afiyat")
        Toplam_Hesapla()
    End Sub

    Private Sub Cikti_Stok(ByVal Kod As String)
        Dim S As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Kod)
        ' An unknown code sets the Tag back to 0, so Kaydet will refuse to save until a valid
        ' output stock is chosen.
        TextBox19.Tag = If(S.Rows.Count = 0, 0, NULN(S, 0, "a_id"))
        Label27.Text = If(S.Rows.Count = 0, "", NULA(S, 0, "a_adi"))
        ' The tree name takes the output stock's name only while it is empty.
        If Trim(TextBox3.Text) = "" Then TextBox3.Text = Label27.Text
    End Sub

    ''' <summary>
    ''' Gives back the dialog after it closes. Callers read KOD, which is empty when nothing was
    ''' picked, and then dispose it.
    ''' </summary>
    Private Function Stok_Sec() As STOK_Y
        Dim F As New STOK_Y
        F.ShowDialog()
        Return F
    End Function

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Yeni_Kayit()
        TextBox7.Focus()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        If Kaydet(0) Then
            ' After a draft save (Kesin 0), sg1 decides whether the form clears for the next tree
            ' or stays on this one in edit mode.
            If sg1.Checked Then Yeni_Kayit() Else KKON.Text = "DÜZELTME" : K_ID.Text = AGAC_ID.ToString
        End If
    End Sub

    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        ' An approved save (Kesin 1) always clears the form afterwards.
        If Kaydet(1) Then Yeni_Kayit()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Close()
    End Sub

    Private Sub STOK_PAKET_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Asks only while Ldegis is not "0"; any answer other than yes cancels the close.
        If Ldegis.Text <> "0" AndAlso SORU("Uyarı", "Kaydedilmemiş değişiklikler var. Çıkılsın mı?", "EH") <> XL_Evet Then e.Cancel = True
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim F As New A_YARDIM
        F.URETIM_TUR = "0,1"
        F.YUKLE("AGAC_Y")
        F.ShowDialog()
        ' Agac_Oku's result is not checked; an unknown code leaves the form as it was.
        If F.KOD <> "" Then Agac_Oku(F.KOD)
        F.Dispose()
    End Sub

    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then Button10_Click(sender, e)
        ' Enter loads a tree by code only while the form holds a new record, so pressing Enter on
        ' an open tree does not reload it and lose its edits.
        If e.KeyCode = Keys.Enter AndAlso Trim(TextBox7.Text) <> "" AndAlso AGAC_ID = 0 Then Agac_Oku(Trim(TextBox7.Text))
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' Marking Enter as handled stops the key from reaching the box; focus moves on to
        ' TextBox8.
        If e.KeyChar = ChrW(13) Then TextBox8.Focus() : e.Handled = True
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim F = Stok_Sec()
        If F.KOD <> "" Then TextBox19.Text = F.KOD : Cikti_Stok(F.KOD)
        F.Dispose()
    End Sub

    Private Sub TextBox19_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.F5 Then Button14_Click(sender, e)
        If e.KeyCode = Keys.Enter Then TextBox9.Focus()
    End Sub

    Private Sub TextBox19_LostFocus(sender As Object, e As EventArgs) Handles TextBox19.LostFocus
        ' The code is looked up again on leaving the box; an unknown code clears the id and the
        ' name.
        Cikti_Stok(Trim(TextBox19.Text))
    End Sub

    Private Sub Sayi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' Only digits, control keys and "." get through. Val then reads the discount with a dot as
        ' the decimal point, so "12.5" is 12.5.
        If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c) Then e.Handled = True
    End Sub

    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        Toplam_Hesapla()
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim F = Stok_Sec()
        ' Passing Rows.Count, one past the last index, always adds a new line.
        If F.KOD <> "" Then Satira_Stok(tablo.Rows.Count, F.KOD) : Ldegis.Text = "1"
        F.Dispose()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim R As DataRow = DGV3.GridView1.GetFocusedDataRow
        If R Is Nothing Then Exit Sub
        tablo.Rows.Remove(R) : Ldegis.Text = "1"
        Toplam_Hesapla()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        ' The loop runs backwards so that RemoveAt does not shift rows that are still to be
        ' checked.
        For i As Integer = tablo.Rows.Count - 1 To 0 Step -1
            If DGV3.X_IsRowSelected(i) Then tablo.Rows.RemoveAt(i) : Ldegis.Text = "1"
        Next
        Toplam_Hesapla()
    End Sub

    Private Sub DGV3_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles DGV3.XGrid_But_Click
        Dim Satir As Integer = DGV3.GridView1.FocusedRowHandle
        Dim F = Stok_Sec()
        ' A negative row handle (no data row focused) adds a new line.
        If F.KOD <> "" Then Satira_Stok(If(Satir < 0, tablo.Rows.Count, Satir), F.KOD) : Ldegis.Text = "1"
        F.Dispose()
    End Sub

    Private Sub DGV3_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles DGV3.XGrid_CellValueChanged
        Ldegis.Text = "1"
        ' Editing the code cell looks the stock up again; a change to any other cell only
        ' recomputes the totals.
        If e.Column.FieldName = "a_skod" Then
            Satira_Stok(e.RowHandle, Trim(If(e.Value, "").ToString))
        Else
            Toplam_Hesapla()
        End If
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Dim R As DataRow = DGV1.GridView1.GetFocusedDataRow
        If R Is Nothing Then Exit Sub
        ' The record page opens only when the tree is found.
        If Agac_Oku(R("a_kod").ToString) Then Kayit_Goster()
    End Sub

    ''' <summary>The record page: its group is hidden in the designer until a tree is added or opened.</summary>
    Private Sub Kayit_Goster()
        GroupBox1.Visible = True
        TabControl1.SelectedTab = TabPage2
        TextBox7.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Yeni_Kayit()
        Kayit_Goster()
    End Sub

    ''' <summary>
    ''' Button4 and Button9 both open the focused tree, just as a double-click does.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click, Button9.Click
        DGV1_XGrid_DoubleClick(sender, e)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim R As DataRow = DGV1.GridView1.GetFocusedDataRow
        If R Is Nothing Then SORU("Uyarı", "Silinecek kayıt seçilmemiş", "T") : Exit Sub
        If SORU("Uyarı", R("a_kod").ToString & " silinsin mi?", "EH") <> XL_Evet Then Exit Sub
        ' The lines are deleted before the head, both found by the list row's a_id.
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", R("a_id"))
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "uagacmas WHERE a_tur = @TUR AND a_id = @ID", "@TUR", AGAC_TUR, "@ID", R("a_id"))
        Listele()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' An empty filter box sets its Tag back to 0, which turns that filter off in Listele. A
        ' box that is not empty keeps the Tag from its last lookup.
        If Trim(TextBox14.Text) = "" Then TextBox14.Tag = 0
        If Trim(TextBox23.Text) = "" Then TextBox23.Tag = 0
        Listele()
    End Sub

    ''' <summary>The list's filters: output stock (TextBox14) and a material it holds (TextBox23).</summary>
    Private Sub Filtre_Stok(ByVal Kutu As TextBox, ByVal Etiket As Label)
        Dim S As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(Kutu.Text))
        ' An unknown code gives Tag 0, which Listele reads as no filter.
        Kutu.Tag = If(S.Rows.Count = 0, 0, NULN(S, 0, "a_id"))
        Etiket.Text = If(S.Rows.Count = 0, "", NULA(S, 0, "a_adi"))
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim F = Stok_Sec()
        If F.KOD <> "" Then TextBox14.Text = F.KOD : Filtre_Stok(TextBox14, Label9)
        F.Dispose()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim F = Stok_Sec()
        If F.KOD <> "" Then TextBox23.Text = F.KOD : Filtre_Stok(TextBox23, Label36)
        F.Dispose()
    End Sub

    Private Sub TextBox23_LostFocus(sender As Object, e As EventArgs) Handles TextBox23.LostFocus
        Filtre_Stok(TextBox23, Label36)
    End Sub

    Private Sub TextBox23_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox23.KeyDown
        If e.KeyCode = Keys.F5 Then SimpleButton3_Click(sender, e)
        ' Enter resolves the material code and then lists at once.
        If e.KeyCode = Keys.Enter Then Filtre_Stok(TextBox23, Label36) : Button2_Click(sender, e)
    End Sub

    ''' <summary>Ek Notlar: the saved tree's notes (nots, under its type 63 and id), as the production slip reads them.</summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        ' Notes are stored under the tree's id, so a tree without an id (0) cannot have notes yet.
        If AGAC_ID = 0 Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub
        Dim EKN As New EK_NOTLAR()
        EKN.TextBox7.Text = TextBox7.Text
        EKN.TextBox7.Tag = AGAC_ID
        EKN.FTUR.Text = Label29.Text & " " & Label27.Text
        EKN.FTUR.Tag = AGAC_TUR
        EKN.not_oku()
        EKN.ShowDialog()
        TextBox7.Focus()
    End Sub

    ''' <summary>Yazdır: the tree on screen, its head and material lines, on the tree report.</summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        ' Copies the lines and writes the head fields into every row, so the report gets one flat
        ' table. A tree with no lines gives an empty table.
        Dim VERI As DataTable = tablo.Copy()
        For Each A As String In {"a_kod", "a_sipadi", "a_cikti_kod", "a_cikti_adi"}
            VERI.Columns.Add(A, GetType(String))
        Next
        For Each R As DataRow In VERI.Rows
            R("a_kod") = TextBox7.Text : R("a_sipadi") = TextBox3.Text : R("a_cikti_kod") = TextBox19.Text : R("a_cikti_adi") = Label27.Text
        Next
        Dim F As New FR_Goster
        ' The report gets its data from R_VERI, so R_SQL is left empty.
        F.R_TUR = "DATA" : F.R_DOSYA = "r_uretger01.frx" : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>Del takes the focused material line out (SimpleButton2), Ins adds one from the stock list (SimpleButton1).</summary>
    Private Sub DGV3_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV3.XGrid_KeyDown
        If e.KeyCode = Keys.Delete Then e.Handled = True : SimpleButton2_Click(sender, e)
        If e.KeyCode = Keys.Insert Then e.Handled = True : SimpleButton1_Click(sender, e)
    End Sub

    ''' <summary>F5 in a line's code cell opens the stock list, as the cell's button does.</summary>
    Private Sub DGV3_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV3.XGrid_Text_KeyDown
        ' DGV3_XGrid_But_Click does not read its event args, so Nothing is passed.
        If e.KeyCode = Keys.F5 Then DGV3_XGrid_But_Click(sender, Nothing)
    End Sub

    ''' <summary>Enter moves on through the output stock's name and the three features to the discount.</summary>
    Private Sub Ozellik_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Label27.KeyPress, TextBox18.KeyPress, TextBox21.KeyPress, TextBox22.KeyPress
        If e.KeyChar <> ChrW(13) Then Exit Sub
        e.Handled = True
        If sender Is Label27 Then
            TextBox9.Focus()
        ElseIf sender Is TextBox18 Then
            TextBox21.Focus()
        ElseIf sender Is TextBox21 Then
            TextBox22.Focus()
        Else
            TextBox20.Focus()
        End If
    End Sub

    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        ' The whole value is selected so that typing replaces it.
        TextBox20.SelectAll()
    End Sub

    ''' <summary>Kayıt Bilgisi: who made and last changed the tree, and when.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tper & "uagacmas", "H", AGAC_TUR, AGAC_ID)
    End Sub

    ''' <summary>Reçete Kopyası Oluştur: the tree focused in the list opens as a new record with its head and material lines, for a new code.</summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim R As DataRow = DGV1.GridView1.GetFocusedDataRow
        If R Is Nothing OrElse Not Agac_Oku(R("a_kod").ToString) Then Exit Sub
        ' Agac_Oku has loaded the source tree. Setting the id back to 0 and clearing the code
        ' makes Kaydet insert a copy, and Ldegis "1" makes closing the form ask first.
        AGAC_ID = 0
        KKON.Text = "YENİ KAYIT" : K_ID.Text = "" : TextBox7.Text = "" : Ldegis.Text = "1"
        Kayit_Goster()
    End Sub

    ''' <summary>Fiyatları Güncelle: the material lines of the trees selected in the list take their stock card's purchase price (as a line put from the stock list does) and the trees are saved again.</summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim KODLAR As New List(Of String)
        ' The codes are gathered first, because Kaydet calls Listele, which reloads DGV1 and its
        ' selection.
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If DGV1.X_IsRowSelected(i) Then KODLAR.Add(DGV1.X_NULA(i, "a_kod"))
        Next
        If KODLAR.Count = 0 Then SORU("Uyarı", "Güncellenecek kayıt seçilmemiş", "T") : Exit Sub
        If SORU("Uyarı", "Seçilen ağaçların satır fiyatları stok kartlarındaki alış fiyatı ile değiştirilecektir.", "HE") = XL_Hayir Then Exit Sub
        For Each KOD As String In KODLAR
            Agac_Oku(KOD)
            For Each R As DataRow In tablo.Rows
                ' The price comes from the stock card by a_stok_id. Kaydet recomputes the line
                ' amounts through Toplam_Hesapla before it writes.
                R("a_brmfiy") = Val(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_afiyat", R("a_stok_id")))
            Next
            ' The stored a_kesin is read back, so each tree keeps whether it was approved.
            Kaydet(Val(VT_BILGI(KUL.tper & "uagacmas", "a_id", "a_kesin", AGAC_ID)))
        Next
        ' The last tree updated stays loaded until the form is emptied here.
        Yeni_Kayit()
        SORU("Uyarı", KODLAR.Count & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
    End Sub

End Class

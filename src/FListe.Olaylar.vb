' Handles the events of the price list form: opening a stored list from DGV1 onto the card tab,
' saving, deleting and copying it, editing its lines and printing their labels. Liste_Ac reads the
' flistem header and its flisted lines into the typed table from Satir_Tablosu and binds it to
' XGrid1, and Button9 later writes the header, deletes the lines and inserts every grid row again.
' L_KKON is shared state: its Tag holds the open list's id, with 0 for a new one, and its Text
' marks the record as new or existing. TabControl1.Tag gates tab changes, and SW stops the cell
' handler from reacting to its own writes.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FListe

    ''' <summary>Satır ızgarasının boş tablosu (Grid1_Yukle'nin alanları).</summary>
    Private Function Satir_Tablosu() As DataTable
        ' The column names and types must match the grid fields and the line query in Liste_Ac,
        ' because the merge there ignores any column this table lacks.
        Dim T As New DataTable
        T.Columns.Add("a_stok_id", GetType(Long))
        T.Columns.Add("SKOD", GetType(String))
        T.Columns.Add("SADI", GetType(String))
        T.Columns.Add("a_fiyat", GetType(Double))
        For I As Integer = 1 To 6
            T.Columns.Add("a_isk" & I, GetType(Double))
        Next
        T.Columns.Add("a_did", GetType(Long))
        Return T
    End Function

    ''' <summary>Kart sekmesine yalnız kod geçirir (TabControl1.Tag = "1").</summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Every tab change is cancelled unless Tag is "1", whether the user or the code makes it.
        ' Adding "" makes a Nothing Tag compare as an empty string.
        If TabControl1.Tag & "" <> "1" Then e.Cancel = True
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Button2_Click(sender, e)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Liste_Ac(True)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Liste_Ac(False)
    End Sub

    ''' <summary>Listede seçili fiyat listesini kart sekmesinde açar: başlık alanları ve satırları; incelemede kaydet kapalı.</summary>
    Private Sub Liste_Ac(ByVal Duzelt As Boolean)
        Dim ID As Long = 0
        ' Any failure while reading the selected row, such as an empty list, is treated as no
        ' selection.
        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        ' The left join still returns a list that has no matching customer row. Its C_Kod and
        ' C_Adi then come back null.
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT M.*, C.a_kod AS C_Kod, C.a_adi AS C_Adi FROM " & KUL.tfrm & "flistem AS M LEFT OUTER JOIN " & KUL.tfrm & "cari AS C ON M.a_c_id = C.a_id WHERE M.a_id = @ID", "@ID", ID)
        If T.Rows.Count = 0 Then MKUTU("Düzeltilmek / İncelenmek istenilen kayıt bulunamıyor.", "T", "Uyarı") : Exit Sub
        ' Tag is "1" only for this one assignment, so the Selecting handler lets it through. It
        ' goes back to "0" at once, so user clicks on the tabs are cancelled again.
        TabControl1.Tag = "1" : TabControl1.SelectedIndex = 1 : TabControl1.Tag = "0"
        ' TEMIZLE must run first, since it sets the default dates, combos and an empty line table
        ' that the lines below then overwrite. The Editable flag it sets is replaced at the end by
        ' Duzelt.
        TEMIZLE()
        ' A nonzero Tag makes Button9 update this header instead of inserting a new one.
        L_KKON.Tag = ID
        L_KKON.Text = X_ESKI_KAYIT
        L_KKON.ForeColor = Color.Red
        TextBox4.Text = NULA(T, 0, "a_kod")
        TextBox1.Text = NULA(T, 0, "a_adi")
        TextBox2.Text = NULA(T, 0, "a_not")
        TextBox5.Text = NULA(T, 0, "a_hgrp")
        ' a_durum keeps only one letter. A match with the first letter of XL_Pasif selects index
        ' 1, and any other value selects index 0.
        ComboBox4.SelectedIndex = If(NULA(T, 0, "a_durum") = Mid(XL_Pasif, 1, 1), 1, 0)
        ComboBox5.Text = NULA(T, 0, "a_ak")
        ComboBox6.SelectedValue = NULN(T, 0, "a_subeid")
        ' One stored value fills both the date box and the time box. A value that is not a date
        ' leaves TEMIZLE's defaults of today, 00:00:00 and 23:59:59.
        If IsDate(NULA(T, 0, "a_btarih")) Then TbTarih3.TextBox1.Text = Format(CDate(NULA(T, 0, "a_btarih")), "dd.MM.yyyy") : TbSaat1.TextBox1.Text = Format(CDate(NULA(T, 0, "a_btarih")), "HH:mm:ss")
        If IsDate(NULA(T, 0, "a_starih")) Then TbTarih4.TextBox1.Text = Format(CDate(NULA(T, 0, "a_starih")), "dd.MM.yyyy") : TbSaat2.TextBox1.Text = Format(CDate(NULA(T, 0, "a_starih")), "HH:mm:ss")
        CARI.T_Kod.Tag = NULN(T, 0, "a_c_id") : CARI.T_Kod.Text = NULA(T, 0, "C_Kod") : CARI.T_Adi.Text = NULA(T, 0, "C_Adi")
        Dim S As DataTable = Satir_Tablosu()
        Try
            ' If the line query fails, the user sees the message and the card opens with an empty
            ' line table.
            S.Merge(SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_stok_id, ST.a_kod AS SKOD, ST.a_adi AS SADI, D.a_fiyat, D.a_isk1, D.a_isk2, D.a_isk3, D.a_isk4, D.a_isk5, D.a_isk6, D.a_did" &
                " FROM " & KUL.tfrm & "flisted AS D INNER JOIN " & KUL.tfrm & "stok AS ST ON D.a_stok_id = ST.a_id WHERE D.a_mid = @ID ORDER BY ST.a_kod", "@ID", ID), False, MissingSchemaAction.Ignore)
        Catch ex As Exception
            MKUTU("Liste satırları okunamadı: " & ex.Message, "T", "Hata")
        End Try
        XGrid1.DataSource = S
        XGrid1.GridView1.OptionsBehavior.Editable = Duzelt
        Button9.Enabled = Duzelt
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' Kaydet: kod ve ad gerekli, kod başka listede olmamalı; başlık eklenir (sıradaki kimlik) ya da güncellenir, satırlar
    ''' (stoğu seçilmiş olanlar) yeniden yazılır. Durum harfi Aktif / Pasif'in ilk harfidir (Button1 öyle süzer).
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        If Trim(TextBox4.Text) = "" Then MKUTU("Fiyat listesi kodu boş olamaz.", "T", "Uyarı") : TextBox4.Focus() : Exit Sub
        If Trim(TextBox1.Text) = "" Then MKUTU("Fiyat listesi adı boş olamaz.", "T", "Uyarı") : TextBox1.Focus() : Exit Sub
        If Not IsDate(TbTarih3.TextBox1.Text) Or Not IsDate(TbTarih4.TextBox1.Text) Then MKUTU("Tarih hatalı.", "T", "Uyarı") : Exit Sub
        Dim ID As Long = Val(L_KKON.Tag & "")
        ' The list's own id is excluded, so saving again keeps its code. A new list has ID 0 here,
        ' so every other list with the same code blocks the save.
        If SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "flistem WHERE a_kod = @KOD AND a_id <> @ID", "@KOD", Trim(TextBox4.Text), "@ID", ID).Rows.Count > 0 Then
            MKUTU("Bu kod başka bir fiyat listesinde kullanılmış.", "T", "Uyarı") : TextBox4.Focus() : Exit Sub
        End If
        Dim BT As Date = CDate(TbTarih3.TextBox1.Text), ST As Date = CDate(TbTarih4.TextBox1.Text)
        Dim SA As TimeSpan
        ' A time that parses is added to the start day, so 08:30:00 gives that day at 08:30. A
        ' start time that does not parse leaves midnight.
        If TimeSpan.TryParse(TbSaat1.TextBox1.Text, SA) Then BT = BT.Add(SA)
        ' If the end time does not parse, the end becomes the last second of the end day,
        ' 23:59:59.
        If TimeSpan.TryParse(TbSaat2.TextBox1.Text, SA) Then ST = ST.Add(SA) Else ST = ST.AddDays(1).AddSeconds(-1)
        ' A new list takes the highest id plus one. An empty table gives Val("") = 0, so the first
        ' list gets id 1. Tag goes to "0" so that the insert branch below runs.
        If L_KKON.Text = X_YENI_KAYIT Or ID = 0 Then ID = CLng(Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT MAX(a_id) FROM " & KUL.tfrm & "flistem") & "")) + 1 : L_KKON.Tag = "0"
        ' Name and value pairs. The status is the first letter of the ComboBox4 text. The customer
        ' and branch ids go through Val, so an empty value becomes 0.
        Dim PRM As Object() = {"@ID", ID, "@KOD", Trim(TextBox4.Text), "@ADI", TextBox1.Text, "@NOT", TextBox2.Text, "@BT", BT, "@ST", ST,
            "@DUR", Mid(ComboBox4.Text, 1, 1), "@HGRP", TextBox5.Text, "@AK", ComboBox5.Text, "@CID", CLng(Val(CARI.T_Kod.Tag & "")), "@SUBE", CLng(Val(ComboBox6.SelectedValue & ""))}
        If Val(L_KKON.Tag & "") = 0 Then
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "flistem (a_id, a_kod, a_adi, a_not, a_btarih, a_starih, a_durum, a_hgrp, a_ak, a_c_id, a_subeid)" &
                " VALUES (@ID, @KOD, @ADI, @NOT, @BT, @ST, @DUR, @HGRP, @AK, @CID, @SUBE)", PRM)
        Else
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "flistem SET a_kod = @KOD, a_adi = @ADI, a_not = @NOT, a_btarih = @BT, a_starih = @ST, a_durum = @DUR," &
                " a_hgrp = @HGRP, a_ak = @AK, a_c_id = @CID, a_subeid = @SUBE WHERE a_id = @ID", PRM)
        End If
        ' The saved id goes back into Tag, so a second Save updates this header instead of
        ' inserting it again.
        L_KKON.Tag = ID
        L_KKON.Text = X_ESKI_KAYIT
        L_KKON.ForeColor = Color.Red
        Try
            ' The lines are replaced as a whole. If an insert fails, the header is already saved
            ' and only the lines inserted before the failure are stored.
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "flisted WHERE a_mid = @ID", "@ID", ID)
            For S As Integer = 0 To XGrid1.RowCount - 1
                ' Rows with stock id 0, such as an added row with no stock chosen, are not saved.
                If XGrid1.X_NULN(S, "a_stok_id") = 0 Then Continue For
                SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "flisted (a_mid, a_stok_id, a_fiyat, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isk6, a_did)" &
                    " VALUES (@ID, @SID, @FIY, @I1, @I2, @I3, @I4, @I5, @I6, @DID)", "@ID", ID, "@SID", CLng(XGrid1.X_NULN(S, "a_stok_id")), "@FIY", XGrid1.X_NULD(S, "a_fiyat"),
                    "@I1", XGrid1.X_NULD(S, "a_isk1"), "@I2", XGrid1.X_NULD(S, "a_isk2"), "@I3", XGrid1.X_NULD(S, "a_isk3"), "@I4", XGrid1.X_NULD(S, "a_isk4"),
                    "@I5", XGrid1.X_NULD(S, "a_isk5"), "@I6", XGrid1.X_NULD(S, "a_isk6"), "@DID", CLng(XGrid1.X_NULN(S, "a_did")))
            Next
        Catch ex As Exception
            MKUTU("Liste satırları kaydedilemedi: " & ex.Message, "T", "Hata") : Exit Sub
        End Try
        MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
    End Sub

    ''' <summary>Sil: seçili fiyat listesi satırlarıyla birlikte silinir (onayla).</summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim ID As Long = 0
        Try
            ID = DGV1.X_NULN(DGV1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            ID = 0
        End Try
        If ID = 0 Then MKUTU("Silinmek istenilen kayıt seçilmemiş.", "T", "Uyarı") : Exit Sub
        ' The permission check runs before the confirmation, so a user without delete rights is
        ' never asked.
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        If MKUTU("Kaydı Silmek İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        Try
            ' The lines are deleted before the header. If that delete fails, the method returns
            ' and the header stays.
            SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "flisted WHERE a_mid = @ID", "@ID", ID)
        Catch ex As Exception
            MKUTU("Liste satırları silinemedi: " & ex.Message, "T", "Hata") : Exit Sub
        End Try
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "flistem WHERE a_id = @ID", "@ID", ID)
        ' Reloads the list grid so that the deleted list disappears from it.
        Button1.PerformClick()
    End Sub

    ''' <summary>Yazdır: bulunan listeler.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If DGV1.GridControl1.IsPrintingAvailable = False Then MessageBox.Show("DevExpress.XtraPrinting Kütüpanesi Bulunamadı", "Hata") : Exit Sub
        DGV1.GridControl1.ShowPrintPreview()
    End Sub

    ''' <summary>Seçilen satırları listeden çıkarır (Kaydet ile kalıcı olur).</summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim T As DataTable = TryCast(XGrid1.DataSource, DataTable)
        ' Nothing happens unless the grid is bound to a DataTable and has rows.
        If T Is Nothing OrElse XGrid1.RowCount = 0 Then Exit Sub
        Dim SEC As New List(Of Integer)(XGrid1.GridView1.GetSelectedRows())
        ' With no selection, the focused row is the one that is removed.
        If SEC.Count = 0 Then SEC.Add(XGrid1.X_Secili_Satir)
        If MKUTU("Seçilen " & SEC.Count & " adet satır listeden çıkarılacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Rows are deleted from the highest handle down, so each deletion leaves the handles still
        ' waiting in place. For rows 2 and 5, deleting 5 first keeps 2 valid, while deleting 2
        ' first would shift the old row 5 to 4.
        SEC.Sort()
        For I As Integer = SEC.Count - 1 To 0 Step -1
            XGrid1.GridView1.DeleteRow(SEC(I))
        Next
    End Sub

    ''' <summary>Etiket tasarım dosyası seçilir; yolu barkod.yol'a yazılır (Load oradan okur).</summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Using D As New OpenFileDialog
            D.Filter = "Etiket Tasarımı (*.frx)|*.frx|Tüm Dosyalar (*.*)|*.*"
            If D.ShowDialog() <> DialogResult.OK Then Exit Sub
            TextBox42.Text = D.FileName
            ' Overwrites barkod.yol in the current working directory each time, with the path
            ' followed by a line break.
            IO.File.WriteAllText("barkod.yol", D.FileName & vbCrLf)
        End Using
    End Sub

    ''' <summary>Cari hesap grubu listesi.</summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim F As New CARIHG
        ' KOD is cleared first, so an empty KOD after the dialog means nothing was picked.
        F.KOD = ""
        F.ShowDialog()
        If F.KOD <> "" Then TextBox5.Text = F.KOD
        F.Dispose()
        TextBox5.Focus()
    End Sub

    ''' <summary>F7: listenin kodunu sıradaki koddan üretir.</summary>
    Private Sub TextBox4_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.F7 Then TextBox4.Text = Kod_URET_2005(B_SQL, TextBox4.Text, KUL.tfrm & "flistem", "a_kod")
    End Sub

    ''' <summary>
    ''' Seçilenlerin fiyatlarını güncelle: seçili satırların (seçim yoksa hepsinin) fiyatı, stok kartının ComboBox7'deki
    ''' (Alış / Satış) fiyatına ComboBox8'deki işlemle (%+, %-, +, -) TNsayi1 değeri uygulanarak yazılır.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        If XGrid1.RowCount = 0 Then Exit Sub
        Dim SEC As New List(Of Integer)(XGrid1.GridView1.GetSelectedRows())
        ' One selected row counts the same as none, so all rows are updated. Three selected rows
        ' update only those three.
        If SEC.Count <= 1 Then SEC = Enumerable.Range(0, XGrid1.RowCount).ToList()
        ' Any text other than "Alış" uses the sale price.
        Dim ALAN As String = If(ComboBox7.Text = "Alış", "a_afiyat", "a_sfiyat")
        Dim D As Double = TNsayi1.D_Deger
        For Each S As Integer In SEC
            Dim SID As Long = XGrid1.X_NULN(S, "a_stok_id")
            If SID = 0 Then Continue For
            ' The base is always the stock card's price, not the line's current price, so running
            ' the update twice does not compound. With a card price of 100 and "%+" with 10, the
            ' line gets 110 both times. An unknown operator writes the card price unchanged.
            Dim F As Double = Val(SqlServer.Veritabani.Deger(B_SQL, "SELECT " & ALAN & " FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", SID) & "")
            Select Case ComboBox8.Text
                Case "%+" : F = F * (1 + D / 100)
                Case "%-" : F = F * (1 - D / 100)
                Case "+" : F = F + D
                Case "-" : F = F - D
            End Select
            ' Rounded to 4 decimals, which is the precision of the Fiyat column.
            XGrid1.GridView1.SetRowCellValue(S, "a_fiyat", Math.Round(F, 4))
        Next
    End Sub

    ''' <summary>Satırın stok kodu düğmesi ya da F3: stok listesinden seçilen stok satıra yazılır.</summary>
    Private Sub XGrid1_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid1.XGrid_But_Click
        Stok_Sec()
    End Sub

    Private Sub XGrid1_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_Text_KeyDown
        If e.KeyCode = Keys.F3 Then e.Handled = True : Stok_Sec()
    End Sub

    ''' <summary>Izgarada Insert yeni satır açar, F3 stok seçer.</summary>
    Private Sub XGrid1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid1.XGrid_KeyDown
        If Not XGrid1.GridView1.OptionsBehavior.Editable Then Exit Sub
        If e.KeyCode = Keys.Insert Then e.Handled = True : XGrid1.GridView1.AddNewRow()
        If e.KeyCode = Keys.F3 Then e.Handled = True : Stok_Sec()
    End Sub

    Private Sub Stok_Sec()
        If Not XGrid1.GridView1.OptionsBehavior.Editable Then Exit Sub
        Dim F As New STOK_Y
        F.ShowDialog()
        If F.KOD <> "" Then
            ' An empty grid gets a new row first, so the chosen code has a row to go into. Writing
            ' SKOD raises the cell handler below, which fills in the rest of the row.
            If XGrid1.RowCount = 0 Then XGrid1.GridView1.AddNewRow()
            XGrid1.GridView1.SetRowCellValue(XGrid1.X_Secili_Satir, "SKOD", F.KOD)
        End If
        F.Dispose()
    End Sub


    ''' <summary>Stok kodu değişince satırın stoğu, adı ve (boşsa) satış fiyatı karttan doldurulur.</summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        ' Only changes to SKOD are handled. SW skips the changes this handler makes itself while
        ' filling the row.
        If SW OrElse e.Column Is Nothing OrElse e.Column.FieldName <> "SKOD" Then Exit Sub
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_sfiyat, a_sfkurid FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(e.Value & ""))
        SW = True
        XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_stok_id", CLng(NULN(T, 0, "a_id")))
        XGrid1.GridView1.SetRowCellValue(e.RowHandle, "SADI", NULA(T, 0, "a_adi"))
        ' Price and currency are taken from the card only when the row's price is 0, so a typed
        ' price survives a change of stock code.
        If XGrid1.X_NULD(e.RowHandle, "a_fiyat") = 0 Then
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_fiyat", NULD(T, 0, "a_sfiyat"))
            XGrid1.GridView1.SetRowCellValue(e.RowHandle, "a_did", CLng(NULN(T, 0, "a_sfkurid")))
        End If
        SW = False
        ' The not-found warning comes after the writes and after SW is reset.
        If T.Rows.Count = 0 Then MKUTU("Stok bulunamadı.", "T", "Uyarı")
    End Sub

    ''' <summary>Listenin seçili satırlarının, seçili satır yoksa bütün satırlarının etiket satırları (genel.Barkod_Bas).</summary>
    Private Function Etiketler() As genel.Barkod_Bas
        Dim B As New genel.Barkod_Bas
        Dim SEC As New List(Of Integer)(XGrid1.GridView1.GetSelectedRows())
        ' Here a single selected row prints only that row. This differs from SimpleButton2, where
        ' one selected row means all rows.
        If SEC.Count = 0 Then SEC.AddRange(Enumerable.Range(0, XGrid1.RowCount))
        For Each S As Integer In SEC
            ' Rows without a stock are skipped. The list id from L_KKON.Tag and the row's 1-based
            ' position are passed for each label.
            If XGrid1.X_NULN(S, "a_stok_id") <> 0 Then B.Ekle(XGrid1.X_NULN(S, "a_stok_id"), 1, 0, Val(L_KKON.Tag & ""), S + 1, 0)
        Next
        Return B
    End Function

    ''' <summary>Barkod Bas: satırların etiketleri programın etiket raporunda (stok_bar_1.frx).</summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Etiketler().Yazdir()
    End Sub

    ''' <summary>Barkod Bas Grafik: aynı etiketler Button13 ile seçilen etiket tasarımında (TextBox42, rapor klasöründe).</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If Trim(TextBox42.Text) = "" Then MKUTU("Etiket tasarımı seçilmemiş.", "T", "Uyarı") : Button13.Focus() : Exit Sub
        Dim F As New FR_Goster
        F.R_TUR = "DATA1"
        F.R_DOSYA = IO.Path.GetFileName(Trim(TextBox42.Text))
        F.R_VERI = Etiketler().DT
        ' The same label table is given both as R_VERI and as R_VERI1.
        F.R_VERI1 = F.R_VERI
        F.R_SQL = ""
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>Kopyala: the list chosen opens on the card as a new list with its lines; Kaydet writes it under the new code typed.</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ' Tag is cleared before opening. Liste_Ac sets it to the list id only on success, so a Tag
        ' still at 0 afterwards means the copy did not open.
        L_KKON.Tag = "0"
        Liste_Ac(True)
        If Val(L_KKON.Tag & "") = 0 Then Exit Sub
        ' Marking the card as new makes Save insert a new header with a fresh id and write the
        ' copied lines under it. The code is cleared because the uniqueness check would reject the
        ' original code.
        L_KKON.Tag = "0"
        L_KKON.Text = X_YENI_KAYIT
        L_KKON.ForeColor = Color.Green
        TextBox4.Text = ""
    End Sub

    ''' <summary>"+" selects every line of the list and "-" none, for the buttons that work on the selected lines (as FAT_IRS's + and -).</summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        XGrid1.GridView1.SelectAll()
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        XGrid1.GridView1.ClearSelection()
    End Sub

End Class

' The form's handlers do three jobs. One marks a layout in DGV1 as the copy source. Another pastes
' that layout as a new layout under the record type selected in DGV0. The third writes the layout
' under edit to a text file. Copy stores the source key in Label6.Tag and its description in
' Label6.Text, and paste reads them back, so Button2 must succeed before Button3 does anything.
' Paste duplicates the master row and every matching detail row under a fresh key. Export writes
' header values, a BASLIK block and five section blocks, A to E, taken from the TGrid_A to TGrid_E
' grids.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll2
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any failure reading the current row, such as no current cell, or a zero id shows the warning
    ''' and exits without touching Label6, so an earlier copy stays in effect.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim mid As Int64 = 0
        Dim adi As String = ""
        Dim Sablon As String = ""

        Try
            ' Val of the trimmed text turns non-numeric content into 0, which the check below
            ' rejects.
            mid = Val(Trim(DGV1.Item("a_kid", DGV1.CurrentCell.RowIndex).Value))
            adi = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_aciklama")

        Catch ex As Exception
            SORU("Uyarı", "Kopyalanacak Evrak Seçilmemiştir.", "T") : TextBox1.Focus() : Exit Sub
        End Try
        If mid = 0 Then
            SORU("Uyarı", "Kopyalanacak Evrak Seçilmemiştir.", "T") : TextBox1.Focus() : Exit Sub
        End If
        ' Label6 acts as the clipboard: Tag is the source key that Button3_Click reads, and Text
        ' is the name shown in its confirmation prompt.
        Label6.Text = adi
        Label6.Tag = mid

        SORU("Bilgi", adi & Sozlukde_Bul(" Evrağı Kopyalandı", L_LISAN), "T")

        TextBox1.Focus()


    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim Sorgu As String
        Dim DETAY As DataTable
        Dim KayitNo As Int64 = 0
        Dim XkayitNo As Int64 = 0
        Dim nid As Int64 = 0
        Dim MMDT As New DataTable
        Dim MMDT2 As New DataTable
        Dim bid As Int64 = 0
        Dim badi As String = ""
        Dim Sablon As String = ""
        Dim fct As String = ""
        ' Stops unless the copy button has stored a nonzero key.
        If Val(Label6.Tag) = 0 Then SORU("Uyarı", "Kopyalanmış evrak yok", "T") : Exit Sub

        Try
            ' The a_id of the selected DGV0 row becomes a_tur of the new master row and a_id of
            ' every copied detail row.
            nid = NULN(DGV0, DGV0.CurrentCell.RowIndex, "a_id")

        Catch ex As Exception
            SORU("Uyarı", "Yapıştırılacak kayıt türü seçilmemiş", "T") : TextBox1.Focus() : Exit Sub


        End Try
        Sorgu = ""
        ' The new key is the largest existing a_kid plus one; for example, a maximum of 41 gives
        ' 42, and both inserts below use that key.
        Sorgu = "SELECT MAX(a_kid) AS EB"
        Sorgu &= " FROM " & KUL.tfrm & "fisdizmas"
        MMDT = SQL_TABLO(Sorgu, "T", False, False, False)
        XkayitNo = NULN(MMDT, 0, "EB") + 1


        ' The target type's a_adi, not the source description, becomes the new layout's
        ' a_aciklama.
        Sorgu = "SELECT a_id, a_adi, a_sablon"
        Sorgu &= " FROM " & KUL.tper & "maxid"
        Sorgu &= " WHERE(a_id = " & nid & ")"
        MMDT = SQL_TABLO(Sorgu, "T", False, False, False)
        badi = NULA(MMDT, 0, "a_adi")
        Sablon = NULA(MMDT, 0, "a_sablon")
        fct = ""

        ' Answering no cancels before any row is written.
        If SORU("Uyarı", Label6.Text & Sozlukde_Bul(" Evrağını ", L_LISAN) & badi & Sozlukde_Bul(" Evrağı olarak yapıştıralım mı ?", L_LISAN), "HE") = XL_Hayir Then Exit Sub

        Sorgu = ""
        Sorgu = "SELECT a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya"
        Sorgu &= " FROM " & KUL.tfrm & "fisdizmas"
        Sorgu &= " WHERE a_kid = " & Val(Label6.Tag) & ""

        MMDT2 = SQL_TABLO(Sorgu, "T", False, False, False)
        Sorgu = ""
        ' Single quotes in copied text are doubled so values with apostrophes stay inside their
        ' N'...' literals; a_sql, a_ondeger and a_yazdosya come from the source row.
        Sorgu = "INSERT INTO " & KUL.tfrm & "fisdizmas (a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya)"
        Sorgu &= " VALUES "
        Sorgu &= " ( "
        Sorgu &= " " & XkayitNo & ", "
        Sorgu &= " " & nid & ", "

        Sorgu &= " N'" & Replace(NULA(MMDT2, 0, "a_sql"), "'", "''") & "' , "
        Sorgu &= " N'" & Replace(badi, "'", "''") & "' , "
        Sorgu &= " N'" & Replace(NULA(MMDT2, 0, "a_ondeger"), "'", "''") & "', "
        Sorgu &= " N'" & Replace(NULA(MMDT2, 0, "a_yazdosya"), "'", "''") & "' "

        Sorgu &= " ) "

        SQL_KOS(Sorgu, False)

        Sorgu = ""
        ' INSERT ... SELECT copies all detail rows of the source key in one statement, rewriting
        ' only a_kid and a_id and keeping every positional and format column.
        Sorgu = "INSERT INTO " & KUL.tfrm & "fisdizdet "
        Sorgu &= " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
        Sorgu &= " SELECT  " & XkayitNo & " As a_kid, " & nid & " As a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu"

        Sorgu &= " FROM " & KUL.tfrm & "fisdizdet"
        Sorgu &= " WHERE a_kid = " & Val(Label6.Tag) & ""

        SQL_KOS(Sorgu, False)


        BUL()


        TextBox1.Focus()


    End Sub

    ''' <summary>
    ''' The file name is KUL.FIRMA, a hyphen, TextBox6.Text and .FDZ; firm 01 and name FATURA give
    ''' 01-FATURA.FDZ. With no folder, the file lands in the current working directory.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim Sorgu As String
        Dim DETAY As String
        Dim KayitNo As String
        Dim mST As New DataTable

        ' Nothing is exported when FTUR is empty or TextBox6.Tag gives no nonzero value.
        If FTUR.Text = "" Then Exit Sub
        If Val(TextBox6.Tag) = 0 Then SORU("Uyarı", "Dışa Aktarılacak Evrak Seçilmemiştir.", "T") : Exit Sub

        KayitNo = KUL.FIRMA
        Dim pth As String = KayitNo & "-" & TextBox6.Text & ".FDZ"

        ' An existing file is replaced only after the user agrees, because OpenMode.Output
        ' truncates it.
        If VAR_MI(pth) Then
            If SORU("Uyarı", pth & vbCrLf & Sozlukde_Bul("Dosya zaten mevcut. Üzerine yazılsın mı ?", L_LISAN), "HE") = XL_Hayir Then
                DGV0.Focus() : Exit Sub
            End If
        End If

        TextBox1.Focus()


        ' The order of lines is the file format: eight header lines, then BASLIK, then blocks A to
        ' E, each closed by its end tag.
        FileOpen(1, pth, OpenMode.Output)
        PrintLine(1, FTUR.Tag)
        PrintLine(1, FTUR.Text)
        PrintLine(1, TextBox1.Text)
        PrintLine(1, TextBox2.Text)

        PrintLine(1, TextBox3.Text)
        PrintLine(1, TextBox5.Text)
        PrintLine(1, Tsayi1.TextBox1.Text)
        PrintLine(1, Trim(ComboBox10.SelectedIndex.ToString))

        ' TextBox7 is passed through String2HEX and written as one line inside BASLIK.
        Dim hh As String = String2HEX(TextBox7.Text)


        PrintLine(1, "<BASLIK>")
        PrintLine(1, TextBox6.Text)
        PrintLine(1, TextBox6.Tag)
        PrintLine(1, ComboBox17.Text)
        PrintLine(1, TextBox8.Text)
        PrintLine(1, hh)
        PrintLine(1, "</BASLIK>")

        PrintLine(1, "<A>")
        Dim i As Int64
        ' Each row becomes one line: satir, sutun, uzunluk, yasla and tip are passed to Yasla with
        ' widths 5, 5, 5, 5 and 10, and a_alan is appended unpadded, so it takes the rest of the
        ' line.
        For i = 0 To TGrid_A.DGV.Rows.Count - 1

            ' A row that throws while being read is skipped silently, so a block can hold fewer
            ' lines than its grid has rows.
            Try
                DETAY = ""
                DETAY &= Yasla(NULA(TGrid_A.DGV, i, "a_satir"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_A.DGV, i, "a_sutun"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_A.DGV, i, "a_uzunluk"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_A.DGV, i, "a_yasla"), 5, "SOL")
                DETAY &= Yasla(NULA(TGrid_A.DGV, i, "a_tip"), 10, "SOL")
                DETAY &= NULA(TGrid_A.DGV, i, "a_alan")

                PrintLine(1, DETAY)


            Catch ex As Exception

            End Try


        Next

        PrintLine(1, "</A>")

        PrintLine(1, "<B>")

        ' Section B uses the same line layout as A.
        For i = 0 To TGrid_B.DGV.Rows.Count - 1

            Try
                DETAY = ""
                DETAY &= Yasla(NULA(TGrid_B.DGV, i, "a_satir"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_B.DGV, i, "a_sutun"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_B.DGV, i, "a_uzunluk"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_B.DGV, i, "a_yasla"), 5, "SOL")
                DETAY &= Yasla(NULA(TGrid_B.DGV, i, "a_tip"), 10, "SOL")
                DETAY &= NULA(TGrid_B.DGV, i, "a_alan")

                PrintLine(1, DETAY)


            Catch ex As Exception

            End Try


        Next

        PrintLine(1, "</B>")
        PrintLine(1, "<C>")
        ' Section C uses the same line layout as A.
        For i = 0 To TGrid_C.DGV.Rows.Count - 1

            Try
                DETAY = ""
                DETAY &= Yasla(NULA(TGrid_C.DGV, i, "a_satir"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_C.DGV, i, "a_sutun"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_C.DGV, i, "a_uzunluk"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_C.DGV, i, "a_yasla"), 5, "SOL")
                DETAY &= Yasla(NULA(TGrid_C.DGV, i, "a_tip"), 10, "SOL")
                DETAY &= NULA(TGrid_C.DGV, i, "a_alan")

                PrintLine(1, DETAY)


            Catch ex As Exception

            End Try


        Next

        PrintLine(1, "</C>")
        PrintLine(1, "<D>")
        ' Section D uses the same line layout as A.
        For i = 0 To TGrid_D.DGV.Rows.Count - 1

            Try
                DETAY = ""
                DETAY &= Yasla(NULA(TGrid_D.DGV, i, "a_satir"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_D.DGV, i, "a_sutun"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_D.DGV, i, "a_uzunluk"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_D.DGV, i, "a_yasla"), 5, "SOL")
                DETAY &= Yasla(NULA(TGrid_D.DGV, i, "a_tip"), 10, "SOL")
                DETAY &= NULA(TGrid_D.DGV, i, "a_alan")

                PrintLine(1, DETAY)


            Catch ex As Exception

            End Try


        Next

        PrintLine(1, "</D>")
        PrintLine(1, "<E>")
        ' Section E uses the same line layout as A.
        For i = 0 To TGrid_E.DGV.Rows.Count - 1

            Try
                DETAY = ""
                DETAY &= Yasla(NULA(TGrid_E.DGV, i, "a_satir"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_E.DGV, i, "a_sutun"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_E.DGV, i, "a_uzunluk"), 5, "SAG")
                DETAY &= Yasla(NULA(TGrid_E.DGV, i, "a_yasla"), 5, "SOL")
                DETAY &= Yasla(NULA(TGrid_E.DGV, i, "a_tip"), 10, "SOL")
                DETAY &= NULA(TGrid_E.DGV, i, "a_alan")

                PrintLine(1, DETAY)


            Catch ex As Exception

            End Try


        Next

        PrintLine(1, "</E>")


        ' Closing file number 1 flushes the output before the confirmation reports the save.
        FileClose(1)

        SORU("Bilgi", pth & vbCrLf & Sozlukde_Bul("Dosyasına tasarım kaydedildi.", L_LISAN), "T")
        DGV1.Focus()

    End Sub

End Class

' Manages a list of attribute names and their links to one stock item, whose id is read from
' L_STOK.Tag. Yukle fills DGV1 with all attributes, and Yukle2 fills DGV2 with the attributes
' linked to that stock id. Load sets up the grid columns and then calls both loaders. Adding or
' deleting an attribute reloads DGV1, while linking or unlinking reloads DGV2. Every table name is
' prefixed with KUL.tfrm.
Imports eyaz.eyazdll4

Public Class STOK_Oznitelik
    Public KAYNAK As String = ""
    Private Sub STOK_Oznitelik_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    ''' <summary>
    ''' Lists every attribute sorted by name. DGV1's columns from Load bind to a_id and a_adi.
    ''' </summary>
    Sub Yukle()
        Dim SORGU As String = ""
        Dim Tablo As New DataTable

        SORGU = ""
        SORGU = "Select a_id, a_adi"
        SORGU += " From " & KUL.tfrm & "stok_oznitelik"
        SORGU += " Order By a_adi"
        Tablo = SQL_TABLO(SORGU, "T", , , )
        DGV1.DataSource = Tablo
    End Sub
    ''' <summary>
    ''' Joins link rows to attribute names for the current stock id. Val turns the tag into a
    ''' number, so a non-numeric tag filters on 0.
    ''' </summary>
    Sub Yukle2()
        Dim SORGU As String = ""
        Dim Tablo As New DataTable

        SORGU = ""
        SORGU = "SELECT v.a_stok_id, v.a_nit_id, n.a_adi"
        SORGU += " FROM "
        SORGU += " " & KUL.tfrm & "stok_oznitelikveri AS v INNER JOIN"
        SORGU += " " & KUL.tfrm & "stok_oznitelik AS n ON v.a_nit_id = n.a_id"
        SORGU += " WHERE (v.a_stok_id = " & Val(L_STOK.Tag) & ") "
        SORGU += " Order By n.a_adi"
        Tablo = SQL_TABLO(SORGU, "T", , , )
        DGV2.DataSource = Tablo
    End Sub

    ''' <summary>
    ''' Columns are defined and the grid design is loaded before either loader binds data to the
    ''' grids.
    ''' </summary>
    Private Sub STOK_Oznitelik_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim FF As New Font("Arial", 10, FontStyle.Bold)
        DGV1.X_Kolon_Ekle("T", 0, "ID", "a_id", 20, 20, "", "", , True, False, Color.WhiteSmoke, Color.DimGray, , FF)
        DGV1.X_Kolon_Ekle("T", 1, "Adı", "a_adi", 150, 200, "", "", , True, True, Color.WhiteSmoke, Color.DimGray, , FF)
        DGV1.X_Tasarim_Yukle()

        DGV2.X_Kolon_Ekle("T", 0, "SID", "a_stok_id", 20, 20, "", "", , True, False, Color.WhiteSmoke, Color.DimGray, , FF)
        DGV2.X_Kolon_Ekle("T", 1, "ID", "a_nit_id", 20, 20, "", "", , True, False, Color.WhiteSmoke, Color.DimGray, , FF)
        DGV2.X_Kolon_Ekle("T", 2, "Adı", "a_adi", 150, 200, "", "", , True, True, Color.WhiteSmoke, Color.DimGray, , FF)
        DGV2.X_Tasarim_Yukle()

        Yukle()
        Yukle2()


        Lisan_Yukle("T-SET", Me)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Names that are blank or only whitespace are ignored.
        If Trim(TextBox1.Text) = "" Then Exit Sub

        Dim LID As String = ""
        ' The lookup is by name, and the insert runs only when it returns an empty string, so an
        ' existing name adds nothing.
        LID = VT_BILGI(KUL.tfrm & "stok_oznitelik", "a_adi", "a_adi", TextBox1.Text)
        If LID = "" Then
            Dim KOMUT As String = ""
            KOMUT = "INSERT INTO " & KUL.tfrm & "stok_oznitelik (a_adi)"
            ' Doubling single quotes keeps a name like O'Neil inside the N'...' literal, and the N
            ' prefix keeps Unicode characters.
            KOMUT += " VALUES (N'" & Replace(TextBox1.Text, "'", "''") & "')"
            SQL_KOS(KOMUT)
            Yukle()
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Tablo As New DataTable
        Dim sayi As Integer = 0

        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        ' The attribute to delete is whichever row is selected in DGV1.
        Dim ADI As String = DGV1.X_NULA(DGV1.Sec_Sat, "a_adi")
        Dim ID As String = DGV1.X_NULN(DGV1.Sec_Sat, "a_id")

        ' Counts stock rows linked to this attribute. Any nonzero count stops the delete with a
        ' message.
        Dim SORGU = "SELECT COUNT(1) AS ADET"
        SORGU += " FROM " & KUL.tfrm & "stok"
        SORGU += " WHERE   (a_id IN "
        SORGU += " (SELECT  a_stok_id"
        SORGU += "  FROM    " & KUL.tfrm & "stok_oznitelikveri"
        SORGU += "  WHERE   (a_nit_id = " & ID & ")))"
        Tablo = SQL_TABLO_2005(B_SQL, SORGU, "T", , , , )
        If NULN(Tablo, 0, "ADET") <> 0 Then
            MKUTU("Kullanılan Bir Öznitelik Silinemez. ", "T", "Bilgi")
            Exit Sub
        End If


        If MKUTU("Seçtiğiniz Kaydın Silinmesini İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If
        'DGV2 
        SORGU = ""
        ' Link rows are removed before the attribute row itself, so no link is left pointing at a
        ' removed id.
        SORGU = "Delete From " & KUL.tfrm & "stok_oznitelikveri "
        SORGU += " Where  a_nit_id = " & ID & ""
        SQL_KOS(SORGU)
        'DGV1 
        SORGU = ""
        SORGU = "Delete From " & KUL.tfrm & "stok_oznitelik "
        ' The attribute row is matched by its name, using the same quote doubling as on insert.
        SORGU += " Where  a_adi = N'" & Replace(ADI, "'", "''") & "'"
        SQL_KOS(SORGU)

        ' Only DGV1 is reloaded here.
        Yukle()

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The Tag marks that the form was left through this button. The form is hidden rather than
        ' closed, so its state stays in memory.
        Button3.Tag = "1"
        Me.Visible = False

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        YARDIM_CAGIR("Stok_Oznitelik.html")
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the add button, and Handled stops the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Button1.PerformClick()
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Dim i As Integer = 0
        Dim Tablo As New DataTable

        If Kayit_Silebilirmi(Me) = False Then
            TextBox1.Focus()
            Exit Sub
        End If

        If MKUTU("Seçtiğiniz Kayıtların Silinmesini İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If

        ' Each selected DGV2 row is deleted on its own by its stock and attribute id pair. DGV2 is
        ' reloaded once after the loop.
        For i = 0 To DGV2.RowCount - 1
            If DGV2.Rows(i).Selected = True Then
                Dim ID1 As String = DGV2.X_NULN(i, "a_stok_id")
                Dim ID2 As String = DGV2.X_NULN(i, "a_nit_id")
                Dim SORGU = ""
                SORGU = "Delete From " & KUL.tfrm & "stok_oznitelikveri "
                SORGU += " Where  a_stok_id = " & ID1 & " and a_nit_id = " & ID2 & ""
                SQL_KOS(SORGU)
            End If
        Next
        Yukle2()
    End Sub
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim i As Integer = 0
        Dim SID As String = Val(L_STOK.Tag)


        If MKUTU("Seçtiğiniz Kayıtların Eklenmesini İstiyor musunuz", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If

        ' Every selected attribute not yet linked becomes a link to the stock id in L_STOK.Tag.
        For i = 0 To DGV1.RowCount - 1
            If DGV1.Rows(i).Selected = True Then
                Dim ID1 As String = DGV1.X_NULN(i, "a_id")
                ' SID is read again from the same tag for each row, so every insert uses the
                ' current stock id.
                SID = Val(L_STOK.Tag)
                Dim SORGU = ""
                SORGU = "INSERT INTO " & KUL.tfrm & "stok_oznitelikveri (a_stok_id, a_nit_id)"
                ' INSERT ... SELECT with WHERE NOT EXISTS adds the pair only if it is absent. For
                ' example, linking attribute 3 to stock 5 twice leaves a single row.
                SORGU += " SELECT "
                SORGU += " " & SID & " "
                SORGU += " ," & ID1 & " "
                SORGU += " WHERE NOT EXISTS (SELECT 1 FROM " & KUL.tfrm & "stok_oznitelikveri"
                SORGU += " WHERE a_stok_id = " & SID & " AND a_nit_id = " & ID1 & ") "

                SQL_KOS(SORGU)
            End If
        Next
        ' Only DGV2 is reloaded, since the attribute list itself is unchanged.
        Yukle2()
    End Sub

End Class

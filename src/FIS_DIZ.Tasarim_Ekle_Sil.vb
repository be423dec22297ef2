' Converts and maintains print layout designs for the FIS_DIZ form, working across three tables:
' fisdiz as the source of layout rows, fisdizmas for one master row per design keyed by a_kid, and
' fisdizdet for that design's detail rows. A bulk transfer copies every document type in fisdiz
' into a new master and detail set, while add and delete buttons create a bare master for the type
' picked in DGV0 or remove the master picked in DGV1 together with its details. After each change
' BUL is called to refresh the lists, and a name filter fills DGV0 from maxid. Five layout grids,
' TGrid_A to TGrid_E, each float their own combo box over an a_alan cell while it is being edited,
' and hide it when the grid is scrolled or its columns are resized or reordered.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports System.IO
Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bulk transfer: for each distinct a_id found in fisdiz, one master row is created and all of
    ''' that type's fisdiz rows are copied under it as fisdizdet rows.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim SQL_EE As String = ""
        Dim DT0 As New DataTable
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable

        Dim T_N, T_N1 As Integer
        Dim N_KID As Long = 0
        Dim A_ADI As String = ""
        Dim A_SABLON As String = ""
        Dim Satir As String = ""

        SQL_EE = ""

        SQL_EE = "Select a_id"
        SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdiz"
        SQL_EE = SQL_EE + " GROUP BY a_id"
        ' A document type that already has a master row in fisdizmas is skipped, so a second run
        ' adds no new master or detail set.
        DT0 = SQL_TABLO(SQL_EE, "T", False, False, False)
        ' Inside each pass the steps run in a fixed order: allocate the key, read the type's name
        ' and template from maxid, load the template file, insert the master, then copy the
        ' details.
        For T_N = 0 To DT0.Rows.Count - 1
            DT2 = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kid FROM " + KUL.tfrm + "fisdizmas WHERE a_tur = @TUR", "@TUR", CLng(NULN(DT0, T_N, "a_id")))
            If DT2.Rows.Count > 0 Then Continue For
            SQL_EE = ""

            ' The new key is one above the current maximum a_kid in fisdizmas, so a maximum of 41
            ' gives 42; it is read again on every pass because the previous pass inserted a
            ' master.
            SQL_EE = "SELECT MAX(a_kid) AS EB"
            SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdizmas"
            DT2 = SQL_TABLO(SQL_EE, "T", False, False, False)
            N_KID = NULN(DT2, 0, "EB") + 1

            SQL_EE = "SELECT a_id, a_adi, a_sablon"
            SQL_EE = SQL_EE + " FROM " + KUL.tper + "maxid"
            SQL_EE = SQL_EE + " WHERE(a_id = " + CStr(NULN(DT0, T_N, "a_id")) + ")"
            DT2 = SQL_TABLO(SQL_EE, "T", False, False, False)

            ' Row 0 is read without checking its count, so the result depends on what NULA returns
            ' when maxid has no row for this a_id.
            A_ADI = NULA(DT2, 0, "a_adi")
            A_SABLON = NULA(DT2, 0, "a_sablon")

            Satir = ""
            ' If VAR_MI returns True for the name with "B" in front, that name is opened instead
            ' of the plain template name.
            If VAR_MI("B" + A_SABLON) = True Then A_SABLON = "B" + A_SABLON

            ' Every line gets a leading space and a CRLF, so lines "SELECT" and "FROM x" give "
            ' SELECT" CRLF " FROM x" CRLF; if the open or a read fails, the catch closes file
            ' number 1 and whatever text was collected so far is stored.
            Try
                FileOpen(1, A_SABLON, OpenMode.Input)
                Do While Not EOF(1)
                    Satir = Satir + " " + LineInput(1) + Chr(13) + Chr(10)
                Loop
                FileClose(1)
            Catch ex As Exception
                FileClose(1)
            End Try

            SQL_EE = ""
            SQL_EE = "INSERT INTO " + KUL.tfrm + "fisdizmas (a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya)"
            SQL_EE = SQL_EE + " VALUES "
            SQL_EE = SQL_EE + " ( "
            SQL_EE = SQL_EE + " " + CStr(N_KID) + ", "
            SQL_EE = SQL_EE + " " + CStr(NULN(DT0, T_N, "a_id")) + ", "
            ' Only the template text goes through String2HEX; the name is stored after doubling
            ' its single quotes.
            SQL_EE = SQL_EE + " N'" + String2HEX(Satir) + "' , "
            SQL_EE = SQL_EE + " N'" + Replace(A_ADI, "'", "''") + "' , "
            SQL_EE = SQL_EE + " 'H', "
            SQL_EE = SQL_EE + " 'C:\T-SET\BIN\YAZDIR.BAT' "
            SQL_EE = SQL_EE + " ) "
            SQL_KOS(SQL_EE, False)


            SQL_EE = ""
            ' The ORDER BY makes the details get inserted section by section, ordered by a_sira,
            ' then row, then column, then length.
            SQL_EE = "SELECT a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu"
            SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdiz"
            SQL_EE = SQL_EE + " WHERE(a_id = " + CStr(NULN(DT0, T_N, "a_id")) + ")"
            SQL_EE = SQL_EE + " ORDER BY a_bolum, a_sira, a_satir, a_sutun, a_uzunluk"
            DT1 = SQL_TABLO(SQL_EE, "T", False, False, False)
            For T_N1 = 0 To DT1.Rows.Count - 1


                SQL_EE = ""
                SQL_EE = "INSERT INTO " + KUL.tfrm + "fisdizdet (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL_EE = SQL_EE + " VALUES "
                SQL_EE = SQL_EE + " ( "
                ' Each detail row carries the new master key plus the original a_id, so it can be
                ' found either way; every other column is copied unchanged, with text values
                ' quote-doubled.
                SQL_EE = SQL_EE + " " + CStr(N_KID) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT0, T_N, "a_id")) + ", "
                SQL_EE = SQL_EE + " N'" + Replace(NULA(DT1, T_N1, "a_bolum"), "'", "''") + "', "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_sira")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_satir")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_sutun")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_uzunluk")) + ", "
                SQL_EE = SQL_EE + " N'" + Replace(NULA(DT1, T_N1, "a_yasla"), "'", "''") + "', "
                SQL_EE = SQL_EE + " N'" + Replace(NULA(DT1, T_N1, "a_tip"), "'", "''") + "', "
                SQL_EE = SQL_EE + " N'" + Replace(NULA(DT1, T_N1, "a_alan"), "'", "''") + "', "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_eboy")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_egen")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_efont")) + ", "
                SQL_EE = SQL_EE + " N'" + Replace(NULA(DT1, T_N1, "a_sifir"), "'", "''") + "', "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_kurus")) + ", "
                SQL_EE = SQL_EE + " " + CStr(NULN(DT1, T_N1, "a_ssonu")) + " "
                SQL_EE = SQL_EE + " ) "
                SQL_KOS(SQL_EE, False)
            Next
        Next

        MKUTU("Bütün Tasarımlar Yeni Sisteme Aktarıldı.", "T", "Bilgi")
    End Sub

    ''' <summary>
    ''' Deletes the design selected in DGV1: the master row first, then every fisdizdet row with the
    ''' same a_kid, and then BUL reloads the lists.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim ANA_ID As Long = 0
        Dim AD As String = ""
        Dim SQL_EE As String = ""
        Try
            ' With no current cell, DGV1.CurrentCell is Nothing and the exception lands in the
            ' catch below; a blank or non-numeric a_kid gives 0 through Val and is stopped by the
            ' check that follows.
            ANA_ID = CLng(Val(Trim(CStr(DGV1("a_kid", DGV1.CurrentCell.RowIndex).Value))))
            AD = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_aciklama")
        Catch ex As Exception
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try
        If ANA_ID = 0 Then
            SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End If

        ' Nothing is deleted unless the user confirms; the prompt shows the design's a_aciklama in
        ' front of the looked-up question text.
        If MKUTU(AD + Sozlukde_Bul(" İsimli kayıt silinsin mi?", L_LISAN), "HE", "Uyarı") = XL_Hayir Then Exit Sub



        ' The master and detail deletes are two separate statements, so if the second one fails
        ' the details stay behind with no master.
        SQL_EE = "DELETE "
        SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdizmas"
        SQL_EE = SQL_EE + " WHERE a_kid = " + CStr(ANA_ID) + ""
        SQL_KOS(SQL_EE, False)

        SQL_EE = "DELETE "
        SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdizdet"
        SQL_EE = SQL_EE + " WHERE a_kid = " + CStr(ANA_ID) + ""
        SQL_KOS(SQL_EE, False)

        BUL()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Adds one empty master row for the document type selected in DGV0, with a fresh a_kid and no
    ''' detail rows. Unlike the bulk transfer, it does not check for an existing master, so each
    ''' click adds another design for the same type.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim ANA_ID As Long = 0
        Dim ANA_KID As Long = 0
        Dim TBS As Long = 0
        Dim DTX As New DataTable
        Dim NNID As Long = 0
        Dim A_ADI As String = "[RAPOR ADI GİRINİZ]"
        Dim A_SABLON As String = ""
        Dim Satir As String = ""
        Dim MATBU As String = String.Empty
        Dim ORGAN As String = String.Empty
        Dim SQL_EE As String = ""

        Try
            ' TBS is the maxid a_id of the selected row; it is stored as the new master's a_tur.
            TBS = NULN(DGV0, DGV0.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Eklemek istenilen kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try

        SQL_EE = ""
        SQL_EE = "SELECT MAX(a_kid) AS EB"
        SQL_EE = SQL_EE + " FROM " + KUL.tfrm + "fisdizmas"
        DTX = SQL_TABLO(SQL_EE, "T", False, False, False)
        ' Key allocation is the same max-plus-one rule as the bulk transfer.
        ANA_KID = NULN(DTX, 0, "EB") + 1


        SQL_EE = "SELECT a_id, a_adi, a_sablon"
        SQL_EE = SQL_EE + " FROM " + KUL.tper + "maxid"
        SQL_EE = SQL_EE + " WHERE(a_id = " + CStr(TBS) + ")"
        DTX = SQL_TABLO(SQL_EE, "T", False, False, False)
        A_ADI = NULA(DTX, 0, "a_adi")
        A_SABLON = NULA(DTX, 0, "a_sablon")

        Satir = ""
        ' The template is always fis.SQL, or its B-prefixed name when VAR_MI returns True for it,
        ' whatever a_sablon said.
        A_SABLON = "fis.SQL"
        If VAR_MI("B" + A_SABLON) = True Then A_SABLON = "B" + A_SABLON
        ' Both files are read whole with no per-line changes; a missing file is skipped and an
        ' IOException is swallowed, and either way that text stays empty.
        Try
            If File.Exists(A_SABLON) Then
                Dim FileReader As New StreamReader(A_SABLON)
                MATBU = FileReader.ReadToEnd()
                FileReader.Close()
            End If
            If File.Exists("MatbuOzel.SQL") Then
                Dim FileReaderO As New StreamReader("MatbuOzel.SQL")
                ORGAN = FileReaderO.ReadToEnd()
                FileReaderO.Close()
            End If
        Catch ex As IOException
        End Try

        ' A blank a_adi, as happens when maxid has no name for this type, switches to a fixed
        ' caption and the MatbuOzel.SQL text; otherwise the fis.SQL text is used.
        If String.IsNullOrWhiteSpace(A_ADI) Then
            A_ADI = "Özel Tanımlı Rapor"
            Satir = ORGAN
        Else
            Satir = MATBU
        End If

        SQL_EE = ""
        SQL_EE = "INSERT INTO " + KUL.tfrm + "fisdizmas (a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya)"
        SQL_EE = SQL_EE + " VALUES "
        SQL_EE = SQL_EE + " ( "
        SQL_EE = SQL_EE + " " + CStr(ANA_KID) + ", "
        SQL_EE = SQL_EE + " " + CStr(TBS) + ", "
        SQL_EE = SQL_EE + " N'" + String2HEX(Satir) + "' , "
        SQL_EE = SQL_EE + " N'" + Replace(A_ADI, "'", "''") + "' , "
        SQL_EE = SQL_EE + " 'H', "
        SQL_EE = SQL_EE + " 'C:\T-SET\BIN\YAZDIR.BAT' "
        SQL_EE = SQL_EE + " ) "
        SQL_KOS(SQL_EE, False)
        BUL()
        SORU("Bilgi", "Kayıt Eklendi", "T")
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' BUL runs on cell click, content click and any current-cell change, so moving with the
    ''' keyboard also refreshes; one mouse click can raise more than one of these events, and BUL
    ''' then runs more than once.
    ''' </summary>
    Private Sub DGV0_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV0.CellClick
        BUL()
    End Sub

    Private Sub DGV0_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV0.CellContentClick
        BUL()
    End Sub

    Private Sub DGV0_CurrentCellChanged(sender As Object, e As EventArgs) Handles DGV0.CurrentCellChanged
        BUL()
    End Sub

    ''' <summary>
    ''' Lists maxid types in DGV0, filtered by a substring of a_adi when TextBox9 has text, sorted
    ''' by name.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim N_DT As New DataTable
        Dim SQL_EE As String = ""
        Dim T_N As Integer = 0

        SQL_EE = "Select a_id, a_adi"
        SQL_EE = SQL_EE + " From " + KUL.tper + "maxid"
        ' Single quotes are doubled before the text is placed inside the LIKE pattern; the % signs
        ' on both sides make it a contains match.
        If TextBox9.Text <> "" Then SQL_EE = SQL_EE + " Where a_adi Like N'%" + Replace(TextBox9.Text, "'", "''") + "%'"
        SQL_EE = SQL_EE + " Order By a_adi"
        N_DT = SQL_TABLO(SQL_EE, "T", True, True, True)


        ' The trimmed names are written back into the DataTable before it is bound, so the grid
        ' shows and returns values without padding.
        For T_N = 0 To N_DT.Rows.Count - 1
            N_DT.Rows(T_N)("a_adi") = Trim(NULA(N_DT, T_N, "a_adi"))
        Next

        DGV0.DataSource = N_DT
    End Sub

    ''' <summary>
    ''' The search runs again on every keystroke through the button's click handler.
    ''' </summary>
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        Button9.PerformClick()
    End Sub

    ''' <summary>
    ''' TextBox7 can be edited only while CheckBox1 is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        TextBox7.ReadOnly = Not CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' The floating combo is placed by cell coordinates, so any change to column widths, order or
    ''' scroll position hides it instead of leaving it over the wrong cell.
    ''' </summary>
    Private Sub TGrid_A_xEYAZ_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_A.xEYAZ_ColumnWidthChanged
        ComboBox3.Visible = False
    End Sub

    Private Sub TGrid_A_xEYAZ_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_A.xEYAZ_ColumnDisplayIndexChanged
        ComboBox3.Visible = False
    End Sub

    Private Sub TGrid_A_xEYAZ_Scroll(sender As Object, e As ScrollEventArgs) Handles TGrid_A.xEYAZ_Scroll
        ComboBox3.Visible = False
    End Sub

    ''' <summary>
    ''' On entering a cell, the combo is hidden, the cell is kept in H_Hucre and put into edit mode
    ''' with its text selected; if this throws, for example when there is no current cell, the
    ''' handler stops there.
    ''' </summary>
    Private Sub TGrid_A_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid_A.xEYAZ_Aktif_Hucre_Degisti
        ComboBox3.Visible = False
        Try
            H_Hucre = TGrid_A.DGV.CurrentCell
            TGrid_A.DGV.CurrentCell = H_Hucre
            TGrid_A.DGV.BeginEdit(True)
        Catch ex As Exception
            Exit Sub
        End Try


        ' Only cells in the column named a_alan get the combo; other columns are edited in place.
        If TGrid_A.DGV.Columns(TGrid_A.DGV.CurrentCell.ColumnIndex).Name = "a_alan" Then

            Dim dwM_Location As New Point()
            Dim dwM_Size As New Size()

            Dim H_Metin_Cell = ""
            Dim H_Metin_Cell_ALAN = ""


            ' GetCellDisplayRectangle gives coordinates relative to the DataGridView; only the
            ' grid control's Y offset is added before the combo is placed, so a cell at Y 40 in a
            ' grid at Y 120 puts the combo at Y 160, and X is used as returned.
            dwM_Location = TGrid_A.DGV.GetCellDisplayRectangle(TGrid_A.DGV.CurrentCell.ColumnIndex, TGrid_A.DGV.CurrentCell.RowIndex, False).Location
            dwM_Size = TGrid_A.DGV.GetCellDisplayRectangle(TGrid_A.DGV.CurrentCell.ColumnIndex, TGrid_A.DGV.CurrentCell.RowIndex, False).Size

            H_Metin_Cell = CStr(TGrid_A.DGV.CurrentCell.Value)
            H_Metin_Cell_ALAN = NULA(TGrid_A.DGV, TGrid_A.DGV.CurrentCell.RowIndex, "a_alan")
            dwM_Location.Y = dwM_Location.Y + TGrid_A.Location.Y

            ComboBox3.Visible = True
            ComboBox3.Location = dwM_Location
            ComboBox3.Size = dwM_Size
            ' The combo starts with the cell's current value; CStr of Nothing gives an empty
            ' string.
            ComboBox3.Text = H_Metin_Cell


            ' BringToFront keeps the combo above the grid, and focus moves to it so typing goes
            ' into the combo and not the cell.
            ComboBox3.BringToFront()
            ComboBox3.Focus()

        End If

    End Sub

    ''' <summary>
    ''' TGrid_B works like TGrid_A, with ComboBox6 as its floating editor.
    ''' </summary>
    Private Sub TGrid_B_xEYAZ_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_B.xEYAZ_ColumnWidthChanged
        ComboBox6.Visible = False
    End Sub

    Private Sub TGrid_B_xEYAZ_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_B.xEYAZ_ColumnDisplayIndexChanged
        ComboBox6.Visible = False
    End Sub

    Private Sub TGrid_B_xEYAZ_Scroll(sender As Object, e As ScrollEventArgs) Handles TGrid_B.xEYAZ_Scroll
        ComboBox6.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as TGrid_A's handler: hide, enter edit mode, and show ComboBox6 only over an
    ''' a_alan cell.
    ''' </summary>
    Private Sub TGrid_B_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid_B.xEYAZ_Aktif_Hucre_Degisti
        ComboBox6.Visible = False
        Try
            H_Hucre = TGrid_B.DGV.CurrentCell
            TGrid_B.DGV.CurrentCell = H_Hucre
            TGrid_B.DGV.BeginEdit(True)
        Catch ex As Exception
            Exit Sub
        End Try


        If TGrid_B.DGV.Columns(TGrid_B.DGV.CurrentCell.ColumnIndex).Name = "a_alan" Then

            Dim dwM_Location As New Point()
            Dim dwM_Size As New Size()

            Dim H_Metin_Cell = ""
            Dim H_Metin_Cell_ALAN = ""


            dwM_Location = TGrid_B.DGV.GetCellDisplayRectangle(TGrid_B.DGV.CurrentCell.ColumnIndex, TGrid_B.DGV.CurrentCell.RowIndex, False).Location
            dwM_Size = TGrid_B.DGV.GetCellDisplayRectangle(TGrid_B.DGV.CurrentCell.ColumnIndex, TGrid_B.DGV.CurrentCell.RowIndex, False).Size

            H_Metin_Cell = CStr(TGrid_B.DGV.CurrentCell.Value)
            H_Metin_Cell_ALAN = NULA(TGrid_B.DGV, TGrid_B.DGV.CurrentCell.RowIndex, "a_alan")
            ' TGrid_B's own Location.Y is added, so the combo lines up with this grid's position
            ' on the form.
            dwM_Location.Y = dwM_Location.Y + TGrid_B.Location.Y

            ComboBox6.Visible = True
            ComboBox6.Location = dwM_Location
            ComboBox6.Size = dwM_Size
            ComboBox6.Text = H_Metin_Cell


            ComboBox6.BringToFront()
            ComboBox6.Focus()

        End If

    End Sub

    ''' <summary>
    ''' TGrid_C works like TGrid_A, with ComboBox9 as its floating editor.
    ''' </summary>
    Private Sub TGrid_C_xEYAZ_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_C.xEYAZ_ColumnWidthChanged
        ComboBox9.Visible = False
    End Sub

    Private Sub TGrid_C_xEYAZ_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_C.xEYAZ_ColumnDisplayIndexChanged
        ComboBox9.Visible = False
    End Sub

    Private Sub TGrid_C_xEYAZ_Scroll(sender As Object, e As ScrollEventArgs) Handles TGrid_C.xEYAZ_Scroll
        ComboBox9.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as TGrid_A's handler, using ComboBox9.
    ''' </summary>
    Private Sub TGrid_C_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid_C.xEYAZ_Aktif_Hucre_Degisti
        ComboBox9.Visible = False
        Try
            H_Hucre = TGrid_C.DGV.CurrentCell
            TGrid_C.DGV.CurrentCell = H_Hucre
            TGrid_C.DGV.BeginEdit(True)
        Catch ex As Exception
            Exit Sub
        End Try


        If TGrid_C.DGV.Columns(TGrid_C.DGV.CurrentCell.ColumnIndex).Name = "a_alan" Then

            Dim dwM_Location As New Point()
            Dim dwM_Size As New Size()

            Dim H_Metin_Cell = ""
            Dim H_Metin_Cell_ALAN = ""


            dwM_Location = TGrid_C.DGV.GetCellDisplayRectangle(TGrid_C.DGV.CurrentCell.ColumnIndex, TGrid_C.DGV.CurrentCell.RowIndex, False).Location
            dwM_Size = TGrid_C.DGV.GetCellDisplayRectangle(TGrid_C.DGV.CurrentCell.ColumnIndex, TGrid_C.DGV.CurrentCell.RowIndex, False).Size

            H_Metin_Cell = CStr(TGrid_C.DGV.CurrentCell.Value)
            H_Metin_Cell_ALAN = NULA(TGrid_C.DGV, TGrid_C.DGV.CurrentCell.RowIndex, "a_alan")
            ' The vertical offset comes from TGrid_C's own position.
            dwM_Location.Y = dwM_Location.Y + TGrid_C.Location.Y

            ComboBox9.Visible = True
            ComboBox9.Location = dwM_Location
            ComboBox9.Size = dwM_Size
            ComboBox9.Text = H_Metin_Cell


            ComboBox9.BringToFront()
            ComboBox9.Focus()

        End If

    End Sub

    ''' <summary>
    ''' TGrid_D works like TGrid_A, with ComboBox13 as its floating editor.
    ''' </summary>
    Private Sub TGrid_D_xEYAZ_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_D.xEYAZ_ColumnWidthChanged
        ComboBox13.Visible = False
    End Sub

    Private Sub TGrid_D_xEYAZ_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_D.xEYAZ_ColumnDisplayIndexChanged
        ComboBox13.Visible = False
    End Sub

    Private Sub TGrid_D_xEYAZ_Scroll(sender As Object, e As ScrollEventArgs) Handles TGrid_D.xEYAZ_Scroll
        ComboBox13.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as TGrid_A's handler, using ComboBox13.
    ''' </summary>
    Private Sub TGrid_D_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid_D.xEYAZ_Aktif_Hucre_Degisti
        ComboBox13.Visible = False
        Try
            H_Hucre = TGrid_D.DGV.CurrentCell
            TGrid_D.DGV.CurrentCell = H_Hucre
            TGrid_D.DGV.BeginEdit(True)
        Catch ex As Exception
            Exit Sub
        End Try


        If TGrid_D.DGV.Columns(TGrid_D.DGV.CurrentCell.ColumnIndex).Name = "a_alan" Then

            Dim dwM_Location As New Point()
            Dim dwM_Size As New Size()

            Dim H_Metin_Cell = ""
            Dim H_Metin_Cell_ALAN = ""


            dwM_Location = TGrid_D.DGV.GetCellDisplayRectangle(TGrid_D.DGV.CurrentCell.ColumnIndex, TGrid_D.DGV.CurrentCell.RowIndex, False).Location
            dwM_Size = TGrid_D.DGV.GetCellDisplayRectangle(TGrid_D.DGV.CurrentCell.ColumnIndex, TGrid_D.DGV.CurrentCell.RowIndex, False).Size

            H_Metin_Cell = CStr(TGrid_D.DGV.CurrentCell.Value)
            H_Metin_Cell_ALAN = NULA(TGrid_D.DGV, TGrid_D.DGV.CurrentCell.RowIndex, "a_alan")
            ' The vertical offset comes from TGrid_D's own position.
            dwM_Location.Y = dwM_Location.Y + TGrid_D.Location.Y

            ComboBox13.Visible = True
            ComboBox13.Location = dwM_Location
            ComboBox13.Size = dwM_Size
            ComboBox13.Text = H_Metin_Cell


            ComboBox13.BringToFront()
            ComboBox13.Focus()

        End If
    End Sub

    ''' <summary>
    ''' TGrid_E works like TGrid_A, with ComboBox16 as its floating editor.
    ''' </summary>
    Private Sub TGrid_E_xEYAZ_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_E.xEYAZ_ColumnWidthChanged
        ComboBox16.Visible = False
    End Sub

    Private Sub TGrid_E_xEYAZ_ColumnDisplayIndexChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles TGrid_E.xEYAZ_ColumnDisplayIndexChanged
        ComboBox16.Visible = False
    End Sub

    Private Sub TGrid_E_xEYAZ_Scroll(sender As Object, e As ScrollEventArgs) Handles TGrid_E.xEYAZ_Scroll
        ComboBox16.Visible = False
    End Sub

    ''' <summary>
    ''' Same flow as TGrid_A's handler, using ComboBox16; H_Hucre is shared by all five grids and
    ''' holds whichever cell was entered last.
    ''' </summary>
    Private Sub TGrid_E_xEYAZ_Aktif_Hucre_Degisti(sender As Object, e As EventArgs, Bir_Onceki_Hucre As DataGridViewCell) Handles TGrid_E.xEYAZ_Aktif_Hucre_Degisti
        ComboBox16.Visible = False
        Try
            H_Hucre = TGrid_E.DGV.CurrentCell
            TGrid_E.DGV.CurrentCell = H_Hucre
            TGrid_E.DGV.BeginEdit(True)
        Catch ex As Exception
            Exit Sub
        End Try


        If TGrid_E.DGV.Columns(TGrid_E.DGV.CurrentCell.ColumnIndex).Name = "a_alan" Then

            Dim dwM_Location As New Point()
            Dim dwM_Size As New Size()

            Dim H_Metin_Cell = ""
            Dim H_Metin_Cell_ALAN = ""


            dwM_Location = TGrid_E.DGV.GetCellDisplayRectangle(TGrid_E.DGV.CurrentCell.ColumnIndex, TGrid_E.DGV.CurrentCell.RowIndex, False).Location
            dwM_Size = TGrid_E.DGV.GetCellDisplayRectangle(TGrid_E.DGV.CurrentCell.ColumnIndex, TGrid_E.DGV.CurrentCell.RowIndex, False).Size

            H_Metin_Cell = CStr(TGrid_E.DGV.CurrentCell.Value)
            H_Metin_Cell_ALAN = NULA(TGrid_E.DGV, TGrid_E.DGV.CurrentCell.RowIndex, "a_alan")
            ' The vertical offset comes from TGrid_E's own position.
            dwM_Location.Y = dwM_Location.Y + TGrid_E.Location.Y

            ComboBox16.Visible = True
            ComboBox16.Location = dwM_Location
            ComboBox16.Size = dwM_Size
            ComboBox16.Text = H_Metin_Cell


            ComboBox16.BringToFront()
            ComboBox16.Focus()

        End If
    End Sub

End Class

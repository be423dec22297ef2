' Keeps the lines of a financial report layout (table malitablobil) and their formula lines (table
' maliformulbil) for the layout held in KKON.Tag and the report type in LBL_TUR. Double-clicking
' the grid loads a line into the edit panel GroupBox1. K_ID holds that line's a_id, and 0 means a
' new line. The save handler inserts or updates the line after checking its parent code and
' looking for duplicates. Formula lines name another line's code, taken from Tmetin3 (filled by
' the picker or by the focus-loss lookup), are added with '+' or '-' or deleted, and each change
' is redisplayed through formul_goster into XGrid5.
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that the code and name are filled in and that the parent code exists, then inserts
    ''' when K_ID is 0 and updates otherwise. On success it reloads the grid for the current type
    ''' and hides the panel; on failure the panel stays open with the entered values.
    ''' </summary>
    Private Sub BT_DetKaydet_Click(sender As Object, e As EventArgs) Handles BT_DetKaydet.Click
        Dim SQLc As String = ""
        Dim dTable As New DataTable
        Dim new_id As Double = 0
        Dim GRP As String
        Dim KOD() As String


        Dim GRO As String = ""
        Dim i, a As Integer


        a = 0
        i = 0
        If Trim(TM_BKod.Metin.Text) = "" Then
            SORU("Uyarı", "Kod hanesini boş bırakamazsınız.", "T")
            TM_BKod.Focus()
            Exit Sub
        End If
        If Trim(TM_BAdi.Metin.Text) = "" Then
            SORU("Uyarı", "İsim boş bırakamazsınız.", "T")
            TM_BAdi.Focus()
            Exit Sub
        End If
        ' Worked example: code "1.2.3" splits into "1", "2", "3", and the loop joins all parts
        ' except the last, giving GRO = "1.2". That parent must already exist with the same type
        ' and a_mid. A code without dots gives one part and skips this check.
        KOD = TM_BKod.Metin.Text.Split(New Char() {"."c})
        If KOD.Length <> 1 Then
            For i = 0 To KOD.Length - 2
                GRO = GRO & KOD(i)
                ' The dot is added only between parts, not after the last joined part (index
                ' Length-2).
                If i <> KOD.Length - 2 Then GRO = GRO & "."
            Next
            SQLc = ""
            SQLc = "SELECT a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
            SQLc += " FROM " & KUL.tfrm & "malitablobil"
            SQLc += " WHERE a_tur = " & Val(LBL_TUR.Text) & " and a_kod = N'" & Replace(GRO, "'", "''") & "' and a_mid = " & Val(KKON.Tag) & ""
            dTable = SQL_TABLO(SQLc, "T", False, False, False)
            ' Without a parent row the save stops, so child codes can only be saved after their
            ' parent.
            If dTable.Rows.Count = 0 Then

                MKUTU("Üst Hesap Bulunamadı", "T", "Uyarı")
                Exit Sub
            End If

        End If


        ' Val returns 0 for an empty or non-numeric K_ID, so a cleared panel is treated as a new
        ' line.
        If Val(K_ID.Text) = 0 Then
            SQLc = ""
            SQLc = "SELECT a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
            SQLc += " FROM " & KUL.tfrm & "malitablobil"
            SQLc += " WHERE a_tur = " & Val(LBL_TUR.Text) & " and a_kod = N'" & Replace(TM_BKod.Metin.Text, "'", "''") & "' and a_mid = " & Val(KKON.Tag) & ""
            dTable = SQL_TABLO(SQLc, "T", False, False, False)
            ' Any existing row with this code in the same type and layout blocks the insert.
            If dTable.Rows.Count <> 0 Then
                SORU("Uyarı", "Kod tekrarı ", "T")
                TM_BKod.Focus()
                Exit Sub
            End If
            new_id = TSAY.MAX_malitablobil(1)

            SQLc = ""
            ' INSERT ... SELECT with only literal values adds exactly one row; a_ondon and
            ' a_caridon always start at 0.
            SQLc = "INSERT INTO " & KUL.tfrm & "malitablobil"
            SQLc += "(a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur)"
            SQLc += " Select " & Val(KKON.Tag) & " as a_mid,"
            SQLc += " " & new_id & " as a_id,"
            SQLc += " " & Val(LBL_TUR.Text) & "   as a_tur,"
            SQLc += " N'" & Replace(TM_BKod.Metin.Text, "'", "''") & "' as a_kod,"
            SQLc += " N'" & Replace(TM_BAdi.Metin.Text, "'", "''") & "' as a_adi,"
            SQLc += " 0 as a_ondon,"
            SQLc += " 0 as a_caridon,"
            ' Type 3 lines store single-space placeholders in the account fields instead of the
            ' combo and account values; a_formul is a space in both branches.
            If Val(LBL_TUR.Text) = 3 Then
                SQLc += " ' ' as a_hestur,"
                SQLc += " ' ' as a_hestip,"
                SQLc += " ' ' as a_hesid,"
                SQLc += " ' ' as a_formul,"
            Else
                SQLc += " N'" & Replace(CB_Tur.Text, "'", "''") & "' as a_hestur,"
                SQLc += " N'" & Replace(CB_HTip.Text, "'", "''") & "' as a_hestip,"
                SQLc += " N'" & Replace(TM_HKod.Metin.Text, "'", "''") & "' as a_hesid,"
                SQLc += " ' ' as a_formul,"
            End If
            ' With the account panel hidden or neither operation chosen, the line neither adds
            ' nor subtracts, so a_isltur is 0. Otherwise it is 1 for add and -1 for subtract.
            If Pnl_Hesap.Visible = False OrElse (CB_Islem.Text <> Sozlukde_Bul("Eklenecek", L_LISAN) AndAlso CB_Islem.Text <> Sozlukde_Bul("Çıkartılacak", L_LISAN)) Then
                SQLc += " 0 as a_isltur"
            Else
                If CB_Islem.Text = Sozlukde_Bul("Eklenecek", L_LISAN) Then SQLc += " 1 as a_isltur "
                If CB_Islem.Text = Sozlukde_Bul("Çıkartılacak", L_LISAN) Then SQLc += " -1 as a_isltur "
            End If

            ' SQL_KOS's result decides whether the panel closes; after a failure the entered
            ' values remain for another try.
            If SQL_KOS(SQLc) Then
                Grid_Yukle(Val(LBL_TUR.Text))
                GroupBox1.Visible = False
            Else

                MKUTU("Kayıt Eklenemedi", "T", "Uyarı")
            End If
        Else
            SQLc = "SELECT a_id, a_kod "
            SQLc += " FROM " & KUL.tfrm & "malitablobil"
            ' a_id <> K_ID leaves out the row being edited, so saving without changing its code is
            ' not counted as a duplicate.
            SQLc += " WHERE a_tur = " & Val(LBL_TUR.Text) & " and a_id <> " & Val(K_ID.Text) & " AND a_kod = N'" & Replace(TM_BKod.Metin.Text, "'", "''") & "' and a_mid = " & Val(KKON.Tag) & ""
            dTable = SQL_TABLO(SQLc, "T", False, False, False)
            If dTable.Rows.Count <> 0 Then
                ' On a duplicate nothing is written and the panel stays open.
                SORU("Uyarı", "Kod tekrarı ", "T")

            Else
                SQLc = ""
                ' The update leaves a_ondon, a_caridon, a_formul and a_tur as stored; only code,
                ' name, account fields and a_isltur change.
                SQLc = "UPDATE " & KUL.tfrm & "malitablobil"
                SQLc += " SET a_kod = N'" & Replace(TM_BKod.Metin.Text, "'", "''") & "',"
                SQLc += "  a_adi    = N'" & Replace(TM_BAdi.Metin.Text, "'", "''") & "',"
                If Val(LBL_TUR.Text) = 3 Then
                    SQLc += "  a_hestur = N' ',"
                    SQLc += "  a_hestip = N' ',"
                    SQLc += "  a_hesid = N' ',"
                Else
                    SQLc += "  a_hestur = N'" & Replace(CB_Tur.Text, "'", "''") & "',"
                    SQLc += "  a_hestip = N'" & Replace(CB_HTip.Text, "'", "''") & "',"
                    SQLc += "  a_hesid = N'" & Replace(TM_HKod.Metin.Text, "'", "''") & "',"
                End If
                ' Same 0 / 1 / -1 mapping as the insert, so both paths store a_isltur the same
                ' way.
                If Pnl_Hesap.Visible = False OrElse (CB_Islem.Text <> Sozlukde_Bul("Eklenecek", L_LISAN) AndAlso CB_Islem.Text <> Sozlukde_Bul("Çıkartılacak", L_LISAN)) Then
                    SQLc += "  a_isltur = 0 "
                Else
                    If CB_Islem.Text = Sozlukde_Bul("Eklenecek", L_LISAN) Then SQLc += " a_isltur = 1  "
                    If CB_Islem.Text = Sozlukde_Bul("Çıkartılacak", L_LISAN) Then SQLc += " a_isltur = -1  "
                End If
                ' The row is matched by id, layout and type together.
                SQLc += " WHERE a_id=" & K_ID.Text & " and a_mid = " & Val(KKON.Tag) & ""
                SQLc += " AND a_tur =" & Val(LBL_TUR.Text)
                If SQL_KOS(SQLc) Then
                    Grid_Yukle(Val(LBL_TUR.Text))
                    GroupBox1.Visible = False
                Else

                    MKUTU("Kayıt Güncellenemedi", "T", "Uyarı")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected grid row into the edit panel. The query only finds rows with a_tur = 1,
    ''' so a row of another type is reported as not found and the grid is reloaded for type 1.
    ''' </summary>
    Private Sub XGrid2_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid2.XGrid_DoubleClick
        Dim SQLc As String
        Dim dTable As New DataTable
        Dim dtHes As New DataTable
        Dim No As Long
        ' Without a selected layout (KKON.Tag giving 0) nothing is loaded.
        If Val(KKON.Tag) = 0 Then Exit Sub

        ' If reading a_id from the selected row throws, No becomes 0 and the lookup normally finds
        ' nothing.
        Try
            No = NULN(XGrid2, XGrid2.X_Secili_Satir, "a_id")
        Catch ex As Exception
            No = 0
        End Try
        SQLc = ""
        SQLc = "Select a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul, a_isltur"
        SQLc += " From " & KUL.tfrm & "malitablobil"
        SQLc += " Where a_tur = 1 and a_id =" & No & " and a_mid = " & Val(KKON.Tag) & ""
        dTable = SQL_TABLO(SQLc, "T", False, False, False)
        If dTable.Rows.Count = 0 Then

            MKUTU("Düzeltimek İstenilen Kayıt Bulunamadı", "T", "Uyarı")
            Grid_Yukle(1)
            Exit Sub


        End If
        GroupBox_Temizle()
        K_ID.Text = NULN(dTable, 0, "a_id")
        LBL_TUR.Text = NULN(dTable, 0, "a_tur")
        TM_BKod.Metin.Text = NULA(dTable, 0, "a_kod")
        TM_BAdi.Metin.Text = NULA(dTable, 0, "a_adi")

        ' Stored texts are compared with their translations in the current language L_LISAN, so
        ' the combo index matches what the save handler wrote from CB_Tur.Text. A value that
        ' matches no case leaves the combo unchanged. Only the formula type also loads the formula
        ' lines.
        Select Case NULA(dTable, 0, "a_hestur")
            Case Sozlukde_Bul("Grup", L_LISAN)
                CB_Tur.SelectedIndex = 0
            Case Sozlukde_Bul("Hesap", L_LISAN)
                CB_Tur.SelectedIndex = 1
            Case Sozlukde_Bul("Formül", L_LISAN)
                CB_Tur.SelectedIndex = 2
                formul_goster(NULN(dTable, 0, "a_tur"), NULN(dTable, 0, "a_id"))
            Case Sozlukde_Bul("Açıklama", L_LISAN)
                CB_Tur.SelectedIndex = 3
        End Select
        Select Case NULA(dTable, 0, "a_hestip")
            Case Sozlukde_Bul("Bakiye", L_LISAN)
                CB_HTip.SelectedIndex = 0
            Case Sozlukde_Bul("Borç", L_LISAN)
                CB_HTip.SelectedIndex = 1
            Case Sozlukde_Bul("Alacak", L_LISAN)
                CB_HTip.SelectedIndex = 2
            Case Sozlukde_Bul("Borç Bakiyesi", L_LISAN)
                CB_HTip.SelectedIndex = 3
            Case Sozlukde_Bul("Alacak Bakiyesi", L_LISAN)
                CB_HTip.SelectedIndex = 4
        End Select
        ' 1 selects the add entry and -1 the subtract entry, the reverse of the save mapping; 0
        ' leaves CB_Islem unchanged.
        Select Case NULN(dTable, 0, "a_isltur")
            Case 1
                CB_Islem.SelectedIndex = 0
            Case -1
                CB_Islem.SelectedIndex = 1

        End Select
        ' The stored account code a_hesid is looked up in muhpln to fill the account code, its id
        ' in the Tag, and the account name label.
        SQLc = ""
        SQLc = "SELECT a_id, a_kod, a_adi"
        SQLc += " FROM " & KUL.tfrm & "muhpln"
        SQLc += " WHERE a_kod = N'" & Replace(NULA(dTable, 0, "a_hesid"), "'", "''") & "'"
        dtHes = SQL_TABLO(SQLc, "T", False, False, False)
        TM_HKod.Metin.Text = NULA(dtHes, 0, "a_kod")
        TM_HKod.Metin.Tag = NULN(dtHes, 0, "a_id")
        Lbl_hesapAdi.Text = NULA(dtHes, 0, "a_adi")

        ' The panel is shown only after every field has been filled.
        GroupBox1.Visible = True
    End Sub
    ''' <summary>
    ''' Lists the formula lines of line IDD of type TUR in the current layout. It joins each
    ''' referenced code a_islid to malitablobil for its name, matching on type, code and a_mid. A
    ''' formula line whose code has no matching line in that layout and type is dropped by the inner
    ''' join. The result is bound to XGrid5.
    ''' </summary>
    Sub formul_goster(ByVal TUR As Integer, ByVal IDD As Long)
        Dim SQLc As String = ""
        Dim dTable As New DataTable

        SQLc = ""
        SQLc = "SELECT " & KUL.tfrm & "malitablobil.a_kod, " & KUL.tfrm & "maliformulbil.a_isltur, " & KUL.tfrm & "maliformulbil.a_sira, " & KUL.tfrm & "malitablobil.a_adi"
        SQLc += " FROM " & KUL.tfrm & "maliformulbil INNER JOIN"
        SQLc += " " & KUL.tfrm & "malitablobil ON " & KUL.tfrm & "maliformulbil.a_tur = " & KUL.tfrm & "malitablobil.a_tur AND " & KUL.tfrm & "maliformulbil.a_islid = " & KUL.tfrm & "malitablobil.a_kod AND "
        SQLc += " " & KUL.tfrm & "maliformulbil.a_mid = " & KUL.tfrm & "malitablobil.a_mid"
        SQLc += " WHERE " & KUL.tfrm & "maliformulbil.a_tur = " & TUR & " AND " & KUL.tfrm & "maliformulbil.a_id = " & IDD & " and " & KUL.tfrm & "maliformulbil.a_mid = " & Val(KKON.Tag) & ""
        FARE(Me, 1)
        dTable = SQL_TABLO(SQLc, "T", False, False, False)

        XGrid5.DataSource = dTable
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Deletes the formula line selected in XGrid5 by its a_sira after a yes/no confirmation, then
    ''' redisplays the formulas of the line being edited. If reading a_sira throws, it returns
    ''' without asking.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim SQLc As String = ""
        Dim SIRA As Integer
        Try
            SIRA = NULN(XGrid5, XGrid5.X_Secili_Satir, "a_sira")
        Catch ex As Exception
            Exit Sub
        End Try

        If SORU("Uyarı!!!", "Seçtiğiniz Kayıt Silinecektir.Devam Etmek İstiyormusunuz?", "HE") = XL_Evet Then
            SQLc = ""
            SQLc = "DELETE FROM " & KUL.tfrm & "maliformulbil"
            SQLc += " WHERE a_sira = " & SIRA & ""
            If SQL_KOS(SQLc) Then
                formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the code in Tmetin3 as an adding ('+') formula line of the saved line K_ID. Formula
    ''' lines store the operation as the text '+' or '-', unlike the numeric 1/-1 in malitablobil.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim SQLc As String = ""
        Dim dTable As New DataTable
        Dim new_id As Int64

        ' A formula line needs the owning line's a_id, so the line must be saved first.
        If Val(K_ID.Text) = 0 Then
            MKUTU("Hesap Kaydedilmeden Formul Girilemez", "T", "Uyarı")
            Exit Sub
        End If
        SQLc = ""
        SQLc = "SELECT a_sira"
        SQLc += " FROM " & KUL.tfrm & "maliformulbil"
        SQLc += " WHERE a_mid =" & Val(KKON.Tag)
        SQLc += " AND a_tur =" & Val(LBL_TUR.Text)
        ' The check uses layout, type and code only, not a_id, so a code already used in any
        ' formula of this layout and type is refused.
        SQLc += " AND a_islid ='" & Replace(Tmetin3.Metin.Text, "'", "''") & "'"
        dTable = SQL_TABLO(SQLc, "T", False, False, False)
        If dTable.Rows.Count <> 0 Then
            MKUTU("Hesap Zaten Eklidir", "T", "Uyarı")
            Exit Sub
        End If
        ' a_sira comes from TSAY.MAX_malitablo_for(1); the delete button later uses it to pick the
        ' formula line to remove.
        new_id = TSAY.MAX_malitablo_for(1)
        SQLc = ""
        SQLc = "INSERT INTO " & KUL.tfrm & "maliformulbil"
        SQLc += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        SQLc += " VALUES (" & new_id & "," & Val(KKON.Tag) & ", " & Val(K_ID.Text) & " , " & Val(LBL_TUR.Text) & ", N'" & Replace(Tmetin3.Metin.Text, "'", "''") & "', '+')"
        ' After a successful insert the picker fields are cleared, ready for the next code, and
        ' the formula grid is refreshed.
        If SQL_KOS(SQLc) Then
            Tmetin3.Metin.Text = ""
            Tmetin3.Metin.Tag = ""
            Label10.Text = ""
            formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))

        End If


    End Sub

    ''' <summary>
    ''' Opens the rapor_bilanco_Y picker limited to the current type and layout. A non-empty KOD
    ''' copies code, id and name into Tmetin3, its Tag and Label10. The dialog is disposed only
    ''' after its values are read.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim formBln As New rapor_bilanco_Y
        formBln.TUR = Val(LBL_TUR.Text)
        formBln.MasID = Val(KKON.Tag)
        formBln.ShowDialog()

        If formBln.KOD <> "" Then
            Tmetin3.Metin.Text = formBln.KOD
            Tmetin3.Metin.Tag = formBln.ID
            Label10.Text = formBln.ADI
        End If
        formBln.Dispose()
        Tmetin3.Focus()
    End Sub

    Private Sub Tmetin3_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tmetin3.xEYAZ_KeyDown
        ' F3 in the code box opens the same picker as the button.
        If e.KeyCode = Keys.F3 Then SimpleButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' When the code box loses focus, the typed code is looked up again. Tmetin3, its Tag and
    ''' Label10 are overwritten from the result, so the id and name follow the code that was typed.
    ''' </summary>
    Private Sub Tmetin3_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tmetin3.xEYAZ_LostFocus
        Dim SQLc As String
        Dim dTable As New DataTable

        SQLc = ""
        SQLc = "Select a_kod, a_adi, a_id, a_tur"
        SQLc += " From " & KUL.tfrm & "malitablobil"
        ' This lookup filters on code, report type and a_mid.
        SQLc += " WHERE a_kod='" & Replace(Tmetin3.Metin.Text, "'", "''") & "'"
        SQLc += " AND a_tur  = " & Val(LBL_TUR.Text) & ""
        SQLc += " AND a_mid = " & Val(KKON.Tag) & ""
        dTable = SQL_TABLO(SQLc, "T", False, False, False)
        Tmetin3.Metin.Text = NULA(dTable, 0, "a_kod")
        Tmetin3.Metin.Tag = NULN(dTable, 0, "a_id")
        Label10.Text = NULA(dTable, 0, "a_adi")

    End Sub

    ''' <summary>
    ''' Same steps as the adding button, but the formula line is stored with '-' so the referenced
    ''' line is subtracted.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        Dim SQLc As String = ""
        Dim dTable As New DataTable
        Dim new_id As Int64

        If Val(K_ID.Text) = 0 Then
            MKUTU("Hesap Kaydedilmeden Formul Girilemez", "T", "Uyarı")
            Exit Sub
        End If
        SQLc = ""
        SQLc = "SELECT a_sira"
        SQLc += " FROM " & KUL.tfrm & "maliformulbil"
        SQLc += " WHERE a_mid =" & Val(KKON.Tag)
        SQLc += " AND a_tur =" & Val(LBL_TUR.Text)
        SQLc += " AND a_islid ='" & Replace(Tmetin3.Metin.Text, "'", "''") & "'"
        dTable = SQL_TABLO(SQLc, "T", False, False, False)
        If dTable.Rows.Count <> 0 Then
            MKUTU("Hesap Zaten Eklidir", "T", "Uyarı")
            Exit Sub
        End If
        new_id = TSAY.MAX_malitablo_for(1)
        SQLc = ""
        SQLc = "INSERT INTO " & KUL.tfrm & "maliformulbil"
        SQLc += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' '-' is the only difference from the adding handler's insert.
        SQLc += " VALUES (" & new_id & "," & Val(KKON.Tag) & ", " & Val(K_ID.Text) & " , " & Val(LBL_TUR.Text) & ", N'" & Replace(Tmetin3.Metin.Text, "'", "''") & "', '-')"
        If SQL_KOS(SQLc) Then
            Tmetin3.Metin.Text = ""
            Tmetin3.Metin.Tag = ""
            Label10.Text = ""
            formul_goster(Val(LBL_TUR.Text), Val(K_ID.Text))

        End If

    End Sub

End Class

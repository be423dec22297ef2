' A dialog for editing two date-filter settings that are stored per form name and per user code in
' tbl_TarFil. On load it fills the combo boxes with their fixed choices, then overwrites them with
' any saved row and keeps that row's a_id in Me.Tag. Saving reads Me.Tag to choose between INSERT
' and UPDATE, then closes the dialog. Form_Adi must be set before the form loads.
Imports eyaz.eyazdll4
Public Class A_FTARIH
    ''' <summary>
    ''' Part of the lookup key for both the SELECT and the save, so an empty value makes it store
    ''' and find a row under an empty form name.
    ''' </summary>
    Public Form_Adi As String = ""
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Closes without writing anything, so any edits are discarded.
        Me.Dispose()
    End Sub
    Private Sub A_FTARIH_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQLSTR As String = ""
        Dim TAB_TAR As New DataTable

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("01 Bugün")
        ComboBox1.Items.Add("02 Yılın Başı")
        ComboBox1.Items.Add("03 Yılın Sonu")
        ComboBox1.Items.Add("04 Ayın Başı")
        ComboBox1.Items.Add("05 Ayın Sonu")
        ComboBox1.SelectedIndex = 0


        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("01 Bugün")
        ComboBox2.Items.Add("02 Yılın Başı")
        ComboBox2.Items.Add("03 Yılın Sonu")
        ComboBox2.Items.Add("04 Ayın Başı")
        ComboBox2.Items.Add("05 Ayın Sonu")
        ComboBox2.SelectedIndex = 0

        ' Offset units with a sign prefix, kept as the exact item text.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("+Gün")
        ComboBox3.Items.Add("-Gün")
        ComboBox3.Items.Add("+Hafta")
        ComboBox3.Items.Add("-Hafta")
        ComboBox3.Items.Add("+Ay")
        ComboBox3.Items.Add("-Ay")
        ComboBox3.Items.Add("+Yıl")
        ComboBox3.Items.Add("-Yıl")
        ComboBox3.SelectedIndex = 0

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add("+Gün")
        ComboBox4.Items.Add("-Gün")
        ComboBox4.Items.Add("+Hafta")
        ComboBox4.Items.Add("-Hafta")
        ComboBox4.Items.Add("+Ay")
        ComboBox4.Items.Add("-Ay")
        ComboBox4.Items.Add("+Yıl")
        ComboBox4.Items.Add("-Yıl")
        ComboBox4.SelectedIndex = 0

        SQLSTR = "SELECT  a_id, a_projeadi, a_formadi, a_user, a_deger1, a_fonks1, a_sabit1, a_deger2, a_fonks2, a_sabit2"
        SQLSTR = SQLSTR & " FROM tbl_TarFil"
        ' Single quotes in Form_Adi are doubled to keep the literal intact, and Val turns a
        ' non-numeric KUL.KOD into 0.
        SQLSTR = SQLSTR & " WHERE (a_projeadi = N'GALBEREX') AND (a_formadi = N'" & Replace(Form_Adi, "'", "''") & "') AND (a_user = " & Val(KUL.KOD) & ")"

        TAB_TAR = SQL_TABLO(SQLSTR, "T", False, False, False)
        ' Only row 0 is read, so if several rows match, the first one returned wins.
        If TAB_TAR.Rows.Count <> 0 Then
            ' B_KAYIT_Click reads this id later to decide between updating and inserting.
            Me.Tag = NULN(TAB_TAR, 0, "a_id")
            ' Assigning Text replaces the default index 0 with the saved choice.
            ComboBox1.Text = NULA(TAB_TAR, 0, "a_deger1")
            ComboBox3.Text = NULA(TAB_TAR, 0, "a_fonks1")
            TNsayi1.TextBox1.Text = NULN(TAB_TAR, 0, "a_sabit1")

            ComboBox2.Text = NULA(TAB_TAR, 0, "a_deger2")
            ComboBox4.Text = NULA(TAB_TAR, 0, "a_fonks2")
            TNsayi2.TextBox1.Text = NULN(TAB_TAR, 0, "a_sabit2")
        Else
            ' A Tag of 0 marks that no saved row exists, so saving inserts a new one.
            Me.Tag = 0
        End If

    End Sub

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click

        Dim SQLSTR As String = ""

        ' For example, a Tag of 0 gives an INSERT, while a Tag of 17 gives an UPDATE ending in
        ' WHERE a_id = 17.
        If Val(Me.Tag) = 0 Then
            SQLSTR = ""
            SQLSTR = "INSERT INTO tbl_TarFil(a_projeadi, a_formadi, a_user, a_deger1, a_fonks1, a_sabit1, a_deger2, a_fonks2, a_sabit2)"
            SQLSTR = SQLSTR & " VALUES "
            SQLSTR = SQLSTR & " ( "
            SQLSTR = SQLSTR & " 'GALBEREX', "
            SQLSTR = SQLSTR & " '" & Replace(Form_Adi, "'", "''") & "', "
            SQLSTR = SQLSTR & " " & Val(KUL.KOD) & ", "
            SQLSTR = SQLSTR & " '" & ComboBox1.Text & "', "
            SQLSTR = SQLSTR & " '" & ComboBox3.Text & "', "
            ' The L_Deger result is placed without quotes, so it is written as a number.
            SQLSTR = SQLSTR & " " & TNsayi1.L_Deger() & ", "
            SQLSTR = SQLSTR & " '" & ComboBox2.Text & "', "
            SQLSTR = SQLSTR & " '" & ComboBox4.Text & "', "
            SQLSTR = SQLSTR & " " & TNsayi2.L_Deger() & " "
            SQLSTR = SQLSTR & " ) "
            SQL_KOS(SQLSTR, False)
        Else
            SQLSTR = ""
            SQLSTR = "UPDATE  tbl_TarFil "
            SQLSTR = SQLSTR & " SET "
            SQLSTR = SQLSTR & " a_projeadi = 'GALBEREX', "
            ' The key columns are written again with the same values as the row being updated.
            SQLSTR = SQLSTR & " a_formadi  = '" & Replace(Form_Adi, "'", "''") & "', "
            SQLSTR = SQLSTR & " a_user     = " & Val(KUL.KOD) & ", "
            SQLSTR = SQLSTR & " a_deger1   = '" & ComboBox1.Text & "', "
            SQLSTR = SQLSTR & " a_fonks1   = '" & ComboBox3.Text & "', "
            SQLSTR = SQLSTR & " a_sabit1   = " & TNsayi1.L_Deger() & ", "
            SQLSTR = SQLSTR & " a_deger2   = '" & ComboBox2.Text & "', "
            SQLSTR = SQLSTR & " a_fonks2   = '" & ComboBox4.Text & "', "
            SQLSTR = SQLSTR & " a_sabit2   = " & TNsayi2.L_Deger() & "  "
            SQLSTR = SQLSTR & " WHERE a_id = " & Val(Me.Tag) & ""
            SQL_KOS(SQLSTR, False)
        End If
        MKUTU("Tarih Filtesi Değerleri Kaydedildi", "T", "Bilgi")
        Me.Dispose()
    End Sub
End Class

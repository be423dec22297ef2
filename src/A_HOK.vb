''' <summary>
''' Edits one saved set of six lookup choices for a record, keyed by a type code in FTUR.Tag and a
''' record id in Label9.Tag. not_oku reads the five caption texts for that type, binds each combo
''' box to its own lookup table, then preselects the values already saved in hk_veri for that key.
''' Button3 writes the current selections back by deleting the keyed row and inserting a fresh one,
''' Button1 deletes the row after confirmation, and Button4 disposes the form. Every query is built
''' from the tags, and the sixth list and the saved row also use C_KOD.Tag as a_cid, so the tags
''' must be set before not_oku or either database button runs.
''' </summary>
Public Class A_HOK
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closing here saves nothing; unsaved combo selections are discarded with the form.
        Me.Dispose()
    End Sub

    Private Sub A_HOK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form is placed at the origin each time it loads, before eyazdll4 applies its "T-SET"
        ' setting to it.
        Me.Location = New Point With {.X = 0, .Y = 0}
        '===========================================================================================================
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
        '===========================================================================================================
    End Sub

    ''' <summary>
    ''' The combo boxes get their data sources only here, so this must run after the tags are set
    ''' and before the user edits or saves.
    ''' </summary>
    Sub not_oku()

        Dim SqlStr As String = ""

        ' There is one table per list; SatirIrsTablo is reused, first for the captions and later
        ' for the saved row.
        Dim SatirIrsTablo As New DataTable()
        Dim hka1Tablo As New DataTable()
        Dim hka2Tablo As New DataTable()
        Dim hka3Tablo As New DataTable()
        Dim hka4Tablo As New DataTable()
        Dim hka5Tablo As New DataTable()
        Dim hka6Tablo As New DataTable()




        '=========================  HAREKET ÖZELL KODLARI  ==================================================
        '===========================================================================================================
        SqlStr = ""
        SqlStr = "SELECT  a_tur, a_ad1, a_ad2, a_ad3, a_ad4, a_ad5"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_adlar"
        ' Val parses the tag's leading number, so a tag of "3" gives "a_tur = 3" and a non-numeric
        ' tag gives "a_tur = 0"; only a number is concatenated into the SQL text.
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SatirIrsTablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", False, False, False)

        ' Each caption comes from row 0 of the result through NULA, so only the first matching
        ' hk_adlar row is used, and no sixth caption is read for ComboBox6.
        Label1.Text = eyaz.eyazdll4.NULA(SatirIrsTablo, 0, "a_ad1")
        Label2.Text = eyaz.eyazdll4.NULA(SatirIrsTablo, 0, "a_ad2")
        Label3.Text = eyaz.eyazdll4.NULA(SatirIrsTablo, 0, "a_ad3")
        Label4.Text = eyaz.eyazdll4.NULA(SatirIrsTablo, 0, "a_ad4")
        Label5.Text = eyaz.eyazdll4.NULA(SatirIrsTablo, 0, "a_ad5")

        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad1"
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka1Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        ' The blank entry with value 0 is appended after the query's ORDER BY, so it sits at the
        ' end of the list instead of being sorted in; choosing it makes Button3 save 0, and a
        ' stored 0 reselects it.
        hka1Tablo.Rows.Add(0, "")
        ComboBox1.Items.Clear()
        ' DisplayMember shows a_deger while SelectedValue reads and writes a_sira; lists 2 to 6
        ' repeat this pattern.
        ComboBox1.ValueMember = "a_sira"
        ComboBox1.DisplayMember = "a_deger"
        ComboBox1.DataSource = hka1Tablo

        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad2"
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka2Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        hka2Tablo.Rows.Add(0, "")
        ComboBox2.Items.Clear()
        ComboBox2.ValueMember = "a_sira"
        ComboBox2.DisplayMember = "a_deger"
        ComboBox2.DataSource = hka2Tablo

        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad3"
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka3Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        hka3Tablo.Rows.Add(0, "")
        ComboBox3.Items.Clear()
        ComboBox3.ValueMember = "a_sira"
        ComboBox3.DisplayMember = "a_deger"
        ComboBox3.DataSource = hka3Tablo

        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad4"
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka4Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        hka4Tablo.Rows.Add(0, "")
        ComboBox4.Items.Clear()
        ComboBox4.ValueMember = "a_sira"
        ComboBox4.DisplayMember = "a_deger"
        ComboBox4.DataSource = hka4Tablo

        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad5"
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka5Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        hka5Tablo.Rows.Add(0, "")
        ComboBox5.Items.Clear()
        ComboBox5.ValueMember = "a_sira"
        ComboBox5.DisplayMember = "a_deger"
        ComboBox5.DataSource = hka5Tablo


        SqlStr = "SELECT a_sira, a_deger"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_ad6"
        ' Unlike lists 1 to 5, the sixth list is also narrowed by a_cid from C_KOD.Tag, so its
        ' choices depend on that code as well as the type.
        SqlStr = SqlStr & " WHERE(a_tur = " & Val(FTUR.Tag) & ") AND (a_cid = " & Val(C_KOD.Tag) & ")"
        SqlStr = SqlStr & " ORDER BY a_deger"
        hka6Tablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", True, True, True)
        hka6Tablo.Rows.Add(0, "")
        ComboBox6.Items.Clear()
        ComboBox6.ValueMember = "a_sira"
        ComboBox6.DisplayMember = "a_deger"
        ComboBox6.DataSource = hka6Tablo

        '=========================  İRSALİYE SATIRLARI  ============================================================
        '===========================================================================================================
        SqlStr = ""
        ' The column order matches the INSERT in Button3, with a_cid placed between a_hk5_sira and
        ' a_hk6_sira.
        SqlStr = "SELECT a_tur, a_id, a_hk1_sira, a_hk2_sira, a_hk3_sira, a_hk4_sira, a_hk5_sira, a_cid, a_hk6_sira"
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_veri"
        SqlStr = SqlStr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(Label9.Tag) & ")"
        SatirIrsTablo = eyaz.eyazdll4.SQL_TABLO(SqlStr, "T", False, False, False)

        ' Each assignment has its own Try, so a failure on one list is ignored, that list keeps
        ' the selection the binding gave it, and the remaining lists are still set.
        Try
            ComboBox1.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk1_sira")
        Catch ex As Exception

        End Try

        Try
            ComboBox2.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk2_sira")
        Catch ex As Exception

        End Try

        Try
            ComboBox3.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk3_sira")
        Catch ex As Exception

        End Try

        Try
            ComboBox4.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk4_sira")
        Catch ex As Exception

        End Try

        Try
            ComboBox5.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk5_sira")
        Catch ex As Exception

        End Try

        Try
            ComboBox6.SelectedValue = eyaz.eyazdll4.NULN(SatirIrsTablo, 0, "a_hk6_sira")
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim SqlStr As String = ""

        ' Only an answer equal to XL_Hayir cancels; any other result from SORU goes on to the
        ' delete.
        If eyaz.eyazdll4.SORU("Uyarı", "Kaydı Silmek İstiyormusunuz ?", "HE") = eyaz.eyazdll4.XL_Hayir Then
            ComboBox1.Focus()
            Exit Sub
        End If

        '==========================   İRSALİYE HAREKETLERİ TEMİZLE       ===========================================
        '===========================================================================================================
        SqlStr = "DELETE "
        ' Every hk_veri row with this a_tur and a_id is removed, the same key not_oku reads, but
        ' the on-screen selections stay, so pressing Button3 afterwards writes them back.
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_veri"
        SqlStr = SqlStr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(Label9.Tag) & ")"
        eyaz.eyazdll4.SQL_KOS(SqlStr, False)
        eyaz.eyazdll4.SORU("Bilgi", "Kayıt Silindi", "T")

        ComboBox1.Focus()
    End Sub

    ''' <summary>
    ''' Saving works as a replace: all rows for the key are deleted first, so after the insert
    ''' exactly one row exists for this a_tur and a_id. No confirmation is asked.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim SqlStr As String = ""

        '==========================   İRSALİYE HAREKETLERİ TEMİZLE       ===========================================
        '===========================================================================================================
        SqlStr = "DELETE "
        SqlStr = SqlStr & " FROM " & eyaz.eyazdll4.KUL.tfrm & "hk_veri"
        SqlStr = SqlStr & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(Label9.Tag) & ")"
        eyaz.eyazdll4.SQL_KOS(SqlStr, False)

        '==========================   İRSALİYE HAREKETLERİ YAZ       ===============================================
        '===========================================================================================================
        SqlStr = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "hk_veri (a_tur, a_id, a_hk1_sira, a_hk2_sira, a_hk3_sira, a_hk4_sira, a_hk5_sira, a_cid, a_hk6_sira)"
        SqlStr = SqlStr & " VALUES "
        SqlStr = SqlStr & " ( "
        SqlStr = SqlStr & " " & Val(FTUR.Tag) & ","
        SqlStr = SqlStr & " " & Val(Label9.Tag) & ","
        ' Val turns each SelectedValue, an a_sira from the bound table, into a number; for
        ' example, choosing the item whose a_sira is 7 writes 7, and the blank entry writes 0.
        SqlStr = SqlStr & " " & Val(ComboBox1.SelectedValue) & ","
        SqlStr = SqlStr & " " & Val(ComboBox2.SelectedValue) & ","
        SqlStr = SqlStr & " " & Val(ComboBox3.SelectedValue) & ","
        SqlStr = SqlStr & " " & Val(ComboBox4.SelectedValue) & ","
        SqlStr = SqlStr & " " & Val(ComboBox5.SelectedValue) & ","
        ' a_cid is written from C_KOD.Tag, the same code that filtered the sixth list, so the
        ' saved hk6 choice is stored together with it.
        SqlStr = SqlStr & " " & Val(C_KOD.Tag) & ","
        SqlStr = SqlStr & " " & Val(ComboBox6.SelectedValue) & ""
        SqlStr = SqlStr & " ) "
        eyaz.eyazdll4.SQL_KOS(SqlStr, False)
        eyaz.eyazdll4.SORU("Bilgi", "Bilgiler Kayıt Edildi", "T")

        ComboBox1.Focus()


    End Sub
End Class

' Saves the declaration form into the kdvbeyan table, whose name is prefixed with
' eyaz.eyazdll4.KUL.tfrm, either as a new row or over an existing one. The B_KAYIT click handler
' first requires a year, a type and a period, then branches on KKON.Text. In new-record mode it
' looks for a row with the same year, period and type and inserts only when none exists. In
' existing-record mode it updates the row matching those three keys. A successful insert switches
' KKON to the existing-record marker, so the next click on the same form updates that row instead
' of inserting again.
Imports System.Data.OleDb
Imports FastReport
Imports FastReport.Data
Imports FastReport.Utils
Partial Public Class rapor_KDVB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the text stays inside the N'...' literal it is wrapped in,
    ''' e.g. O'Brien becomes O''Brien. Text without quotes, including an empty string, comes back
    ''' unchanged.
    ''' </summary>
    Private Function SqlMetin(ByVal metin As String) As String
        Return Replace(metin, "'", "''")
    End Function

    ''' <summary>
    ''' Builds one SQL statement by string concatenation from the form controls and runs it. A
    ''' successful insert, a successful update, a failed update and every failed check end the
    ''' handler through Exit Sub. The two statements must keep the same control-to-column mapping,
    ''' or a record saved and then updated would move values between columns.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SQL As String = ""
        Dim beyok As String = ""

        ' The checkbox becomes a one-letter flag, "E" when ticked and "H" otherwise. It is written
        ' to a_beyanyok by both the insert and the update.
        If CheckBox1.Checked = False Then
            beyok = "H"
        Else
            beyok = "E"
        End If

        ' Receives the rows of the duplicate check in new-record mode only. The update path never
        ' reads it.
        Dim btemp As New DataTable

        ' Only an empty year is rejected here. Text that is not a number passes and then becomes 0
        ' through Val in the queries below.
        If TextBox3.Text = "" Then
            eyaz.eyazdll4.SORU("Dikkat", "Beyannamenin Yılını Giriniz!!", "T")
            TextBox3.Focus()
            Exit Sub
        End If
        ' SelectedIndex is -1 when nothing is chosen. The type's display text, not its value, is
        ' used as the a_tur key below.
        If ComboBox1.SelectedIndex < 0 Then
            eyaz.eyazdll4.SORU("Dikkat", "Beyannamenin Tipini Seçiniz!!", "T")
            ComboBox1.Focus()
            Exit Sub
        End If
        ' The period enters the queries through SelectedValue, so the combo box must be bound to
        ' values that can stand as a number in SQL.
        If ComboBox2.SelectedIndex < 0 Then
            eyaz.eyazdll4.SORU("Dikkat", "Beyannamenin Ayını Seçiniz!!", "T")
            ComboBox2.Focus()
            Exit Sub
        End If
        '****************************************************************************************************************
        '**************************************KAYIT KONTROLÜ YAPILIYOR**************************************************
        '****************************************************************************************************************
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            ' Duplicate guard: year, period and type together identify one declaration. The insert
            ' below runs only when no row has all three.
            SQL = "SELECT *"
            SQL = SQL & " FROM " & eyaz.eyazdll4.KUL.tfrm & "kdvbeyan"
            ' Val on the year turns "2024abc" into 2024 and empty or non-numeric text into 0. The
            ' same conversion is used in the INSERT and the UPDATE WHERE, so all three statements
            ' look up the same key.
            SQL = SQL & " WHERE (a_yil = " & Val(TextBox3.Text) & ") AND (a_donem = " & ComboBox2.SelectedValue & ") AND (a_tur = N'" & SqlMetin(ComboBox1.Text) & "')"
            btemp = eyaz.eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
            ' Any matching row blocks the insert and ends the handler. KKON is left as it is, so
            ' the form stays in new-record mode.
            If btemp.Rows.Count <> 0 Then
                eyaz.eyazdll4.SORU("Uyarı", "Beyanname Bulundu Kayıt Yapılamaz!!! ", "T")
                Exit Sub
            End If
            SQL = ""
            ' The column list and the VALUES list below are matched by position only. Adding,
            ' removing or reordering a column means changing both lists in the same place.
            SQL = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "kdvbeyan"
            SQL = SQL & "(a_yil, a_tur, a_donem, a_a1, a_a2, a_a3, a_a4, a_a5, a_a6, a_a7, a_a8, a_a9, a_a10, a_a11, a_a12, a_a13, a_a14, a_a15, a_a16, a_a17, a_a18, "
            SQL = SQL & " a_a19, a_a20, a_a21, a_a22, a_a23, a_a24, a_a25, a_a26, a_a27, a_a28, a_a29, a_a30, a_a31, a_a32, a_a33, a_a34, a_a35, a_a36, a_a37, a_a38, "
            SQL = SQL & " a_a39, a_a40, a_a41, a_a42, a_a43, a_a44, a_a45, a_a46, a_a47, a_a48, a_a49, a_a50, a_a51, a_a52, a_a53, a_a54, a_a55, a_a56, a_a57, a_a58, "
            SQL = SQL & " a_a59, a_a60, a_a61, a_a62, a_a63, a_a64, a_a65, a_a66, a_a67, a_a68, a_a69, a_a70, a_a71, a_a72, a_a73, a_a74, a_a75, a_a76, a_a77, a_a78, "
            SQL = SQL & " a_a79, a_a80, a_a81, a_a82, a_a83, a_a84, a_a85, a_a86, a_a87, a_a88, a_a89, a_a90, a_a91, a_verda, a_ililca, a_a6ko, a_a8ko, a_a10ko, a_a12ko, "
            SQL = SQL & " a_a14ko, a_a14to, a_a16ko, a_a16to, a_a18ko, a_a18to, a_a20ko, a_a20to, a_a46kno, a_a46kdvkno, a_a48kno, a_a48kdvkno, a_a50kno, "
            SQL = SQL & " a_a50kdvkno, a_a52kno, a_a52kdvkno, a_a54kno, a_a54kdvkno, a_a58kno, a_a58kdvkno, a_a60kno, a_a60kdvkno, a_a62kno, a_a62kdvkno, "
            SQL = SQL & " a_a64kno, a_a64kdvkno, a_a66kno, a_a66kdvkno, a_a70kno, a_a70kdvkno, a_a72kno, a_a72kdvkno, a_a74kno, a_a74kdvkno, a_a76kno, "
            SQL = SQL & " a_a76kdvkno, a_a78kno, a_a78kdvkno, a_a84ko, a_a84b, a_a86ko, a_a86b, a_a88ko, a_a88b, a_beyanyok)"
            ' The first three values are the key columns. T1 to T5 are stored as quoted text in
            ' a_a1 to a_a5, and T6 onward are stored as numbers. Each numeric box first goes
            ' through V_SIL, and its result is passed to Val. Val reads digits up to the first
            ' character it cannot use and yields 0 for empty text, so a blank box stores 0 rather
            ' than NULL.
            SQL = SQL & " VALUES (" & Val(TextBox3.Text) & ", N'" & SqlMetin(ComboBox1.Text) & "', " & Val(ComboBox2.SelectedValue) & ", N'" & SqlMetin(T1.Text) & "', N'" & SqlMetin(T2.Text) & "', N'" & SqlMetin(T3.Text) & "', N'" & SqlMetin(T4.Text) & "', N'" & SqlMetin(T5.Text) & "', " & Val(eyaz.eyazdll4.V_SIL(T6.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T7.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T8.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T9.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T10.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T11.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T12.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T13.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T14.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T15.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T16.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T17.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T18.Text)) & ", "
            SQL = SQL & " " & Val(eyaz.eyazdll4.V_SIL(T19.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T20.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T21.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T22.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T23.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T24.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T25.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T26.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T27.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T28.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T29.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T30.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T31.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T32.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T33.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T34.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T35.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T36.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T37.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T38.Text)) & ","
            SQL = SQL & " " & Val(eyaz.eyazdll4.V_SIL(T39.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T40.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T41.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T42.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T43.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T44.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T45.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T46.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T47.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T48.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T49.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T50.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T51.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T52.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T53.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T54.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T55.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T56.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T57.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T58.Text)) & ","
            SQL = SQL & " " & Val(eyaz.eyazdll4.V_SIL(T59.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T60.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T61.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T62.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T63.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T64.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T65.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T66.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T67.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T68.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T69.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T70.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T71.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T72.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T73.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T74.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T75.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T76.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T77.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T78.Text)) & ","
            SQL = SQL & " " & Val(eyaz.eyazdll4.V_SIL(T79.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T80.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T81.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T82.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T83.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T84.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T85.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T86.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T87.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T88.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T89.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T90.Text)) & ", " & Val(eyaz.eyazdll4.V_SIL(T91.Text)) & ", N'" & SqlMetin(TextBox1.Text) & "', N'" & SqlMetin(TextBox2.Text) & "', " & Val(T6_1.Text) & ", " & Val(T8_1.Text) & ", " & Val(T10_1.Text) & ", " & Val(T12_1.Text) & ","
            SQL = SQL & " " & Val(T14_1.Text) & ", " & Val(T14_2.Text) & ", " & Val(T16_1.Text) & ", " & Val(T16_2.Text) & ", " & Val(T18_1.Text) & ", " & Val(T18_2.Text) & ", " & Val(T20_1.Text) & ", " & Val(T20_2.Text) & ", N'" & SqlMetin(T46_1.Text) & "', N'" & SqlMetin(T46_2.Text) & "', N'" & SqlMetin(T48_1.Text) & "', N'" & SqlMetin(T48_2.Text) & "', N'" & SqlMetin(T50_1.Text) & "',"
            SQL = SQL & " N'" & SqlMetin(T50_2.Text) & "', N'" & SqlMetin(T52_1.Text) & "', N'" & SqlMetin(T52_2.Text) & "', N'" & SqlMetin(T54_1.Text) & "', N'" & SqlMetin(T54_2.Text) & "', N'" & SqlMetin(T58_1.Text) & "', N'" & SqlMetin(T58_2.Text) & "', N'" & SqlMetin(T60_1.Text) & "', N'" & SqlMetin(T60_2.Text) & "', N'" & SqlMetin(T62_1.Text) & "', N'" & SqlMetin(T62_2.Text) & "',"
            SQL = SQL & " N'" & SqlMetin(T64_1.Text) & "', N'" & SqlMetin(T64_2.Text) & "', N'" & SqlMetin(T66_1.Text) & "', N'" & SqlMetin(T66_2.Text) & "', N'" & SqlMetin(T70_1.Text) & "', N'" & SqlMetin(T70_2.Text) & "', N'" & SqlMetin(T72_1.Text) & "', N'" & SqlMetin(T72_2.Text) & "', N'" & SqlMetin(T74_1.Text) & "', N'" & SqlMetin(T74_2.Text) & "', N'" & SqlMetin(T76_1.Text) & "',"
            SQL = SQL & " N'" & SqlMetin(T76_2.Text) & "', N'" & SqlMetin(T78_1.Text) & "', N'" & SqlMetin(T78_2.Text) & "', " & Val(T84_2.Text) & "," & Val(eyaz.eyazdll4.V_SIL(T84_1.Text)) & ", " & Val(T86_2.Text) & ", " & Val(eyaz.eyazdll4.V_SIL(T86_1.Text)) & ", " & Val(T88_2.Text) & ", " & Val(eyaz.eyazdll4.V_SIL(T88_1.Text)) & ","
            ' The flag from CheckBox1 closes the VALUES list, matching a_beyanyok as the last
            ' column.
            SQL = SQL & " N'" & beyok & "'"
            SQL = SQL & ")"
            ' On success KKON is switched to the existing-record marker, and the Exit Sub stops
            ' the update block below from running on the same click. On failure KKON keeps its
            ' new-record value, so the update block below does not run.
            If eyaz.eyazdll4.SQL_KOS(SQL, False) = True Then
                eyaz.eyazdll4.SORU("İşlem Tamamlndı.", "Kayıt Başarılı Bir Şekilde Kaydedildi!!!", "T")
                KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT
                ' Red text marks the form as holding a stored record.
                KKON.ForeColor = System.Drawing.Color.Red


                B_KAYIT.Focus()

                Exit Sub
            Else
            End If
        Else

        End If


        ' Reached either directly when the form was already in existing-record mode, or after an
        ' insert that did not succeed.
        If KKON.Text = eyaz.eyazdll4.X_ESKI_KAYIT Then
            SQL = ""
            ' Only the data columns are in SET, while year, type and period appear only in WHERE.
            ' The key itself is never changed, and editing those three controls makes the
            ' statement target a different row.
            SQL = "Update " & eyaz.eyazdll4.KUL.tfrm & "kdvbeyan SET "
            SQL = SQL & " a_a1 = N'" & SqlMetin(T1.Text) & "', a_a2 = N'" & SqlMetin(T2.Text) & "', a_a3 = N'" & SqlMetin(T3.Text) & "', a_a4 = N'" & SqlMetin(T4.Text) & "', a_a5 = N'" & SqlMetin(T5.Text) & "', a_a6 = " & Val(eyaz.eyazdll4.V_SIL(T6.Text)) & ", a_a7 = " & Val(eyaz.eyazdll4.V_SIL(T7.Text)) & ", a_a8 = " & Val(eyaz.eyazdll4.V_SIL(T8.Text)) & ", a_a9 = " & Val(eyaz.eyazdll4.V_SIL(T9.Text)) & ", a_a10 = " & Val(eyaz.eyazdll4.V_SIL(T10.Text)) & ", a_a11 = " & Val(eyaz.eyazdll4.V_SIL(T11.Text)) & ", a_a12 = " & Val(eyaz.eyazdll4.V_SIL(T12.Text)) & ", a_a13 = " & Val(eyaz.eyazdll4.V_SIL(T13.Text)) & ", "
            SQL = SQL & " a_a14 = " & Val(eyaz.eyazdll4.V_SIL(T14.Text)) & ", a_a15 = " & Val(eyaz.eyazdll4.V_SIL(T15.Text)) & ", a_a16 = " & Val(eyaz.eyazdll4.V_SIL(T16.Text)) & ", a_a17 = " & Val(eyaz.eyazdll4.V_SIL(T17.Text)) & ", a_a18 = " & Val(eyaz.eyazdll4.V_SIL(T18.Text)) & ", a_a19 = " & Val(eyaz.eyazdll4.V_SIL(T19.Text)) & ", a_a20 = " & Val(eyaz.eyazdll4.V_SIL(T20.Text)) & ", a_a21 = " & Val(eyaz.eyazdll4.V_SIL(T21.Text)) & ", a_a22 = " & Val(eyaz.eyazdll4.V_SIL(T22.Text)) & ", a_a23 = " & Val(eyaz.eyazdll4.V_SIL(T23.Text)) & ", a_a24 = " & Val(eyaz.eyazdll4.V_SIL(T24.Text)) & ", a_a25 = " & Val(eyaz.eyazdll4.V_SIL(T25.Text)) & ", a_a26 = " & Val(eyaz.eyazdll4.V_SIL(T26.Text)) & ","
            SQL = SQL & " a_a27 = " & Val(eyaz.eyazdll4.V_SIL(T27.Text)) & ", a_a28 = " & Val(eyaz.eyazdll4.V_SIL(T28.Text)) & ", a_a29 = " & Val(eyaz.eyazdll4.V_SIL(T29.Text)) & ", a_a30 = " & Val(eyaz.eyazdll4.V_SIL(T30.Text)) & ", a_a31 = " & Val(eyaz.eyazdll4.V_SIL(T31.Text)) & ", a_a32 = " & Val(eyaz.eyazdll4.V_SIL(T32.Text)) & ", a_a33 = " & Val(eyaz.eyazdll4.V_SIL(T33.Text)) & ", a_a34 = " & Val(eyaz.eyazdll4.V_SIL(T34.Text)) & ", a_a35 = " & Val(eyaz.eyazdll4.V_SIL(T35.Text)) & ", a_a36 = " & Val(eyaz.eyazdll4.V_SIL(T36.Text)) & ", a_a37 = " & Val(eyaz.eyazdll4.V_SIL(T37.Text)) & ", a_a38 = " & Val(eyaz.eyazdll4.V_SIL(T38.Text)) & ", a_a39 = " & Val(eyaz.eyazdll4.V_SIL(T39.Text)) & ","
            SQL = SQL & " a_a40 = " & Val(eyaz.eyazdll4.V_SIL(T40.Text)) & ", a_a41 = " & Val(eyaz.eyazdll4.V_SIL(T41.Text)) & ", a_a42 = " & Val(eyaz.eyazdll4.V_SIL(T42.Text)) & ", a_a43 = " & Val(eyaz.eyazdll4.V_SIL(T43.Text)) & ", a_a44 = " & Val(eyaz.eyazdll4.V_SIL(T44.Text)) & ", a_a45 = " & Val(eyaz.eyazdll4.V_SIL(T45.Text)) & ", a_a46 = " & Val(eyaz.eyazdll4.V_SIL(T46.Text)) & ", a_a47 = " & Val(eyaz.eyazdll4.V_SIL(T47.Text)) & ", a_a48 = " & Val(eyaz.eyazdll4.V_SIL(T48.Text)) & ", a_a49 = " & Val(eyaz.eyazdll4.V_SIL(T49.Text)) & ", a_a50 = " & Val(eyaz.eyazdll4.V_SIL(T50.Text)) & ", a_a51 = " & Val(eyaz.eyazdll4.V_SIL(T51.Text)) & ", a_a52 = " & Val(eyaz.eyazdll4.V_SIL(T52.Text)) & ","
            SQL = SQL & " a_a53 = " & Val(eyaz.eyazdll4.V_SIL(T53.Text)) & ", a_a54 = " & Val(eyaz.eyazdll4.V_SIL(T54.Text)) & ", a_a55 = " & Val(eyaz.eyazdll4.V_SIL(T55.Text)) & ", a_a56 = " & Val(eyaz.eyazdll4.V_SIL(T56.Text)) & ", a_a57 = " & Val(eyaz.eyazdll4.V_SIL(T57.Text)) & ", a_a58 = " & Val(eyaz.eyazdll4.V_SIL(T58.Text)) & ", a_a59 = " & Val(eyaz.eyazdll4.V_SIL(T59.Text)) & ", a_a60 = " & Val(eyaz.eyazdll4.V_SIL(T60.Text)) & ", a_a61 = " & Val(eyaz.eyazdll4.V_SIL(T61.Text)) & ", a_a62 = " & Val(eyaz.eyazdll4.V_SIL(T62.Text)) & ", a_a63 = " & Val(eyaz.eyazdll4.V_SIL(T63.Text)) & ", a_a64 = " & Val(eyaz.eyazdll4.V_SIL(T64.Text)) & ", a_a65 = " & Val(eyaz.eyazdll4.V_SIL(T65.Text)) & ","
            SQL = SQL & " a_a66 = " & Val(eyaz.eyazdll4.V_SIL(T66.Text)) & ", a_a67 = " & Val(eyaz.eyazdll4.V_SIL(T67.Text)) & ", a_a68 = " & Val(eyaz.eyazdll4.V_SIL(T68.Text)) & ", a_a69 = " & Val(eyaz.eyazdll4.V_SIL(T69.Text)) & ", a_a70 = " & Val(eyaz.eyazdll4.V_SIL(T70.Text)) & ", a_a71 = " & Val(eyaz.eyazdll4.V_SIL(T71.Text)) & ", a_a72 = " & Val(eyaz.eyazdll4.V_SIL(T72.Text)) & ", a_a73 = " & Val(eyaz.eyazdll4.V_SIL(T73.Text)) & ", a_a74 = " & Val(eyaz.eyazdll4.V_SIL(T74.Text)) & " , a_a75 = " & Val(eyaz.eyazdll4.V_SIL(T75.Text)) & ", a_a76 = " & Val(eyaz.eyazdll4.V_SIL(T76.Text)) & ", a_a77 = " & Val(eyaz.eyazdll4.V_SIL(T77.Text)) & ", a_a78 = " & Val(eyaz.eyazdll4.V_SIL(T78.Text)) & ","
            SQL = SQL & " a_a79 = " & Val(eyaz.eyazdll4.V_SIL(T79.Text)) & ", a_a80 = " & Val(eyaz.eyazdll4.V_SIL(T80.Text)) & ", a_a81 = " & Val(eyaz.eyazdll4.V_SIL(T81.Text)) & ", a_a82 = " & Val(eyaz.eyazdll4.V_SIL(T82.Text)) & ", a_a83 = " & Val(eyaz.eyazdll4.V_SIL(T83.Text)) & ", a_a84 = " & Val(eyaz.eyazdll4.V_SIL(T84.Text)) & ", a_a85 = " & Val(eyaz.eyazdll4.V_SIL(T85.Text)) & ", a_a86 = " & Val(eyaz.eyazdll4.V_SIL(T86.Text)) & ", a_a87 = " & Val(eyaz.eyazdll4.V_SIL(T87.Text)) & ", a_a88 = " & Val(eyaz.eyazdll4.V_SIL(T88.Text)) & ", a_a89 = " & Val(eyaz.eyazdll4.V_SIL(T89.Text)) & ", a_a90 = " & Val(eyaz.eyazdll4.V_SIL(T90.Text)) & ", a_a91 = " & Val(eyaz.eyazdll4.V_SIL(T91.Text)) & ","
            ' The column-to-control pairing here must match the INSERT, including the plain Val
            ' without V_SIL for the ko and to columns.
            SQL = SQL & " a_verda = N'" & SqlMetin(TextBox1.Text) & "', a_ililca = N'" & SqlMetin(TextBox2.Text) & "', a_a6ko = " & Val(T6_1.Text) & ", a_a8ko = " & Val(T8_1.Text) & ", a_a10ko = " & Val(T10_1.Text) & ", a_a12ko = " & Val(T12_1.Text) & ", a_a14ko = " & Val(T14_1.Text) & ", a_a14to = " & Val(T14_2.Text) & ", a_a16ko = " & Val(T16_1.Text) & ", a_a16to = " & Val(T16_2.Text) & ", a_a18ko = " & Val(T18_1.Text) & ","
            SQL = SQL & " a_a18to = " & Val(T18_2.Text) & ", a_a20ko = " & Val(T20_1.Text) & ", a_a20to = " & Val(T20_2.Text) & ", a_a46kno = N'" & SqlMetin(T46_1.Text) & "', a_a46kdvkno = N'" & SqlMetin(T46_2.Text) & "', a_a48kno = N'" & SqlMetin(T48_1.Text) & "', a_a48kdvkno = N'" & SqlMetin(T48_2.Text) & "', a_a50kno = N'" & SqlMetin(T50_1.Text) & "',"
            SQL = SQL & " a_a50kdvkno = N'" & SqlMetin(T50_2.Text) & "', a_a52kno = N'" & SqlMetin(T52_1.Text) & "', a_a52kdvkno = N'" & SqlMetin(T52_2.Text) & "', a_a54kno = N'" & SqlMetin(T54_1.Text) & "', a_a54kdvkno = N'" & SqlMetin(T54_2.Text) & "', a_a58kno = N'" & SqlMetin(T58_1.Text) & "', a_a58kdvkno = N'" & SqlMetin(T58_2.Text) & "',"
            SQL = SQL & " a_a60kno = N'" & SqlMetin(T60_1.Text) & "', a_a60kdvkno = N'" & SqlMetin(T60_2.Text) & "', a_a62kno = N'" & SqlMetin(T62_1.Text) & "', a_a62kdvkno = N'" & SqlMetin(T62_2.Text) & "', a_a64kno = N'" & SqlMetin(T64_1.Text) & "', a_a64kdvkno = N'" & SqlMetin(T64_2.Text) & "', a_a66kno = N'" & SqlMetin(T66_1.Text) & "',"
            SQL = SQL & " a_a66kdvkno = N'" & SqlMetin(T66_2.Text) & "', a_a70kno = N'" & SqlMetin(T70_1.Text) & "', a_a70kdvkno = N'" & SqlMetin(T70_2.Text) & "', a_a72kno = N'" & SqlMetin(T72_1.Text) & "', a_a72kdvkno = N'" & SqlMetin(T72_2.Text) & "', a_a74kno = N'" & SqlMetin(T74_1.Text) & "', a_a74kdvkno = N'" & SqlMetin(T74_2.Text) & "',"
            ' As in the insert, a_a84ko, a_a86ko and a_a88ko take the _2 boxes, and the b columns
            ' take the _1 boxes through V_SIL.
            SQL = SQL & " a_a76kno = N'" & SqlMetin(T76_1.Text) & "', a_a76kdvkno = N'" & SqlMetin(T76_2.Text) & "', a_a78kno = N'" & SqlMetin(T78_1.Text) & "', a_a78kdvkno = N'" & SqlMetin(T78_2.Text) & "', a_a84ko = " & Val(T84_2.Text) & ", a_a84b = " & Val(eyaz.eyazdll4.V_SIL(T84_1.Text)) & ", a_a86ko = " & Val(T86_2.Text) & ", a_a86b = " & Val(eyaz.eyazdll4.V_SIL(T86_1.Text)) & ", a_a88ko = " & Val(T88_2.Text) & ", a_a88b = " & Val(eyaz.eyazdll4.V_SIL(T88_1.Text)) & ","
            SQL = SQL & " a_beyanyok = N'" & beyok & "'"
            ' Same three-part key as the duplicate check. The type text is quoted through SqlMetin
            ' exactly as it was when inserted, so a row saved by this form is matched again.
            SQL = SQL & " WHERE (a_yil = " & Val(TextBox3.Text) & ") AND (a_tur = N'" & SqlMetin(ComboBox1.Text) & "') AND (a_donem = " & ComboBox2.SelectedValue & ")"
            ' Unlike the insert, this call passes only the statement, without the False argument.
            If eyaz.eyazdll4.SQL_KOS(SQL) = True Then
                eyaz.eyazdll4.SORU("İşlem Tamamlandı.", "Kayıt Başarılı Bir Şekilde Güncelleştirildi!!!", "T")
                B_KAYIT.Focus()
                Exit Sub
            Else
                ' On failure nothing on the form changes, and KKON stays in existing-record mode
                ' for another attempt.
                Exit Sub
            End If
        End If

    End Sub
End Class

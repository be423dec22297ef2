' Lists customers' special days that fall within a day-and-month range, can add birthdays, and
' copies the listed rows into an SMS queue table. Load sets up the grid columns, the branch
' selector and three filter combos, each starting on the "all" entry. Button2 builds one SQL query
' from those filters and binds the result to DGV1. When CheckBox2 is ticked and CheckBox1 is not,
' it also appends birthday rows for customers not already in the result. Button3 then reads the
' grid rather than the query, so it sends whatever Button2 last loaded.
Imports System.Drawing
Imports System.Windows.Forms
Public Class rapor_cariozelgun

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Dispose()
    End Sub
    Private Sub rapor_cariozelgun_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim A As String = ""
        Dim T As New DataTable
        Dim i As Long = 0

        TbTarih1.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH()
        TbTarih2.TextBox1.Text = eyaz.eyazdll4.TTAR.TARIH()
        TbTarih1.ENT_GIT = TbTarih2
        TbTarih2.ENT_GIT = Me.ComboBox1

        Dim Fnt As New Drawing.Font("Arial", 8, FontStyle.Bold)
        ' The fourth argument of each column matches a field name in Button2's query, which lets
        ' the table bind directly to the grid, and Button3 reads cells back by these same names.
        DGV1.X_Kolon_Ekle("T", 0, "Cari Id", "a_mus_id", 0, 10, , , , , , Color.WhiteSmoke, Color.Blue, , Fnt)
        DGV1.X_Kolon_Ekle("T", 1, "Müşteri Adı", "a_adi", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 2, "Cep Telefonu", "a_fgsm", 90, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 3, "Tarih", "a_tarih", 100, 10, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 4, "Özel Gün", "a_tip", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 5, "Açıklama", "a_aciklama", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 6, "Notlar", "a_not", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 7, "Adres 1", "a_fadres1", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 8, "Adres 2", "a_fadres2", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Kolon_Ekle("T", 9, "Adres 3", "a_fadres3", 100, 50, , , , True, True, Color.WhiteSmoke, Color.DimGray, , Fnt)
        DGV1.X_Tasarim_Yukle()

        genel.CbM_Sube_Doldur(CbM_Sube, CLng(Val(eyaz.eyazdll4.KUL.KOD)), True, CB_IS_SUBE, True)

        'ÖZEL GÜNLER
        A = ""
        ' The three combos are filled the same way: the "all" entry first, then the names in
        ' alphabetical order. Index 0 is selected so that Button2 adds no filter for a combo until
        ' the user picks a name; with an empty table, only the "all" entry is listed.
        A = "Select a_adi"
        A &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "ozelguntan"
        A &= " ORDER BY a_adi"
        T = eyaz.eyazdll4.SQL_TABLO(A, "T")
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(eyaz.eyazdll4.XL_Tumu)
        i = 0
        While i <= T.Rows.Count - 1
            ComboBox1.Items.Add(eyaz.eyazdll4.NULA(T, i, "a_adi"))
            i += 1
        End While

        ComboBox1.SelectedIndex = 0
        'HESAP TÜRÜ
        A = ""
        A = "Select a_adi"
        A &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "cariht"
        A &= " ORDER BY a_adi"
        T = eyaz.eyazdll4.SQL_TABLO(A, "T")
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(eyaz.eyazdll4.XL_Tumu)
        i = 0
        While i <= T.Rows.Count - 1
            ComboBox2.Items.Add(eyaz.eyazdll4.NULA(T, i, "a_adi"))
            i += 1
        End While
        ComboBox2.SelectedIndex = 0
        'GRUP TÜRÜ
        A = ""
        A = "Select a_adi"
        A &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "carihg"
        A &= " ORDER BY a_adi"
        T = eyaz.eyazdll4.SQL_TABLO(A, "T")
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(eyaz.eyazdll4.XL_Tumu)
        i = 0
        While i <= T.Rows.Count - 1
            ComboBox3.Items.Add(eyaz.eyazdll4.NULA(T, i, "a_adi"))
            i += 1
        End While
        ComboBox3.SelectedIndex = 0

        Me.Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim A As String = ""
        Dim T As New DataTable
        Dim T2 As New DataTable
        Dim S1 As Integer = 0
        Dim S2 As Integer = 0
        Dim AYN As Boolean = False

        Dim Gun1 As Long = 0
        Dim Ay1 As Long = 0
        Dim Gun2 As Long = 0
        Dim Ay2 As Long = 0

        ' Only the day and the month are taken from each box, so the year is ignored and the range
        ' matches the same dates in every year.
        Gun1 = eyaz.eyazdll4.TTAR.S_GUN(TbTarih1.TextBox1.Text)
        Ay1 = eyaz.eyazdll4.TTAR.S_AY(TbTarih1.TextBox1.Text)
        Gun2 = eyaz.eyazdll4.TTAR.S_GUN(TbTarih2.TextBox1.Text)
        Ay2 = eyaz.eyazdll4.TTAR.S_AY(TbTarih2.TextBox1.Text)


        ' Paired with the restore at the end of the method, which resets the busy state and
        ' re-enables the button after the grid has been filled.
        eyaz.eyazdll4.FARE(Me, 1)
        Button2.Enabled = False

        A = ""
        A = "SELECT " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_mus_id, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_adi, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_sira, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_aciklama, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_not, "
        A &= " " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_tarih, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_gun, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_ay, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_yil, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_uyari, " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_tip, "
        A &= " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_htur, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_hgrp, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_fgsm,"
        A &= " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_fadres1," & eyaz.eyazdll4.KUL.tfrm & "cari.a_fadres2," & eyaz.eyazdll4.KUL.tfrm & "cari.a_fadres3"
        ' The right outer join keeps every customer even when no special-day row joins. Such
        ' customers pass the filter only when CheckBox1 is ticked and ComboBox1 is on "all",
        ' because any comparison on the null special-day columns is never true.
        A &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "ozelgun RIGHT OUTER JOIN"
        A &= " " & eyaz.eyazdll4.KUL.tfrm & "cari ON " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_mus_id = " & eyaz.eyazdll4.KUL.tfrm & "cari.a_id"
        A &= " WHERE (NOT (" & eyaz.eyazdll4.KUL.tfrm & "cari.a_id IS NULL))"
        ' With branches selected, customers in those branches or with no branch match. With none
        ' selected, only customers with no branch match.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            A &= " AND (" & eyaz.eyazdll4.KUL.tfrm & "cari.a_subeid IN( " & CbM_Sube.X_Secilenler("ID") & ") OR " & eyaz.eyazdll4.KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            A &= " AND (" & eyaz.eyazdll4.KUL.tfrm & "cari.a_subeid IS NULL)"
        End If

        ' Single quotes in the chosen text are doubled so it stays one N'...' Unicode literal
        ' inside the query.
        If ComboBox1.Text <> eyaz.eyazdll4.XL_Tumu Then A &= " AND (" & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_tip = N'" & Replace(ComboBox1.Text, "'", "''") & "') "
        If CheckBox1.Checked = False Then
            ' The day and the month are compared together as one range, taken from the two date
            ' boxes.
            A &= " AND " & AyGunKosul("(" & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_ay * 100 + " & eyaz.eyazdll4.KUL.tfrm & "ozelgun.a_gun)", Ay1 * 100 + Gun1, Ay2 * 100 + Gun2)
        End If
        If ComboBox2.Text <> eyaz.eyazdll4.XL_Tumu Then A &= " AND (" & eyaz.eyazdll4.KUL.tfrm & "cari.a_htur = N'" & Replace(ComboBox2.Text, "'", "''") & "')"
        If ComboBox3.Text <> eyaz.eyazdll4.XL_Tumu Then A &= " AND (" & eyaz.eyazdll4.KUL.tfrm & "cari.a_hgrp = N'" & Replace(ComboBox3.Text, "'", "''") & "')"
        T = eyaz.eyazdll4.SQL_TABLO(A, "TABLO", False)

        ' Birthdays are added only while the date range is in force, and they use the same
        ' wrap-aware range built from Kimlik.a_dogtar.
        If CheckBox2.Checked = True And CheckBox1.Checked = False Then


            A = ""
            A = "SELECT Cari.a_id, Cari.a_adi, Cari.a_fgsm, Kimlik.a_tur, Kimlik.a_dogtar, MONTH(Kimlik.a_dogtar) AS AY, DAY(Kimlik.a_dogtar) AS GUN"
            A &= " FROM "
            A &= " " & eyaz.eyazdll4.KUL.tfrm & "cari AS Cari INNER JOIN"
            A &= " " & eyaz.eyazdll4.KUL.tfrm & "kimlik AS Kimlik ON Cari.a_id = Kimlik.a_id"
            A &= " WHERE (Kimlik.a_tur = 2) AND " & AyGunKosul("(MONTH(Kimlik.a_dogtar) * 100 + DAY(Kimlik.a_dogtar))", Ay1 * 100 + Gun1, Ay2 * 100 + Gun2)
            If CbM_Sube.X_Secilenler("ID") <> "" Then
                A &= " AND (Cari.a_subeid IN( " & CbM_Sube.X_Secilenler("ID") & ") OR Cari.a_subeid IS NULL )"
            Else
                A &= " AND (Cari.a_subeid IS NULL)"
            End If

            T2 = eyaz.eyazdll4.SQL_TABLO(A, "TABLO", True, True, True)


            ' Each birthday row is checked against every row of T by customer id. A customer who
            ' already has any special-day row in the result gets no birthday row. Rows added
            ' during this loop are checked too, so a customer repeated in T2 is added only once.
            S1 = 0
            While S1 <= T2.Rows.Count - 1
                AYN = False
                S2 = 0
                Do While S2 <= T.Rows.Count - 1
                    If eyaz.eyazdll4.NULN(T2, S1, "a_id") = eyaz.eyazdll4.NULN(T, S2, "a_mus_id") Then
                        AYN = True
                        Exit Do
                    End If
                    S2 = S2 + 1
                Loop
                If AYN = False Then
                    ' Only the listed columns are set, and the others stay null. a_tarih receives
                    ' the birth date text as NULA returns it.
                    T.Rows.Add()
                    T.Rows(T.Rows.Count - 1).Item("a_mus_id") = eyaz.eyazdll4.NULN(T2, S1, "a_id")
                    T.Rows(T.Rows.Count - 1).Item("a_adi") = eyaz.eyazdll4.NULA(T2, S1, "a_adi")
                    T.Rows(T.Rows.Count - 1).Item("a_fgsm") = eyaz.eyazdll4.NULA(T2, S1, "a_fgsm")
                    T.Rows(T.Rows.Count - 1).Item("a_tarih") = eyaz.eyazdll4.NULA(T2, S1, "a_dogtar")
                    T.Rows(T.Rows.Count - 1).Item("a_tip") = "DOĞUM GÜNÜ"
                    T.Rows(T.Rows.Count - 1).Item("a_aciklama") = ""
                    T.Rows(T.Rows.Count - 1).Item("a_not") = ""
                End If
                S1 += 1
            End While
        End If



        DGV1.DataSource = T
        ' The count includes any birthday rows added above.
        Label8.Text = CStr(T.Rows.Count)
        eyaz.eyazdll4.FARE(Me, 0)
        Button2.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim i As Integer = 0
        Dim ADI As String = ""
        Dim GSM As String = ""
        Dim KOD As String = ""
        Dim SQL As String = ""

        SQL = ""
        ' The current user's queue is cleared first, so each run replaces the earlier rows instead
        ' of adding to them.
        SQL = "DELETE  tbl_smsgon"
        SQL &= " WHERE a_kulid=" & eyaz.eyazdll4.KUL.KOD
        eyaz.eyazdll4.SQL_KOS(SQL, False)

        ' A grid row with an empty phone or an empty name is skipped. Other rows each become one
        ' insert, in grid order.
        For i = 0 To DGV1.RowCount - 1
            If DGV1.X_NULA(i, "a_fgsm") <> "" Then GSM = DGV1.X_NULA(i, "a_fgsm") Else Continue For
            If DGV1.X_NULA(i, "a_adi") <> "" Then ADI = DGV1.X_NULA(i, "a_adi") Else Continue For

            SQL = ""
            SQL = "INSERT INTO tbl_smsgon"
            SQL &= " (a_kulid, a_kod, a_adi, a_gsm, a_tarih, a_ozelgun)"
            SQL &= " VALUES (" & eyaz.eyazdll4.KUL.KOD & ", N'" & KOD & "', N'" & Replace(ADI, "'", "''") & "', N'" & Replace(GSM, "'", "''") & "', "
            ' The date text is cut to its first 10 characters and the type to 50 before quotes are
            ' doubled. This keeps each value a single literal of bounded length.
            SQL &= "  N'" & Replace(Mid(DGV1.X_NULA(i, "a_tarih"), 1, 10), "'", "''") & "', "
            SQL &= "  N'" & Replace(Mid(DGV1.X_NULA(i, "a_tip"), 1, 50), "'", "''") & "')"
            eyaz.eyazdll4.SQL_KOS(SQL)
        Next
        eyaz.eyazdll4.SORU("Dikkat!!!", "Mesajlar Oluşturuldu!!SMS Modülünden gönderebilirsiniz.", "T")
    End Sub

    ''' <summary>
    ''' Builds the SQL condition for a range of month*100+day values; when the range crosses the
    ''' year end, it splits into two open-ended parts. For example, 15 December to 10 January gives
    ''' K1=1215 and K2=110. Since K1 &gt; K2, the result is "expr &gt;= 1215 OR expr &lt;= 110",
    ''' which covers 1215–1231 and 101–110. When K1 &lt;= K2, a plain BETWEEN is enough, for example
    ''' 314 to 420.
    ''' </summary>
    Private Function AyGunKosul(ByVal Ifade As String, ByVal K1 As Long, ByVal K2 As Long) As String
        If K1 <= K2 Then Return "(" & Ifade & " BETWEEN " & CStr(K1) & " AND " & CStr(K2) & ")"
        Return "(" & Ifade & " >= " & CStr(K1) & " OR " & Ifade & " <= " & CStr(K2) & ")"
    End Function

    Private Sub DG1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    ''' <summary>
    ''' Ticking CheckBox1 drops the date range in Button2, so the birthday option, which depends on
    ''' that range, is also unticked and disabled. Unticking it restores both boxes.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TbTarih1.TextBox1.Enabled = False
            CheckBox2.Checked = False
            CheckBox2.Enabled = False
        ElseIf CheckBox1.Checked = False Then
            TbTarih1.TextBox1.Enabled = True
            CheckBox2.Enabled = True
        Else
        End If
    End Sub
End Class

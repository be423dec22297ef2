' A form that lists active personnel for a chosen year and month with their monthly accrual rows
' (a_tur = 1 in perhak) and lets the user fill the amount column. The amount can come from salary,
' from timesheet hours, from finalized payroll net pay, or from per-person stored procedures shown
' in a detail panel. Saving rewrites the whole month: it deletes that month's rows and inserts one
' row per grid row. Every query reads the year from TextBox1 and the month from the first two
' characters of ComboBox1's text. The Load handler must build the grid columns before it selects a
' month, because the selection triggers the first load.
Imports DevExpress.Utils
Imports eyaz.eyazdll4
Imports eyaz
Public Class p_hakedis
    ''' <summary>
    ''' The field names given here (a_tarih, a_id, a_adi, a_maas, a_tutar, a_aciklama) must match
    ''' the aliases in Button2's SELECT and the names that the other handlers read and write with
    ''' X_NUL* and SetRowCellValue.
    ''' </summary>
    Public Sub Grid1_Olustur()
        Dim tempfont As New Font("Arial", 8, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("TAR", 0, "Tarih", "a_tarih", 100, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("T", 1, "Per.Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("T", 2, "Per.Kodu", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("T", 3, "Per.Adı", "a_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("T", 4, "Maaşı", "a_maas", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("HM", 5, "Tahakkuk", "a_tutar", 100, 20, "0", "##,##0.#0", 4, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Kolon_Ekle("T", 6, "Açıklama", "a_aciklama", 100, 20, "0", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, tempfont)
        XGrid1.X_Tasarim_Yukle()
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The tag is set to "1" before Dispose, so it is already in place when the form is torn
        ' down.
        Button8.Tag = "1"
        Me.Dispose()
    End Sub

    Private Sub p_hakedis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid1_Olustur()
        ComboBox1.Items.Clear()
        ' Each label goes through Sozlukde_Bul with L_LISAN, but every later query takes the month
        ' number from Mid(text, 1, 2), so each entry must keep its two-digit prefix.
        ComboBox1.Items.Add(Sozlukde_Bul("01 Ocak", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("02 Şubat", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("03 Mart", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("04 Nisan", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("05 Mayıs", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("06 Haziran", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("07 Temmuz", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("08 Agustos", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("09 Eylül", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("10 Ekim", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("11 Kasım", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("12 Aralık", L_LISAN))
        TextBox1.Text = TTAR.SENE(TTAR.TARIH)
        ' After Items.Clear the index is -1, so setting it raises SelectedIndexChanged and loads
        ' the grid. For example, month 3 gives index 2, which is the "03 Mart" entry.
        ComboBox1.SelectedIndex = TTAR.AY(TTAR.TARIH) - 1
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Loads the grid for the selected month. The left join keeps every active employee, even one
    ''' with no accrual in the month; such a row has a null a_tarih and a null amount.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Sorgu As String
        Dim myTable As New DataTable
        Dim Kayitsayisi As Long = 0
        Dim Ntarih As String = ""
        Sorgu = "SELECT Hak_Edis.a_tarih, personel.a_id, personel.a_kod, personel.a_adi, personel.a_maas, Hak_Edis.a_tutar,Hak_Edis.a_aciklama"
        Sorgu = Sorgu & " FROM "
        Sorgu = Sorgu & " " & KUL.tfrm & "personel AS personel LEFT OUTER JOIN"
        Sorgu = Sorgu & " ("
        Sorgu = Sorgu & " SELECT     a_pid, a_tarih, a_tutar,a_aciklama"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "perhak"
        Sorgu = Sorgu & " WHERE  (a_tur = 1) AND (YEAR(a_tarih) = " & Val(TextBox1.Text) & ") AND (MONTH(a_tarih) = " & Val(Mid(ComboBox1.Text, 1, 2)) & ")"
        Sorgu = Sorgu & " ) AS Hak_Edis ON personel.a_id = Hak_Edis.a_pid"
        Sorgu = Sorgu & " WHERE  (personel.a_statu = N'" & XL_Aktif & "')"
        ' Limits the list to staff whose a_igtar falls before the last day of the month. For
        ' months below 10 a zero is inserted, so March 2024 builds the day from AY_SONU_BUL
        ' followed by ".03.2024" before TR2UK. Because the comparison is strict, a date equal to
        ' that day is excluded.
        If Val(Mid(ComboBox1.Text, 1, 2)) < 10 Then
            Sorgu = Sorgu & " AND personel.a_igtar <'" & TTAR.TR2UK(TTAR.AY_SONU_BUL(Val(Mid(ComboBox1.Text, 1, 2)), TextBox1.Text) & ".0" & Val(Mid(ComboBox1.Text, 1, 2)) & "." & Val(TextBox1.Text)) & "'"
        Else
            Sorgu = Sorgu & " AND personel.a_igtar <'" & TTAR.TR2UK(TTAR.AY_SONU_BUL(Val(Mid(ComboBox1.Text, 1, 2)), TextBox1.Text) & "." & Val(Mid(ComboBox1.Text, 1, 2)) & "." & Val(TextBox1.Text)) & "'"
        End If
        Sorgu = Sorgu & " ORDER BY personel.a_adi"
        myTable = SQL_TABLO(Sorgu, "T", False, True, False)
        XGrid1.DataSource = myTable
        ' Rows without a saved accrual get the first of the month, for example "01.03.2024". This
        ' lets Button1's year and month checks accept them.
        For Kayitsayisi = 0 To XGrid1.RowCount - 1
            Ntarih = XGrid1.X_NULA(Kayitsayisi, "a_tarih")
            If Ntarih = "" Then
                Ntarih = "01." & Mid(ComboBox1.Text, 1, 2) & "." & Val(TextBox1.Text)
                XGrid1.GridView1.SetRowCellValue(Kayitsayisi, "a_tarih", CDate(Ntarih))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Overwrites every row's amount with its salary and replaces whatever was loaded or typed.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim Kayitsayisi As Long = 0
        For Kayitsayisi = 0 To XGrid1.RowCount - 1
            XGrid1.GridView1.SetRowCellValue(Kayitsayisi, "a_tutar", XGrid1.X_NULD(Kayitsayisi, "a_maas"))
        Next
    End Sub

    ''' <summary>
    ''' Saves the grid. Every row's date is checked first; the method stops at the first row whose
    ''' year or month differs from the selection and reports it with a 1-based row number.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Sorgu As String = ""
        Dim myTable As New DataTable
        Dim Kayitsayisi As Long = 0
        Dim Ntarih As String = ""
        Dim Id As Long = 0
        For Kayitsayisi = 0 To XGrid1.RowCount - 1
            Ntarih = XGrid1.X_NULA(Kayitsayisi, "a_tarih")
            If Not (Year(CDate(Ntarih)) = Val(TextBox1.Text)) Then
                MKUTU("Satır : " & Kayitsayisi + 1 & " Adı : " & XGrid1.X_NULA(Kayitsayisi, "a_adi") & " Personelinin Taakkuk Tarihi (Yılı) Hatalı.", "T", "Uyarı")
                Exit Sub
            End If
            If Not (Month(CDate(Ntarih)) = Val(Mid(ComboBox1.Text, 1, 2))) Then
                MKUTU("Satır : " & Kayitsayisi + 1 & " Adı : " & XGrid1.X_NULA(Kayitsayisi, "a_adi") & " Personelinin Taakkuk Tarihi (Ayı) Hatalı.", "T", "Uyarı")
                Exit Sub
            End If
        Next

        Ntarih = "01." & Mid(ComboBox1.Text, 1, 2) & "." & Val(TextBox1.Text)

        Sorgu = ""
        ' Removes every type-1 row of the month, whoever it belongs to, so the loop below rebuilds
        ' the month from the grid rows alone.
        Sorgu = "DELETE FROM " & KUL.tfrm & "perhak"
        Sorgu = Sorgu & " WHERE (a_tur = 1) "
        Sorgu = Sorgu & " AND (YEAR(a_tarih) = " & Val(TextBox1.Text) & ")"
        Sorgu = Sorgu & " AND (MONTH(a_tarih) = " & Val(Mid(ComboBox1.Text, 1, 2)) & ")"
        SQL_KOS(Sorgu, False)
        Sorgu = ""
        ' New ids continue from the highest type-1 a_id. For example, if the maximum is 40, the
        ' rows get 41, 42 and so on, with one increment per inserted row.
        Sorgu = "SELECT  MAX(a_id) AS EBID"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "perhak"
        Sorgu = Sorgu & " WHERE(a_tur = 1)"
        myTable = SQL_TABLO(Sorgu, "T", False, False, False)
        Id = NULN(myTable, 0, "EBID") + 1


        For Kayitsayisi = 0 To XGrid1.RowCount - 1
            Ntarih = XGrid1.X_NULA(Kayitsayisi, "a_tarih")
            If Ntarih = "" Then
                Ntarih = "01." & Mid(ComboBox1.Text, 1, 2) & "." & Val(TextBox1.Text)
            End If
            Sorgu = ""
            Sorgu = "INSERT INTO " & KUL.tfrm & "perhak"
            Sorgu = Sorgu & " (a_tur, a_id, a_pid, a_tarih, a_aciklama, a_tutar)"
            Sorgu = Sorgu & " VALUES "
            Sorgu = Sorgu & " ( "
            Sorgu = Sorgu & " 1, "
            Sorgu = Sorgu & " " & Id & ", "
            Sorgu = Sorgu & " " & XGrid1.X_NULN(Kayitsayisi, "a_id") & ", "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(Ntarih) & "', "
            ' A blank description is replaced by "Maaş Tahakkuku", the date and the person's name.
            ' Single quotes in the text are doubled so they stay inside the N'...' literal.
            If XGrid1.X_NULA(Kayitsayisi, "a_aciklama") <> "" Then
                Sorgu = Sorgu & " N'" & XGrid1.X_NULA(Kayitsayisi, "a_aciklama").Replace("'", "''") & "', "
            Else
                Sorgu = Sorgu & " N'Maaş Tahakkuku " & Ntarih & " " & XGrid1.X_NULA(Kayitsayisi, "a_adi").Replace("'", "''") & "', "
            End If

            Sorgu = Sorgu & " " & XGrid1.X_NULD(Kayitsayisi, "a_tutar") & ""
            Sorgu = Sorgu & " )"
            SQL_KOS(Sorgu, False)
            Id = Id + 1
        Next
        SORU("Bilgi", "Kayıt Tamamlandı", "T")
        TextBox1.Focus()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Every month change reloads the grid from the database, so unsaved edits in the amount
        ' column are lost.
        Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Runs a per-person pay calculation from the start date to the month's last day, gathers one
    ''' result row per person, and shows the rows in a docked detail control.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim Id As Long = 0
        Dim Sorgu As String = ""
        Dim myTable As New DataTable
        Dim toplam_gun As Double = 0
        Dim normal_calisma_saati As Double = 0
        Dim Ay As String = ""
        Dim Sene As String = ""
        Dim Sonsene As String = ""
        Dim Calisan_gun As Double = 0
        Dim Calisilan_saat As Double = 0
        If XGrid1.RowCount <= 0 Then Exit Sub
        Sene = TextBox1.Text
        ' Each listed label maps to the same two digits that its prefix already holds. The Else
        ' branch covers translated labels by taking those two characters directly.
        Select Case ComboBox1.Text
            Case Is = "01 Ocak" : Ay = "01"
            Case Is = "02 Şubat" : Ay = "02"
            Case Is = "03 Mart" : Ay = "03"
            Case Is = "04 Nisan" : Ay = "04"
            Case Is = "05 Mayıs" : Ay = "05"
            Case Is = "06 Haziran" : Ay = "06"
            Case Is = "07 Temmuz" : Ay = "07"
            Case Is = "08 Agustos" : Ay = "08"
            Case Is = "09 Eylül" : Ay = "09"
            Case Is = "10 Ekim" : Ay = "10"
            Case Is = "11 Kasım" : Ay = "11"
            Case Is = "12 Aralık" : Ay = "12"
            Case Else : Ay = Mid(ComboBox1.Text, 1, 2)
        End Select
        ' Sene and Ay are strings here and are converted to the Integer parameters, so "02"
        ' becomes 2.
        Sonsene = TTAR.TR2UK(SonGunBul(Sene, Ay, 2))
        Dim NTAR As String = ""
        ' Id is still 0 at this point, so the first grid row's date becomes the start date for
        ' every person in the loop.
        NTAR = XGrid1.X_NULA(Id, "a_tarih")
        If Trim(NTAR) = "" Then NTAR = "01." & Ay & "." & Sene
        FARE(Me, 1)
        ' Calling the hourly procedure with PERID -1000 and then clearing the rows leaves an empty
        ' table with the procedure's result columns. Rows from the calls below are added by
        ' ItemArray, which needs the same column layout.
        myTable = SQL_TABLO("EXEC dbo.MAASHESABISAATLIKtbl_001_ @PERID=-1000,@ILKTAR='01.01.2000',@SONTAR='01.01.2000'".Replace("tbl_001_", KUL.tfrm))
        myTable.Rows.Clear()
        For Id = 0 To XGrid1.RowCount - 1
            ' Each batch chooses a procedure from the person's a_saathesapyontem value: 1 runs the
            ' monthly one, and 2 or any other value, including NULL, runs the hourly one. Every
            ' tbl_001_ is replaced with KUL.tfrm before the batch is sent.
            Sorgu = " DECLARE @BASTAR DATE='" & TTAR.TR2UK(NTAR) & "'"
            Sorgu = Sorgu & "	DECLARE @BITTAR DATE='" & Sonsene & "'"
            Sorgu = Sorgu & "	DECLARE @PID INT=" & XGrid1.X_NULN(Id, "a_id").ToString
            Sorgu = Sorgu & " DECLARE @YONTEM INT = (SELECT a_saathesapyontem FROM tbl_001_personel where a_id=@PID)"
            Sorgu = Sorgu & " IF @YONTEM=1 BEGIN"
            Sorgu = Sorgu & " EXEC dbo.MAASHESABIAYLIKtbl_001_ @PERID=@PID,@ILKTAR=@BASTAR,@SONTAR=@BITTAR"
            Sorgu = Sorgu & " END ELSE IF @YONTEM=2 BEGIN"
            Sorgu = Sorgu & " EXEC dbo.MAASHESABISAATLIKtbl_001_ @PERID=@PID,@ILKTAR=@BASTAR,@SONTAR=@BITTAR"
            Sorgu = Sorgu & " END ELSE BEGIN"
            Sorgu = Sorgu & " EXEC dbo.MAASHESABISAATLIKtbl_001_ @PERID=@PID,@ILKTAR=@BASTAR,@SONTAR=@BITTAR"
            Sorgu = Sorgu & " End"
            Dim myTable2 As DataTable = SQL_TABLO_2005(Sorgu.Replace("tbl_001_", KUL.tfrm))
            ' Only the first result row is kept, and only when both PADI and PKOD are non-null.
            ' Other people are left out of the detail table.
            If Not IsDBNull(myTable2.Rows(0).Item("PADI")) And Not IsDBNull(myTable2.Rows(0).Item("PKOD")) Then
                myTable.Rows.Add(myTable2.Rows(0).ItemArray)
            End If
        Next
        ' The detail control receives this grid and the gathered table, then fills the form on top
        ' of the other controls. FARE is set back to 0 after it is shown.
        Dim Tablogrid = New p_hakedispdksdet(Me.XGrid1, myTable)
        Me.Controls.Add(Tablogrid)
        Tablogrid.Dock = DockStyle.Fill
        Tablogrid.Show()
        Tablogrid.BringToFront()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Returns the last day of the month as dd.MM.yyyy. February is 28 or 29 by year, tur is not used, and
    ''' a month outside 1–12 returns an empty string.
    ''' </summary>
    Private Function SonGunBul(ByVal sene As Integer, ByVal ay As Integer, ByVal tur As Byte) As String
        Dim deger As String = ""

        Select Case ay
            Case Is = 1
                deger = "31.01." & sene
            Case Is = 2
                deger = DateTime.DaysInMonth(sene, 2) & ".02." & sene
            Case Is = 3
                deger = "31.03." & sene
            Case Is = 4
                deger = "30.04." & sene
            Case Is = 5
                deger = "31.05." & sene
            Case Is = 6
                deger = "30.06." & sene
            Case Is = 7
                deger = "31.07." & sene
            Case Is = 8
                deger = "31.08." & sene
            Case Is = 9
                deger = "30.09." & sene
            Case Is = 10
                deger = "31.10." & sene
            Case Is = 11
                deger = "30.11." & sene
            Case Is = 12
                deger = "31.12." & sene
        End Select
        Return deger
    End Function
    ''' <summary>
    ''' Sets each row's amount from the timesheet as normal hours × hourly rate + overtime hours ×
    ''' overtime rate. For example, 160 × 50 + 10 × 75 = 8750. The table prefix here is KUL.tper,
    ''' not KUL.tfrm.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim Sorgu As String = ""
        Dim myTable = New DataTable
        Dim p As Long = 0

        For p = 0 To XGrid1.RowCount - 1

            Sorgu = ""
            ' The query runs once per grid row, and NULD reads only its first result row.
            Sorgu = Sorgu & " SELECT     a_yil, a_ay, a_personel, a_calsaat * a_calucret + a_messaat * a_mesucret AS maas"
            Sorgu = Sorgu & " FROM " & KUL.tper & "puantaj"
            Sorgu = Sorgu & " WHERE (a_yil = " & Val(TextBox1.Text) & ") AND (a_ay = " & Val(Mid(ComboBox1.Text, 1, 2)) & ") AND (a_personel = " & XGrid1.X_NULN(p, "a_id") & ")"

            myTable = SQL_TABLO(Sorgu, "T", False, False, False)
            XGrid1.GridView1.SetRowCellValue(p, "a_tutar", NULD(myTable, 0, "maas"))

        Next
    End Sub
    ''' <summary>
    ''' Sets each row's amount to the net pay of a payroll row that is marked final (a_kesin = 1)
    ''' for the selected year and month.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim Sorgu As String = ""
        Dim myTable = New DataTable
        Dim p As Long = 0

        For p = 0 To XGrid1.RowCount - 1

            Sorgu = ""
            Sorgu = "SELECT        Bordro.a_net"
            Sorgu = Sorgu & " FROM  " & KUL.tfrm & "IK_Bordro AS Bordro INNER JOIN"
            Sorgu = Sorgu & " " & KUL.tfrm & "IK_personel AS Personel ON Bordro.a_perid = Personel.a_id"
            Sorgu = Sorgu & " WHERE (Bordro.a_yil = " & Val(TextBox1.Text) & ") AND (Bordro.a_ay = " & Val(Mid(ComboBox1.Text, 1, 2)) & ")"
            ' The grid's a_id is matched against IK_personel.a_tsetperid, not against
            ' IK_personel's own id. The payroll row is linked to the person through
            ' Bordro.a_perid.
            Sorgu = Sorgu & " AND (Personel.a_tsetperid = " & XGrid1.X_NULN(p, "a_id") & ") AND (Bordro.a_kesin=1)"

            myTable = SQL_TABLO(Sorgu, "T", False, False, False)
            XGrid1.GridView1.SetRowCellValue(p, "a_tutar", NULD(myTable, 0, "a_net"))

        Next
    End Sub
End Class

' Keeps the connection settings of an external attendance database and imports its entry and exit
' records into the local personelgiriscikis table. The settings are stored as one row in the
' perkonpdks table. ekrandoldur copies that row into the four text boxes, and saving deletes and
' reinserts the row in the same batch as that read. btnAktar_Click reads records from the source
' picked by RB_Perkon or RB_Perkotek and turns each record into a SELECT ... UNION ALL list. It
' then sends one batch that can delete overlapping records and then inserts the new ones. After a
' RB_Perkotek import it also derives shortfall and excess hours and stores them in
' IK_personeleksikfazla.
Imports eyaz.eyazdll4
Imports MySql.Data.MySqlClient
Imports System.Globalization
Public Class PDKStanim

    ''' <summary>
    ''' Quotes a value as a SQL string literal by doubling embedded single quotes, using invariant
    ''' culture so numbers and dates don't take the user's locale; for example O'Neil becomes
    ''' 'O''Neil'.
    ''' </summary>
    Private Shared Function SqlMetni(ByVal deger As Object) As String
        Return "'" & Convert.ToString(deger, CultureInfo.InvariantCulture).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Forces a value through Int64 so only digits reach the SQL text; Convert.ToInt64 rounds
    ''' fractional input (12.7 gives 13) and throws on text that isn't a number.
    ''' </summary>
    Private Shared Function SqlSayi(ByVal deger As Object) As String
        Return Convert.ToInt64(deger, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Any batch passed in runs before the settings SELECT in the same SQL_TABLO call, so the save
    ''' button can write and reload in one round trip. The boxes are filled only when exactly one
    ''' row comes back.
    ''' </summary>
    Private Sub ekrandoldur(Optional ByVal SQ As String = "")
        SQ = SQ & " SELECT a_datasource,a_initialcatalog,a_password,a_userid FROM " & KUL.tfrm & "perkonpdks"

        db_create()
        Dim DT As DataTable = SQL_TABLO(SQ)
        ' With zero rows or several rows, the text boxes keep whatever they already hold.
        If DT.Rows.Count = 1 Then
            TmDataSource.Metin.Text = NULA(DT, 0, "a_datasource")
            TmCatalog.Metin.Text = NULA(DT, 0, "a_initialcatalog")
            TmUserID.Metin.Text = NULA(DT, 0, "a_userid")
            TmPassword.Metin.Text = NULA(DT, 0, "a_password")
        End If
    End Sub

    Private Sub btnKaydetPpdks_Click(sender As Object, e As EventArgs) Handles btnKaydetPpdks.Click
        If String.IsNullOrWhiteSpace(TmDataSource.TText) Or String.IsNullOrWhiteSpace(TmCatalog.TText) Or String.IsNullOrWhiteSpace(TmPassword.TText) Or String.IsNullOrWhiteSpace(TmUserID.TText) Then
            MKUTU("Lütfen tüm alanları doldurunuz.", "T", "UYARI")
            Exit Sub
        End If
        ' Deleting every row before the insert keeps the table at one row, which is the only case
        ' ekrandoldur loads.
        Dim SQ = " DELETE FROM " & KUL.tfrm & "perkonpdks"
        SQ = SQ & " INSERT INTO " & KUL.tfrm & "perkonpdks (a_datasource,a_initialcatalog,a_password,a_userid) "
        ' Values are trimmed and their single quotes doubled. The password is stored as the typed
        ' text.
        SQ = SQ & " VALUES ('" & TmDataSource.TText.Trim.Replace("'", "''") & "','" & TmCatalog.TText.Trim.Replace("'", "''") & "','" & TmPassword.TText.Trim.Replace("'", "''") & "','" & TmUserID.TText.Trim.Replace("'", "''") & "') "
        ekrandoldur(SQ)
        MKUTU("Kayıt tamamlandı", "T", "BİLGİ")
    End Sub

    Private Sub PDKStanim_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both ends of the import range start at today, so a default import covers a single day.
        TbTarih1.Deger_Ata(Date.Now.ToShortDateString)
        TbTarih2.Deger_Ata(Date.Now.ToShortDateString)
        ekrandoldur()
    End Sub

    Private Sub btnKapatPpdks_Click(sender As Object, e As EventArgs) Handles btnKapatPpdks.Click
        Me.Close()
    End Sub

    Private Sub btnAktar_Click(sender As Object, e As EventArgs) Handles btnAktar.Click
        ' The same four settings are used here as connection details for the source, not the local
        ' database.
        If String.IsNullOrWhiteSpace(TmDataSource.TText) Or String.IsNullOrWhiteSpace(TmCatalog.TText) Or String.IsNullOrWhiteSpace(TmPassword.TText) Or String.IsNullOrWhiteSpace(TmUserID.TText) Then
            MKUTU("Lütfen tanımları doldurunuz.", "T", "UYARI")
            Exit Sub
        End If
        ' RB_Perkon and RB_Perkotek are tested in separate If blocks, and each block runs its own
        ' import.
        If RB_Perkon.Checked Then
            ' The self-join finds every person whose a_pdks code is also held by a different a_id.
            ' Such codes would match several people in the joins below, so the import stops and
            ' lists them all.
            Dim SQ1 As String = "SELECT a_adi,a_pdks FROM " & KUL.tfrm & "personel P"
            SQ1 = SQ1 & " where a_pdks is not null and len(a_pdks)>0 and "
            SQ1 = SQ1 & " a_pdks in (select xp.a_pdks from " & KUL.tfrm & "personel xp where P.a_id!=xp.a_id and p.a_pdks=xp.a_pdks) ORDER BY P.a_pdks"
            Dim DT1 = SQL_TABLO_2005(SQ1)
            If DT1.Rows.Count > 0 Then
                Dim UYARI = "PDKS Kodu Aynı olan personeller bulunmaktadır." & vbNewLine
                UYARI = UYARI & "Öncelikle aşağıdaki personellerin pdks kodlarını düzenleyiniz." & vbNewLine & vbNewLine
                For Each DR As DataRow In DT1.Rows
                    UYARI = UYARI + ("Personel Adı : " + DR(0) + "  -->   PDKS Kodu : " + DR(1) + vbNewLine)
                Next
                MKUTU(UYARI, "T", "UYARI")
                Exit Sub
            End If
            ' FARE(Me, 1) here is paired with FARE(Me, 0) on every path of this branch that
            ' follows it.
            FARE(Me, 1)
            Dim SSds = "Data Source=" & TmDataSource.TText.Trim & ";"
            SSds = SSds & "Integrated Security=False;Initial Catalog=" & TmCatalog.TText.Trim & ";"
            SSds = SSds & "User ID=" & TmUserID.TText.Trim & ";Password=" & TmPassword.TText.Trim
            ' girisTarih is 10-character text, and its pieces are reordered before conversion. For
            ' example, "25.12.2024" becomes "12." + "25." + "2024" = "12.25.2024". Only rows whose
            ' girisVar and cikisVar are both 1 are read.
            SQ1 = " select P.perKayitNo personelId, convert( date,SUBSTRING(girisTarih,4,3)+SUBSTRING( girisTarih,1,3)+SUBSTRING(girisTarih,7,4)) girisTarih,girisSaat,cikisSaat from girisCikisTablo GC"
            SQ1 = SQ1 & " INNER JOIN personelTablo P ON P.perKno = GC.personelId"
            SQ1 = SQ1 & " where girisVar=1 and cikisVar=1 AND LEN(girisTarih)=10 AND"
            SQ1 = SQ1 & " convert( date,SUBSTRING(girisTarih,4,3)+SUBSTRING( girisTarih,1,3)+SUBSTRING(girisTarih,7,4)) BETWEEN "
            SQ1 = SQ1 & " " + TbTarih1.Deger_Oku() + " AND " + TbTarih2.Deger_Oku() + " order by girisTarih,girisSaat"
            Dim DT11 = SQL_TABLO(SSds, SQ1, True)  ' sql konnection string 
            If DT11.Rows.Count > 0 Then
                Dim AKTARIMTABLO As String = ""
                For Each dr As DataRow In DT11.Rows
                    ' Each source row becomes one SELECT of literals. Times get ":00" appended, so
                    ' 08:30 is stored as '08:30:00'.
                    AKTARIMTABLO = AKTARIMTABLO & vbNewLine & " SELECT " & SqlSayi(dr("personelId")) & " as a_perkonuser,"
                    AKTARIMTABLO = AKTARIMTABLO & (SqlMetni(TTAR.TR2UK(dr("girisTarih"))) & " as a_tarih," & SqlMetni(dr("girisSaat").ToString & ":00") & " as a_girsaat,")
                    AKTARIMTABLO = AKTARIMTABLO & (" " & SqlMetni(dr("cikisSaat").ToString & ":00") & " as a_ciksaat UNION ALL")
                Next
                ' Every row ends in " UNION ALL". Dropping the last 9 characters removes the final
                ' "UNION ALL" and leaves its leading space.
                AKTARIMTABLO = AKTARIMTABLO.Substring(0, AKTARIMTABLO.Length - 9)
                Dim Aktarma As String = ""
                If RadioUzerineYaz.Checked Then
                    ' In overwrite mode, every local record for the same person and date is
                    ' deleted first. People are matched by comparing personel.a_pdks with the
                    ' source id converted to nvarchar.
                    Aktarma = Aktarma & " Delete from " & KUL.tfrm & "personelgiriscikis WHERE a_id in "
                    Aktarma = Aktarma & " (SELECT GC.a_id FROM ("
                    Aktarma = Aktarma & AKTARIMTABLO
                    Aktarma = Aktarma & " ) AS X INNER JOIN " & KUL.tfrm & "personel P on P.a_pdks=CONVERT(nvarchar,X.a_perkonuser)"
                    Aktarma = Aktarma & " INNER JOIN " & KUL.tfrm & "personelgiriscikis as GC ON gc.a_tarih=X.a_tarih and GC.a_userid=P.a_id ) "
                End If
                ' The INNER JOIN drops source rows whose id matches no person's a_pdks code, so
                ' those rows are silently skipped.
                Aktarma = Aktarma & " INSERT INTO " & KUL.tfrm & "personelgiriscikis (a_pdksid,a_userid,a_tarih,a_girsaat,a_ciksaat,a_ellegiris)"
                Aktarma = Aktarma & " SELECT X.a_perkonuser,P.a_id a_userid,X.a_tarih,x.a_girsaat,X.a_ciksaat,0 as a_ellegiris FROM ("
                Aktarma = Aktarma & AKTARIMTABLO
                Aktarma = Aktarma & "  ) AS X INNER JOIN " & KUL.tfrm & "personel P on P.a_pdks=CONVERT(nvarchar,X.a_perkonuser) AND 0="
                ' A row is inserted only when no record exists for that person on that date. In
                ' keep mode the existing data therefore wins.
                Aktarma = Aktarma & " (SELECT COUNT(gc.a_id) FROM " & KUL.tfrm & "personelgiriscikis as GC where gc.a_tarih=X.a_tarih and GC.a_userid=P.a_id)"

                FARE(Me, 0)
                If SQL_KOS(Aktarma) Then
                    MKUTU("Aktarım Tamamlandı", "T", "BİLGİ")
                Else
                    MKUTU("Aktarım sırasında bir hata oluştu.", "T", "UYARI")
                End If
            Else
                FARE(Me, 0)
                MKUTU("Aktarılacak kayıt bulunamadı", "T", "BİLGİ")
            End If
        End If
        If RB_Perkotek.Checked Then
            Dim databaseConnectionString As String
            Dim databaseConnection As MySqlConnection
            Dim databaseFetchData As MySqlDataAdapter
            Dim DT = New DataTable
            databaseConnection = New MySqlConnection
            ' The MySQL connection string is built from the same four text boxes as the other
            ' source.
            databaseConnectionString = "server=" & TmDataSource.TText.Trim & ";user id=" & TmUserID.TText.Trim &
                                                                            ";password=" & TmPassword.TText.Trim &
                                                                                                ";database=" & TmCatalog.TText.Trim
            databaseConnection.ConnectionString = databaseConnectionString
            databaseFetchData = New MySqlDataAdapter()
            Dim SQ1 = "SELECT id, personel_id , tarih, giris_saat, cikis_saat"
            SQ1 = SQ1 & " FROM starcom.personel_giriscikis"
            ' The range bounds are rebuilt as yyyy-mm-dd literals from the date boxes' text
            ' through TTAR.S_SENE, S_AY and S_GUN.
            SQ1 = SQ1 & " where tarih BETWEEN '" & TTAR.S_SENE(TbTarih1.TextBox1.Text) & "-" & TTAR.S_AY(TbTarih1.TextBox1.Text) & "-" & TTAR.S_GUN(TbTarih1.TextBox1.Text) & "' "
            SQ1 = SQ1 & " AND '" & TTAR.S_SENE(TbTarih2.TextBox1.Text) & "-" & TTAR.S_AY(TbTarih2.TextBox1.Text) & "-" & TTAR.S_GUN(TbTarih2.TextBox1.Text) & "' "
            SQ1 = SQ1 & " order by personel_id,tarih DESC ;"
            Try
                ' This Open only serves as a connection test: on failure the full exception text
                ' is shown and the import stops before any query runs.
                databaseConnection.Open()
            Catch ex As Exception
                MKUTU(ex.ToString, "T", "Uyarı")
                databaseConnection.Dispose()
                Exit Sub
            End Try

            ' This adapter builds its own connection from the string. A failure in Fill still
            ' throws, after the opened connection is released.
            databaseFetchData = New MySqlDataAdapter(SQ1, databaseConnectionString)
            Try
                databaseFetchData.Fill(DT)
            Finally
                databaseConnection.Close()
                databaseConnection.Dispose()
            End Try
            If DT.Rows.Count > 0 Then
                Dim AKTARIMTABLO As String = ""
                For Each dr As DataRow In DT.Rows
                    AKTARIMTABLO = AKTARIMTABLO & vbNewLine & " SELECT " & SqlSayi(dr("personel_id")) & " as a_perkonuser,"
                    ' Unlike the other source, a_girsaat here carries the date as well as the
                    ' time.
                    AKTARIMTABLO = AKTARIMTABLO & SqlMetni(TTAR.TR2UK(dr("tarih"))) & " as a_tarih," & SqlMetni(TTAR.TR2UK(dr("tarih")) & " " & dr("giris_saat").ToString) & " as a_girsaat,"
                    ' A missing exit time is written as SQL NULL rather than as a quoted empty
                    ' string.
                    If dr("cikis_saat").ToString = "" Then
                        AKTARIMTABLO = AKTARIMTABLO & " NULL as a_ciksaat UNION ALL"
                    Else
                        ' Times are compared as text, which orders them correctly only when both
                        ' share the same zero-padded format. With entry "22:00" and exit "06:00"
                        ' the test fails, so the exit is dated the next day. Equal times also go
                        ' to the next day.
                        If dr("giris_saat").ToString < dr("cikis_saat").ToString Then
                            AKTARIMTABLO = AKTARIMTABLO & " " & SqlMetni(TTAR.TR2UK(dr("tarih")) & " " & dr("cikis_saat").ToString) & " as a_ciksaat UNION ALL"
                        Else
                            AKTARIMTABLO = AKTARIMTABLO & " " & SqlMetni(TTAR.TR2UK(DateAdd(DateInterval.Day, 1, Convert.ToDateTime(dr("tarih"))).ToString) & " " & dr("cikis_saat").ToString) & " as a_ciksaat UNION ALL"
                        End If
                    End If
                Next
                AKTARIMTABLO = AKTARIMTABLO.Substring(0, AKTARIMTABLO.Length - 9)
                Dim Aktarma As String = ""
                If RadioUzerineYaz.Checked Then
                    Aktarma = Aktarma & " Delete from " & KUL.tfrm & "personelgiriscikis WHERE a_id in "
                    Aktarma = Aktarma & " (SELECT GC.a_id FROM ("
                    Aktarma = Aktarma & AKTARIMTABLO
                    Aktarma = Aktarma & " ) AS X INNER JOIN " & KUL.tfrm & "personel P on P.a_pdks=CONVERT(nvarchar,X.a_perkonuser)"
                    Aktarma = Aktarma & " INNER JOIN " & KUL.tfrm & "personelgiriscikis as GC ON gc.a_tarih=X.a_tarih and GC.a_userid=P.a_id ) "
                End If
                Aktarma = Aktarma & " INSERT INTO " & KUL.tfrm & "personelgiriscikis (a_pdksid,a_userid,a_tarih,a_girsaat,a_ciksaat,a_ellegiris)"
                Aktarma = Aktarma & " SELECT X.a_perkonuser,P.a_id a_userid,X.a_tarih,x.a_girsaat,X.a_ciksaat,0 as a_ellegiris FROM ("
                Aktarma = Aktarma & AKTARIMTABLO
                Aktarma = Aktarma & "  ) AS X INNER JOIN " & KUL.tfrm & "personel P on P.a_pdks=CONVERT(nvarchar,X.a_perkonuser) AND 0="
                Aktarma = Aktarma & " (SELECT COUNT(gc.a_id) FROM " & KUL.tfrm & "personelgiriscikis as GC where gc.a_tarih=X.a_tarih and GC.a_userid=P.a_id)"

                ' FARE(Me, 0) runs before the batch, so the cursor state is restored whichever way
                ' SQL_KOS turns out.
                FARE(Me, 0)
                If SQL_KOS(Aktarma) Then
                    Dim DTEkFa As New DataTable
                    Aktarma = ""
                    ' This query reads every stored personelgiriscikis record, not only the rows
                    ' just imported. Records whose a_userid has no IK_personel match get a null
                    ' a_personel_id and are skipped below.
                    Aktarma = "SELECT PerGirCik.a_tarih, PerGirCik.a_girsaat, PerGirCik.a_ciksaat, "
                    Aktarma = Aktarma & " DATEDIFF(minute, PerGirCik.a_girsaat, PerGirCik.a_ciksaat) AS fark, "
                    Aktarma = Aktarma & " DATEDIFF(minute,PerGirCik.a_girsaat, PerGirCik.a_ciksaat) - 480 AS farkdk, "
                    Aktarma = Aktarma & " ROUND((DATEDIFF(minute, PerGirCik.a_girsaat, PerGirCik.a_ciksaat) - 480) / 60.00, 2) AS fark, "
                    ' Worked examples with the 480 and 10 minute figures: 08:00 to 15:00 is 420
                    ' minutes, so 420 - 480 = -60, and Ceiling((60 - 10) / 60) = Ceiling(0.83) = 1
                    ' shortfall hour. 08:00 to 17:30 is 570 minutes, so 570 - 480 = 90, which is
                    ' at least 45, and Ceiling((90 - 10) / 60) = Ceiling(1.33) = 2 excess hours. A
                    ' difference from 0 to 44 leaves both columns null.
                    Aktarma = Aktarma & " CASE WHEN DATEDIFF(minute, a_girsaat, a_ciksaat) - 480 < 0 THEN "
                    Aktarma = Aktarma & " " & vbTab & "Ceiling(ROUND(((ABS(DATEDIFF(minute, a_girsaat, a_ciksaat) - 480) - 10) / 60.00), 2)) END AS eksiksaat, "
                    Aktarma = Aktarma & " CASE WHEN DATEDIFF(minute, a_girsaat, a_ciksaat) - 480 >= 45 THEN "
                    Aktarma = Aktarma & " " & vbTab & "Ceiling(ROUND(((ABS(DATEDIFF(minute, a_girsaat, a_ciksaat) - 480) - 10)/ 60.00), 2)) END AS fazlasaat, IK_Per.a_id as a_personel_id"
                    Aktarma = Aktarma & " FROM " & KUL.tfrm & "personelgiriscikis AS PerGirCik  LEFT OUTER JOIN"
                    Aktarma = Aktarma & " " & KUL.tfrm & "IK_personel AS IK_Per ON PerGirCik.a_userid = IK_Per.a_tsetperid"
                    DTEkFa = SQL_TABLO(Aktarma, "T", False, False, False)
                    AKTARIMTABLO = ""
                    For Each dr As DataRow In DTEkFa.Rows
                        ' Val turns null columns into 0, so records with no shortfall or excess,
                        ' including those without an exit time, produce no row.
                        If Not IsDBNull(dr("a_personel_id")) AndAlso (Val(dr("eksiksaat").ToString) <> 0 Or Val(dr("fazlasaat").ToString) <> 0) Then
                            If Val(dr("eksiksaat").ToString) <> 0 Then
                                ' a_tur is 1 for shortfall and 2 for excess. When both are
                                ' present, shortfall takes precedence.
                                AKTARIMTABLO = AKTARIMTABLO & vbNewLine & " SELECT 1 as a_tur,"
                            Else
                                AKTARIMTABLO = AKTARIMTABLO & vbNewLine & " SELECT 2 as a_tur,"
                            End If
                            AKTARIMTABLO = AKTARIMTABLO & dr("a_personel_id").ToString & " as a_personel_id,"
                            ' Year and month come from the record's a_tarih through TTAR, so hours
                            ' are filed by the month of the work date.
                            AKTARIMTABLO = AKTARIMTABLO & TTAR.S_SENE(dr("a_tarih")) & " as a_yil,"
                            AKTARIMTABLO = AKTARIMTABLO & TTAR.S_AY(dr("a_tarih")) & " as a_ay,"
                            If Val(dr("eksiksaat").ToString) <> 0 Then
                                AKTARIMTABLO = AKTARIMTABLO & dr("eksiksaat").ToString & " as a_saat, 1 as islemtur UNION ALL"
                            Else
                                AKTARIMTABLO = AKTARIMTABLO & dr("fazlasaat").ToString & " as a_saat, 1 as islemtur UNION ALL"
                            End If
                        End If
                    Next
                    If AKTARIMTABLO.Length > 0 Then
                        AKTARIMTABLO = AKTARIMTABLO.Substring(0, AKTARIMTABLO.Length - 9)
                        ' The insert maps the SELECT columns by position, so the alias islemtur
                        ' still lands in a_islemtur.
                        Aktarma = " INSERT INTO " & KUL.tfrm & "IK_personeleksikfazla (a_tur, a_personel_id, a_yil, a_ay, a_saat,  a_islemtur)"
                        Aktarma = Aktarma & AKTARIMTABLO
                        If Not SQL_KOS(Aktarma, False) Then
                            MKUTU("Aktarım sırasında bir hata oluştu.", "T", "UYARI")
                            Exit Sub
                        End If
                    End If
                    FARE(Me, 0)
                    MKUTU("Aktarım Tamamlandı", "T", "BİLGİ")
                Else
                    MKUTU("Aktarım sırasında bir hata oluştu.", "T", "UYARI")
                End If
            Else
                FARE(Me, 0)
                MKUTU("Aktarılacak kayıt bulunamadı", "T", "BİLGİ")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closes the form, the same action as btnKapatPpdks.
    ''' </summary>
    Private Sub btnKapat2_Click(sender As Object, e As EventArgs) Handles btnKapat2.Click
        Me.Close()
    End Sub


End Class

' Reads attendance rows from an Excel sheet, matches each card number to a personnel record, shows
' the matched rows in DG1 and writes them as entry and exit records to the eyaz_gircik table.
' Button4 puts the chosen file path into TextBox1. SimpleButton1 then reads the sheet named in
' TextBox2 and binds the matched rows to the grid. BFis_Kaydet checks every grid row and only then
' inserts. A read with unmatched card numbers disables the save button, and a read where every
' card matches enables it. Every record written here carries a_ip 'AKTARIM' and is numbered upward
' from the highest a_sira already stored with that tag.
Imports System.IO
Imports eyaz.eyazdll4

Public Class PDKS_VERI

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Dispose()
    End Sub

    Private Sub PDKS_VERI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Font7 As New Font("Arial", 8, FontStyle.Bold)

        ' These column names must stay the same as the X_TABLO columns built in
        ' SimpleButton1_Click and the names NULA reads in BFis_Kaydet_Click, because the grid
        ' binds to that table by name.
        DG1.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)
        DG1.X_Kolon_Ekle("T", 1, "Giriş", "a_girsaat", 100, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)
        DG1.X_Kolon_Ekle("T", 2, "Çıkış", "a_ciksaat", 100, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)
        DG1.X_Kolon_Ekle("T", 6, "T-SET Per_Id", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)
        DG1.X_Kolon_Ekle("T", 7, "T-SET Per.Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)
        DG1.X_Kolon_Ekle("T", 8, "T-SET Personel Adı", "a_adi", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font7)

        DG1.X_Tasarim_Yukle()

    End Sub

    ''' <summary>
    ''' Works in two passes: first every row is checked and any bad date or time stops the whole
    ''' save, then each row's entry and exit times are inserted as separate records. Because of this
    ''' order, a single invalid row anywhere means nothing is written.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click
        Dim KOM As String
        Dim dt As New DataTable
        Dim sayac As Int32
        Dim eid01 As Int64 = 0
        Dim str01 As String = "", arr01() As String
        '-------------------------------------------------------------------------------------
        'saat bilgisi kontrolü
        For sayac = 0 To DG1.Rows.Count - 1
            'TARİH BİLGİSİ KONTROLÜ
            str01 = eyaz.eyazdll4.TTAR.tarih_kontrol(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih"))
            ' tarih_kontrol returning "__.__.____" is taken as an unreadable date, and the message
            ' shows the 1-based grid row.
            If str01 = "__.__.____" Then
                eyaz.eyazdll4.MKUTU("Tarih Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                               "Satır = " & sayac + 1, "T", "Uyarı")
                Exit Sub
            End If
            '***************************************************************************************************************************************************
            'GİRİŞ SAAT BİLGİSİ
            '***************************************************************************************************************************************************
            If eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat") <> "" Then
                arr01 = eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat").Split(":")
                ' A time must split into two or three parts on ":", so "08:30" and "08:30:15" pass
                ' while "0830" is rejected.
                If arr01.Length = 1 Or arr01.Length > 3 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                ' Val reads the leading number of each part, so "08" gives 8, and hours from 0 to
                ' 24 are accepted.
                If 0 > Val(arr01(0)) Or Val(arr01(0)) > 24 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                If 0 > Val(arr01(1)) Or Val(arr01(1)) > 59 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                ' The seconds part is optional and is range-checked only when a third part exists.
                If arr01.Length > 2 Then
                    If 0 > Val(arr01(2)) Or Val(arr01(2)) > 59 Then
                        eyaz.eyazdll4.MKUTU("Saat Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                        Exit Sub
                    End If
                End If
            End If
            '***************************************************************************************************************************************************
            'ÇIKIŞ SAAT BİLGİSİ
            '***************************************************************************************************************************************************
            If eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat") <> "" Then
                ' The exit time goes through the same hour, minute and optional second range
                ' checks as the entry time.
                arr01 = eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat").Split(":")
                If arr01.Length = 1 Or arr01.Length = 4 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                If 0 > Val(arr01(0)) Or Val(arr01(0)) > 24 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi Hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                If 0 > Val(arr01(1)) Or Val(arr01(1)) > 59 Then
                    eyaz.eyazdll4.MKUTU("Saat Bilgisi Hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                    Exit Sub
                End If
                If arr01.Length > 2 Then
                    If 0 > Val(arr01(2)) Or Val(arr01(2)) > 59 Then
                        eyaz.eyazdll4.MKUTU("Saat Bilgisi Hatalı Kayıtlar Vardır" & vbNewLine &
                              "Satır = " & sayac + 1, "T", "Uyarı")
                        Exit Sub
                    End If
                End If
            End If
        Next
        '-------------------------------------------------------------------------------------------
        KOM = ""
        ' Numbering continues from the highest a_sira among earlier 'AKTARIM' records, so numbers
        ' given by this import follow on from previous imports.
        KOM = "SELECT MAX(a_sira) AS EBID"
        KOM = KOM & " From " & eyaz.eyazdll4.KUL.tfrm & "eyaz_gircik"
        KOM = KOM & " WHERE (a_ip = 'AKTARIM')"
        dt = eyaz.eyazdll4.SQL_TABLO_2005(eyaz.eyazdll4.B_SQL, KOM, "T")
        eid01 = eyaz.eyazdll4.NULN(dt, 0, "EBID")

        For sayac = 0 To DG1.Rows.Count - 1
            '*************************************************************************
            'GİRİŞ BİLGİSİ GİRER
            '*************************************************************************
            If eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat") <> "" Then
                ' Before inserting, this looks for an existing 'AKTARIM' record with the same
                ' code, date and date-plus-time text. Running the import twice on the same data
                ' therefore adds no duplicate entries.
                KOM = ""
                KOM = "SELECT a_sira"
                KOM = KOM & " FROM " & eyaz.eyazdll4.KUL.tfrm & "eyaz_gircik "
                KOM = KOM & " WHERE a_ip=N'AKTARIM' AND a_user=N'" & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_kod"), "'", "''") & "' AND " &
                            "a_tarih=N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & "' AND " &
                            "a_saat=N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " " & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat"), "'", "''") & "'"
                dt = eyaz.eyazdll4.SQL_TABLO(KOM, "T")
                ' A new a_sira is taken only when a record is actually inserted for the entry
                ' time.
                If dt.Rows.Count = 0 Then
                    eid01 = eid01 + 1
                    KOM = ""
                    KOM = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "eyaz_gircik (a_ip, a_sira, a_user, a_tarih, a_saat,  a_xyil, a_xay, a_xgun, a_xsaat, a_xdakika)"
                    KOM = KOM & " Values "
                    KOM = KOM & " ("
                    KOM = KOM & " 'AKTARIM', "
                    KOM = KOM & "  " & eid01 & " , "
                    KOM = KOM & " '" & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_kod"), "'", "''") & "', "
                    KOM = KOM & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & "', "
                    KOM = KOM & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " " & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat"), "'", "''") & "', "
                    ' Year, month and day are stored in their own columns, taken from the same
                    ' grid date as a_tarih.
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.SENE(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.AY(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.GUN(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    ' The hour is read from positions 1-2 and the minute is the part after the
                    ' first colon: "08:30" gives 8 and 30.
                    KOM = KOM & "  " & CInt(Val(Mid(eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat"), 1, 2))) & " , "
                    KOM = KOM & "  " & CInt(Val(eyaz.eyazdll4.NULA(DG1, sayac, "a_girsaat").Split(":")(1))) & "  "
                    KOM = KOM & " )"
                    If eyaz.eyazdll4.SQL_KOS_2005(eyaz.eyazdll4.B_SQL, KOM, True) = True Then
                    End If
                End If
            End If
            '*************************************************************************
            'ÇIKIŞ BİLGİSİ AKTARIR
            '*************************************************************************
            eid01 = eid01 + 1
            ' The counter was already advanced above for this row's exit, even when no exit record
            ' is written. For example, with a highest stored a_sira of 40, a row with both times
            ' stores 41 and 42, and a next row with only an exit time stores 43.
            If eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat") <> "" Then
                KOM = ""
                KOM = "SELECT a_sira"
                KOM = KOM & " FROM " & eyaz.eyazdll4.KUL.tfrm & "eyaz_gircik "
                KOM = KOM & " WHERE a_ip=N'AKTARIM' AND a_user=N'" & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_kod"), "'", "''") & "' AND " &
                            "a_tarih=N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & "' AND " &
                            "a_saat=N'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " " & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat"), "'", "''") & "'"
                dt = eyaz.eyazdll4.SQL_TABLO(KOM, "T")
                ' As with the entry time, the insert happens only when no matching record for this
                ' exit time was found.
                If dt.Rows.Count = 0 Then
                    KOM = ""
                    KOM = "INSERT INTO " & eyaz.eyazdll4.KUL.tfrm & "eyaz_gircik (a_ip, a_sira, a_user, a_tarih, a_saat,  a_xyil, a_xay, a_xgun, a_xsaat, a_xdakika)"
                    KOM = KOM & " Values "
                    KOM = KOM & " ("
                    KOM = KOM & " 'AKTARIM', "
                    KOM = KOM & "  " & eid01 & " , "
                    KOM = KOM & " '" & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_kod"), "'", "''") & "', "
                    KOM = KOM & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & "', "
                    KOM = KOM & " '" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " " & Replace(eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat"), "'", "''") & "', "
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.SENE(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.AY(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    KOM = KOM & "  " & eyaz.eyazdll4.TTAR.GUN(eyaz.eyazdll4.NULA(DG1, sayac, "a_tarih")) & " , "
                    ' The hour and minute columns are filled the same way as for the entry time:
                    ' "17:45" gives 17 and 45.
                    KOM = KOM & "  " & CInt(Val(Mid(eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat"), 1, 2))) & " , "
                    KOM = KOM & "  " & CInt(Val(eyaz.eyazdll4.NULA(DG1, sayac, "a_ciksaat").Split(":")(1))) & "  "
                    KOM = KOM & " )"
                    If eyaz.eyazdll4.SQL_KOS_2005(eyaz.eyazdll4.B_SQL, KOM, True) = True Then
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim FileToOpen As String
        Dim openFD1 As New OpenFileDialog

        ' The current folder is kept and restored after the dialog, which can change it. Relative
        ' paths then still point to the same folder.
        FileToOpen = CurDir()
        openFD1.Filter = "EXCEL Dosyaları (*.xls)|*.xls|Tüm Dosyalar (*.*)|*.*"
        openFD1.FilterIndex = 1
        ' FilterIndex is 1-based, so the .xls filter is preselected. The path is stored only when
        ' the dialog ends with OK, so cancelling keeps the previous text.
        If openFD1.ShowDialog() = DialogResult.OK Then TextBox1.Text = openFD1.FileName.ToString()
        TextBox1.Focus()
        ChDir(FileToOpen)
    End Sub

    ''' <summary>
    ''' Reads the sheet into memory and, for each row with a card number, looks up the personnel
    ''' record whose a_pdks equals that card. Matched rows are placed in X_TABLO for the grid, and
    ''' unmatched rows are collected as text lines for an error list.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim dsSet As New DataSet
        Dim dt As New DataTable
        Dim dt01 As New DataTable
        Dim KOM As String = "", sayac01 As Int32
        Dim bulunamayan_kayitlar As New List(Of String)
        Dim errstr As String = ""

        ' The sheet name from TextBox2 gets "$" appended and is wrapped in brackets, as Excel
        ' sheet queries expect, so the user types only the bare sheet name.
        dt = eyaz.eyazdll4.SQL_TABLO_XLS("SELECT * FROM [" & TextBox2.Text & "$] ", TextBox1.Text, True)
        ' An empty sheet leaves the grid and the save button as they were.
        If dt.Rows.Count = 0 Then Exit Sub

        ' The column names here are the DataPropertyName values set on DG1 in the load handler, so
        ' binding fills those columns.
        Dim X_TABLO As New DataTable
        X_TABLO.Columns.Add("a_id", GetType(Integer))
        X_TABLO.Columns.Add("a_kod", GetType(String))
        X_TABLO.Columns.Add("a_adi", GetType(String))
        X_TABLO.Columns.Add("a_tarih", GetType(Date))
        X_TABLO.Columns.Add("a_girsaat", GetType(String))
        X_TABLO.Columns.Add("a_ciksaat", GetType(String))

        For sayac01 = 0 To dt.Rows.Count - 1
            ' Rows with an empty "Kart No" are skipped silently and do not appear in the error
            ' list.
            If eyaz.eyazdll4.NULA(dt, sayac01, "Kart No") <> "" Then
                'I.  adim : 2-personel tablosu kontrol
                KOM = ""
                KOM = "SELECT a_id,a_kod,a_adi"
                KOM = KOM & " FROM " & eyaz.eyazdll4.KUL.tfrm & "personel"
                ' Single quotes in the card number are doubled so they stay inside the SQL string
                ' literal.
                KOM = KOM & " WHERE a_pdks = N'" & Replace(eyaz.eyazdll4.NULA(dt, sayac01, "Kart No"), "'", "''") & "'"
                dt01 = eyaz.eyazdll4.SQL_TABLO(KOM, "T")
                If dt01.Rows.Count = 0 Then
                    ' Each unmatched line lists card number, name, surname, date, entry and exit,
                    ' so the user can find the row in the sheet.
                    bulunamayan_kayitlar.Add(eyaz.eyazdll4.NULA(dt, sayac01, "Kart No") & " " & eyaz.eyazdll4.NULA(dt, sayac01, "Adı") & " " & eyaz.eyazdll4.NULA(dt, sayac01, "Soyadı") & " " &
                                                eyaz.eyazdll4.NULA(dt, sayac01, "Tarih") & " " & eyaz.eyazdll4.NULA(dt, sayac01, "Giriş") & " " & eyaz.eyazdll4.NULA(dt, sayac01, "Çıkış") & " --> Bulunamadı ")
                Else
                    X_TABLO.Rows.Add()
                    ' Only the first matching personnel row is used if several share the same card
                    ' number.
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_id") = eyaz.eyazdll4.NULN(dt01, 0, "a_id")
                    ' The grid's a_kod gets the card number from the sheet, not the personnel
                    ' code. BFis_Kaydet_Click stores this value in a_user.
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_kod") = eyaz.eyazdll4.NULA(dt, sayac01, "Kart No")
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_adi") = eyaz.eyazdll4.NULA(dt01, 0, "a_adi")
                    ' CDate converts the sheet's date text using the current culture settings.
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_tarih") = CDate(eyaz.eyazdll4.NULA(dt, sayac01, "Tarih"))
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_girsaat") = eyaz.eyazdll4.NULA(dt, sayac01, "Giriş")
                    X_TABLO.Rows(X_TABLO.Rows.Count - 1)("a_ciksaat") = eyaz.eyazdll4.NULA(dt, sayac01, "Çıkış")
                End If
            End If
        Next

        DG1.DataSource = X_TABLO

        If bulunamayan_kayitlar.Count > 0 Then
            ' Saving is blocked while any card number is unmatched, and Label1 signals this to the
            ' user.
            BFis_Kaydet.Enabled = False
            Label1.Visible = True
            ' The list is written out only if the user answers yes.
            If eyaz.eyazdll4.MKUTU("Bulunamayan Kodların ve Hatalı Kayıtların " & vbNewLine &
                                    "Listesini Görmek İstermisiniz?", "EH", "Uyarı") = eyaz.eyazdll4.XL_Evet Then
                errstr = ""
                For sayac01 = 0 To bulunamayan_kayitlar.Count - 1
                    errstr = errstr + bulunamayan_kayitlar.Item(sayac01) & vbNewLine
                Next
                ' The file is written to and opened from the path returned by X_EXE_Yolu.
                File.WriteAllText(genel.X_EXE_Yolu() & "ERRPDKS.TXT", errstr)
                ' The file name is wrapped in quotes so that a folder path containing spaces
                ' reaches Notepad as one argument.
                Shell("NOTEPAD.EXE """ & genel.X_EXE_Yolu() & "ERRPDKS.TXT""", AppWinStyle.NormalFocus)
            End If
        Else
            ' When every card matched, the warning label is hidden and saving is allowed again,
            ' which undoes an earlier failed read.
            Label1.Visible = False
            BFis_Kaydet.Enabled = True
            eyaz.eyazdll4.MKUTU("Dışarıdan Dosya Okuma İşlemi Tamamlandı.", "T", "Bilgi")
        End If
    End Sub
End Class

' Checks and applies updates for the T-SET module, either by downloading program, report and DLL
' archives or by running a database upgrade, depending on how the stored database version number
' compares with DB_VER. Button1 picks the mode and then starts three download threads or the DB1
' thread. Timer1 and Timer2 poll shared state on the UI thread to drive the progress bar and
' finish the job. The download threads report back only through the IS1–IS3 strings. Once all
' three report "end", Timer1 moves the current files aside, extracts the archives with winrar and
' exits the application.
Imports System.Net
Imports eyaz.eyazdll4

Public Class SQL_DB_GUNCELLE
    ''' <summary>
    ''' Download status of the application archive, written by ExeYukle and read by Timer1: "init"
    ''' before start, "start" while downloading, "stop" after a WebException, "end" after success.
    ''' IS2 and IS3 follow the same scheme for the report and DLL archives.
    ''' </summary>
    Public IS1 As String = "init"
    Public IS2 As String = "init"
    Public IS3 As String = "init"
    ''' <summary>
    ''' These thread objects are replaced in Button1 before each run, because a started Thread
    ''' cannot be started again.
    ''' </summary>
    Public mg1 As New Threading.Thread(AddressOf ExeYukle)
    Public mg2 As New Threading.Thread(AddressOf RaporYukle)
    Public mg3 As New Threading.Thread(AddressOf DLLYukle)
    Public DB1 As New Threading.Thread(AddressOf DB_UPDATE)

    ''' <summary>
    ''' Used as a bare prefix for file names, so the path needs a trailing separator for files to
    ''' land inside the folder. Both fields are filled in Button1 before any thread reads them.
    ''' </summary>
    Public RAP_YOL As String = ""
    Public EXE_YOL As String = ""

    ''' <summary>
    ''' Runs on mg1. Any WebException shows its message and leaves IS1 at "stop", which makes Timer1
    ''' abandon the whole update.
    ''' </summary>
    Public Sub ExeYukle()
        Dim dg As WebClient
        Dim hata As Boolean = False
        IS1 = "start"
        dg = New WebClient
        Try
            dg.DownloadFile("https://updates.example/utsml/tsetmlexe.rar", EXE_YOL + "tsetmlexe.rar")
        Catch nex As WebException
            hata = True
            MsgBox(nex.Message)
            IS1 = "stop"
        End Try
        If hata = True Then
            Exit Sub
        End If

        IS1 = "end"
    End Sub
    ''' <summary>
    ''' Same flow as ExeYukle, but the report archive goes under RAP_YOL and status goes to IS2.
    ''' </summary>
    Public Sub RaporYukle()
        Dim dg As WebClient
        Dim hata As Boolean = False

        IS2 = "start"
        dg = New WebClient
        Try
            dg.DownloadFile("https://updates.example/utsml/tsetmlrap.rar", RAP_YOL + "tsetmlrap.rar")
        Catch nex As WebException
            hata = True
            MsgBox(nex.Message)
            IS2 = "stop"
        End Try
        If hata = True Then
            Exit Sub
        End If

        IS2 = "end"
    End Sub
    ''' <summary>
    ''' Same flow again for the DLL archive, which is saved next to the executable, with status in
    ''' IS3.
    ''' </summary>
    Public Sub DLLYukle()
        Dim dg As WebClient
        Dim hata As Boolean = False

        IS3 = "start"
        dg = New WebClient
        Try
            dg.DownloadFile("https://updates.example/dosyalar/eyazdll4.rar", EXE_YOL + "eyazdll4.rar")
        Catch nex As WebException
            hata = True
            MsgBox(nex.Message)
            IS3 = "stop"
        End Try
        If hata = True Then
            Exit Sub
        End If

        IS3 = "end"
    End Sub
    Private Sub SQL_DB_GUNCELLE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQLStr As String = ""
        Dim SQLTBL As New DataTable
        Dim DBM As Int64 = 0

        ' The T-SET row of tbl_dbver holds the installed database schema number. NULN reads a_nosu
        ' from the first row.
        SQLStr = "SELECT a_modul, a_nosu FROM tbl_dbver Where a_modul = N'T-SET'"
        SQLTBL = SQL_TABLO(SQLStr, "T", False, False, False)
        DBM = NULN(SQLTBL, 0, "a_nosu")

        B_DB.Text = DB_VER
        M_DB.Text = DBM

        ' A higher database number means the program is older than the database. A lower one means
        ' the schema must be upgraded. When the two are equal, YAP_DB keeps its designer text, and
        ' Button1 then does nothing.
        If DBM > DB_VER Then
            YAP_DB.Text = "Program Güncellemesi"
        End If
        If DB_VER > DBM Then
            YAP_DB.Text = "Veri Tabanı Güncellemesi"
        End If
        Dim myKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine

        ' If the registry key is missing, OpenSubKey returns Nothing and GetValue throws; the
        ' empty Catch leaves the license boxes as they were. The password is kept in Tag so that
        ' it is not displayed.
        Try
            myKey = myKey.OpenSubKey("SOFTWARE\\E-YAZ\\T-SET")
            TextBox1.Text = myKey.GetValue("Lisans_Kodu")
            TextBox1.Tag = myKey.GetValue("Lisans_Sifre")
        Catch ex As Exception
        End Try
        Lisan_Yukle("T-SET", Me)
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQLStr As String = ""
        Dim SQLTBL As New DataTable
        Dim DBM As Int64 = 0

        SQLStr = ""
        ' The a_rapyol column of the first tbl_raserver row is where report archives are
        ' downloaded and extracted.
        SQLStr = "SELECT a_ip, a_user, a_pas, a_dataname, a_rapyol"
        SQLStr &= " FROM tbl_raserver"
        SQLTBL = SQL_TABLO(SQLStr, "T", False, False, False)

        RAP_YOL = NULA(SQLTBL, 0, "a_rapyol")
        EXE_YOL = X_EXE_Yolu()

        ' The version comparison is repeated here rather than trusting the values from Load, so
        ' the mode reflects the database at click time.
        SQLStr = "SELECT a_modul, a_nosu FROM tbl_dbver Where a_modul = N'T-SET'"
        SQLTBL = SQL_TABLO(SQLStr, "T", False, False, False)
        DBM = NULN(SQLTBL, 0, "a_nosu")

        B_DB.Text = DB_VER
        M_DB.Text = DBM

        If DBM > DB_VER Then
            YAP_DB.Text = "Program Güncellemesi"
        End If
        If DB_VER > DBM Then
            YAP_DB.Text = "Veri Tabanı Güncellemesi"
        End If
        ProgressBar1.Value = 0
        If YAP_DB.Text = "Program Güncellemesi" Then
            '------------------------------------------------------
            If Timer1.Enabled = True Then
                MsgBox("Güncelleme İşi Zaten Sürüyor.")
                Exit Sub
            End If

            '------------------------------------------------------
            Dim Versiyon1 As Integer = 0 'Major
            Dim Versiyon2 As Integer = 0 'Minor
            Dim Versiyon3 As Integer = 0 'Build
            Dim VersiyonK As String = ""
            Dim IcYver1 As Integer = 0 'Major
            Dim IcYver2 As Integer = 0 'Minor
            Dim IcYver3 As Integer = 0 'Build
            Dim MSJ As String = ""
            Dim EG_MSJ As String = ""


            Versiyon1 = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart
            Versiyon2 = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart
            Versiyon3 = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart

            Try
                Kill(EXE_YOL & "versiyon.txt")
            Catch ex As Exception

            End Try
            '-----------------------------------------------------------
            Dim PS_client1 As New WebClient
            Try
                PS_client1.DownloadFile("https://updates.example/utsml/versiyon.txt", EXE_YOL & "versiyon.txt")
            Catch ex As WebException
                SORU("Bilgi", Sozlukde_Bul("Güncelleme Paket Bilgisi İndirilemedi", L_LISAN) & vbNewLine & ex.Message, "T")
                Exit Sub
            End Try
            Try
                ' versiyon.txt holds the offered version as major, minor and build on its first
                ' three lines. Any further lines are collected into MSJ. Val turns an unreadable
                ' line into 0.
                FileOpen(1, EXE_YOL & "versiyon.txt", OpenMode.Input)
                IcYver1 = Val(Trim(LineInput(1)))
                IcYver2 = Val(Trim(LineInput(1)))
                IcYver3 = Val(Trim(LineInput(1)))
                MSJ = ""
                Do While Not EOF(1)
                    MSJ = MSJ & vbNewLine & Trim(LineInput(1))
                Loop

                FileClose(1)
            Catch ex As Exception
                FileClose(1)
                SORU("Bilgi", "Güncelleme Paket Bilgisi Okunamadı " & EXE_YOL & "versiyon.txt", "T")
                Exit Sub
            End Try
            Dim eVer As String = ""
            Dim yVer As String = ""

            ' Both versions are passed as dotted strings; for example, file version 3, 2, 15
            ' becomes "3.2.15". They are stored with the license check record.
            eVer = Versiyon1 & "." & Versiyon2 & "." & Versiyon3
            yVer = IcYver1 & "." & IcYver2 & "." & IcYver3

            ' Guncelleme_Hakki shows its own message when it refuses, so nothing else needs to be
            ' done here.
            If Guncelleme_Hakki(TextBox1.Text, TextBox1.Tag, eVer, yVer) = False Then

                Exit Sub
            End If

            PictureBox3.Visible = True

            Timer1.Enabled = True

            FARE(Me, 1)


            Try
                Kill(RAP_YOL & "t-set-rapor.rar")
            Catch ex As Exception

            End Try
            Try
                Kill(EXE_YOL & "t-set-exe.rar")
            Catch ex As Exception

            End Try
            Try
                Kill(EXE_YOL & "eyazdll4.rar")
            Catch ex As Exception

            End Try


            ' Statuses are reset before the new threads start, so Timer1 does not act on "end" or
            ' "stop" values left from a previous run.
            IS1 = "init"
            IS2 = "init"
            IS3 = "init"
            mg1 = New Threading.Thread(AddressOf ExeYukle)
            mg2 = New Threading.Thread(AddressOf RaporYukle)
            mg3 = New Threading.Thread(AddressOf DLLYukle)
            mg1.Start()

            mg2.Start()
            mg3.Start()


        End If


        If YAP_DB.Text = "Veri Tabanı Güncellemesi" Then
            Dim msg As String = ""

            msg = MKUTU("Yedek almadan işleme devam etmeyiniz! " & vbNewLine & "Veritabanı güncelleme işleminden önce yedek aldınız mı?",
                        "EH", "UYARI")

            ' Declining the backup question closes the form without starting anything.
            If msg = XL_Hayir Then
                Me.Dispose()
                Exit Sub
            End If


            If Timer2.Enabled = True Then
                MsgBox("Veri Tabanı Güncelleme İşi Zaten Sürüyor.")
                Exit Sub
            End If

            'Yetki sorgulaması
            If Val(KUL.KOD) <> 1 Then
                SQLStr = ""
                SQLStr = "SELECT a_userid, a_name, a_yetki, a_menukod, a_menuadi"
                SQLStr &= " FROM tbl_yetki"
                SQLStr &= " WHERE (a_name = N'MenuItem93') AND (a_userid = " & Val(KUL.KOD) & ")"
                SQLTBL = SQL_TABLO(SQLStr, "T", False, False, False)
                If NULA(SQLTBL, 0, "a_yetki") <> "E" Then
                    MKUTU(Sozlukde_Bul("Kullanıcı hesabınızın veri tabanını güncelleme yetkisi yok.", L_LISAN) & vbNewLine & Sozlukde_Bul("Lütfen yöneticinize danışınız.", L_LISAN), "T", "Bilgi")
                    Me.Dispose()
                    Exit Sub
                End If
                '------------------------------------------------------------------------
            End If

            PictureBox3.Visible = True

            FARE(Me, 1)

            Timer2.Enabled = True

            ' The upgrade itself runs on DB1. Timer2 detects completion only by re-reading
            ' tbl_dbver until it matches DB_VER.
            DB1.Start()

        End If

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim hata As Boolean = False

        ' A single failed download stops polling and re-enables the buttons. Threads that are
        ' still running are left to finish on their own.
        If IS1 = "stop" Or IS2 = "stop" Or IS3 = "stop" Then
            Timer1.Enabled = False
            FARE(Me, 0)
            Button1.Enabled = True
            Button2.Enabled = True
            PictureBox3.Visible = False
            Exit Sub

        End If
        ' A flag stays "end", so it adds 500 on every tick while the bar is below 1000. For
        ' example, with only IS1 done, the bar goes from 0 to 500 on one tick and to 1000 on the
        ' next. Label6 shows the last finished item checked on that tick.
        If IS1 = "end" Then
            If ProgressBar1.Value < 1000 Then
                ProgressBar1.Value = ProgressBar1.Value + 500
                Label6.Text = "Uygulama İndirildi"
            End If
        End If
        If IS2 = "end" Then
            If ProgressBar1.Value < 1000 Then
                ProgressBar1.Value = ProgressBar1.Value + 500
                Label6.Text = "Raporlar İndirildi"
            End If
        End If
        If IS3 = "end" Then
            If ProgressBar1.Value < 1000 Then
                ProgressBar1.Value = ProgressBar1.Value + 500
                Label6.Text = "Dll İndirildi"
            End If
        End If

        If IS1 = "end" And IS2 = "end" And IS3 = "end" Then

            ' The running executable and DLL are renamed to .tmp, after any older .tmp is deleted,
            ' so the archives can write new files under the original names. Failures are ignored
            ' because a first run has no .tmp file.
            Try
                Kill(EXE_YOL & "GALBEREX.tmp")
            Catch ex As Exception

            End Try
            Try
                Rename(EXE_YOL & "GALBEREX.exe", EXE_YOL & "GALBEREX.tmp")
            Catch ex As Exception

            End Try

            Try
                Kill(EXE_YOL & "eyazdll4.tmp")
            Catch ex As Exception

            End Try
            Try
                Rename(EXE_YOL & "eyazdll4.dll", EXE_YOL & "eyazdll4.tmp")
            Catch ex As Exception

            End Try

            hata = False
            Try
                ' Process.Start returns without waiting, so the catch only covers failure to
                ' launch winrar, not extraction errors.
                Process.Start("winrar.exe", " x """ & EXE_YOL & "tsetmlexe.rar"" """ & EXE_YOL & """") 'EXE dosyaları
            Catch ex As Exception
                hata = True
                MsgBox("HATA : " & ex.Message)
            End Try
            If hata = True Then
                Timer1.Enabled = False
                Button1.Enabled = True
                Button2.Enabled = True
                PictureBox3.Visible = False
                Exit Sub
            End If

            hata = False
            Try
                Process.Start("winrar.exe", " x """ & RAP_YOL & "tsetmlrap.rar"" """ & RAP_YOL & """") 'Rapor dosyaları
            Catch ex As Exception
                hata = True
                MsgBox("HATA : " & ex.Message)
            End Try
            If hata = True Then
                Timer1.Enabled = False
                Button1.Enabled = True
                Button2.Enabled = True
                PictureBox3.Visible = False
                Exit Sub
            End If
            FARE(Me, 0)

            hata = False
            Try
                Process.Start("winrar.exe", " x """ & EXE_YOL & "eyazdll4.rar"" """ & EXE_YOL & """") 'DLL dosyaları
            Catch ex As Exception
                hata = True
                MsgBox("HATA : " & ex.Message)
            End Try
            If hata = True Then
                Timer1.Enabled = False
                Button1.Enabled = True
                Button2.Enabled = True
                PictureBox3.Visible = False
                Exit Sub
            End If

            FARE(Me, 0)


            Timer1.Enabled = False
            PictureBox3.Visible = False
            ' The application ends right after the message, so the newly extracted files are
            ' loaded on the next start.
            MKUTU("Güncelleme Tamamlandı." & vbNewLine & "Programı kapatılacak. Yeniden Başlatın.", "T", "Bilgi")


            End

        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim SQLStr As String = ""
        Dim SQLTBL As New DataTable
        Dim DBM As Integer = 0
        ' G_SAYI is shown as text on every tick, but it is copied to the bar only while it is
        ' below 1000.
        Label6.Text = "Güncelleme : " & G_SAYI
        If G_SAYI < 1000 Then
            ProgressBar1.Value = G_SAYI
        End If

        SQLStr = "SELECT a_modul, a_nosu FROM tbl_dbver Where a_modul = N'T-SET'"
        SQLTBL = SQL_TABLO(SQLStr, "T", False, False, False)
        DBM = NULN(SQLTBL, 0, "a_nosu")

        ' Completion is detected only when the stored schema number equals DB_VER. Until then the
        ' timer keeps querying every tick.
        If DBM = DB_VER Then
            Timer2.Enabled = False
            FARE(Me, 0)

            PictureBox3.Visible = False
            ProgressBar1.Value = 1000
            Label6.Text = "SQL Db güncellemesi tamamlandı."
            MKUTU("Veri Tabanı Güncellemesi Yapıldı.", "T", "Bilgi")
            Me.Dispose()

        End If

    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

    End Sub

    ''' <summary>
    ''' Returns False, after showing a message, when the license fields are placeholders, the code
    ''' and password match no bayi_satis row, or the update period has ended. Otherwise it records
    ''' the check in tbl_guncel and returns True. The license values are read from TextBox1 and its
    ''' Tag, not from L_Kod and L_Pass.
    ''' </summary>
    Public Function Guncelleme_Hakki(L_Kod As String, L_Pass As String, Ever As String, YVer As String) As Boolean

        Dim sira As Integer
        Dim VF As Integer
        Dim Satir As String
        Dim Dizge As String
        Dim MyChars(10) As String
        Dim Anahtar As String = ""
        Dim SQLStr As String = ""
        Dim mID As String = ""
        Dim ANAHTAR2 As String = ""

        Dim SQLTBL As New DataTable
        If TextBox1.Text = "1" Or TextBox1.Text = "2" Or TextBox1.Text = "" Or TextBox1.Tag = "" Then

            SORU("Uyarı", "Güncelleme için Lisans Kodunuzu Giriniz.", "T")
            TextBox1.Focus()
            Return False
        End If
        SQLStr = ""
        ' GETDATE() supplies the server's current time, so the expiry test does not depend on the
        ' local clock.
        SQLStr = "SELECT a_id, a_mid, a_masid, a_uid, a_kulsay, a_lkod, a_lpass, a_tarih, a_songuntar, GETDATE() AS zaman"
        SQLStr &= " FROM bayi_satis"
        SQLStr &= " WHERE (a_lkod = N'" & Replace(TextBox1.Text, "'", "''") & "') "
        SQLStr &= " AND (a_lpass = N'" & Replace(CStr(TextBox1.Tag), "'", "''") & "') "

        SQLTBL = SQL_TABLO_2005(WBSQL, SQLStr, "T", False, False, False, False)
        If SQLTBL.Rows.Count = 0 Then
            SORU("Uyarı", "Hatalı Lisans Kodu.", "T")
            Return False
        End If
        Dim KGUN As String = ""
        Dim LGUN As String = ""
        Dim aday As Integer = 0
        KGUN = NULA(SQLTBL, 0, "zaman")
        LGUN = NULA(SQLTBL, 0, "a_songuntar")
        ' a_songuntar is the update deadline. When it is empty, a_tarih is used instead.
        If LGUN = "" Then
            LGUN = NULA(SQLTBL, 0, "a_tarih")

        End If
        ' aday is the number of days from now until the deadline. For example, now on the 10th and
        ' a deadline on the 12th gives 2 and the check passes, while a deadline of today gives 0
        ' and it fails.
        aday = DateDiff(DateInterval.Day, CDate(KGUN), CDate(LGUN))
        If aday <= 0 Then
            SORU("Uyarı", "Ürün Online Güncelleme Süresi Bitmiştir.", "T")
            Return False
        End If

        Anahtari_Indir()

        MyChars(1) = "p"
        MyChars(2) = "r"
        MyChars(3) = "t"
        MyChars(4) = "."
        MyChars(5) = "r"
        MyChars(6) = "a"
        MyChars(7) = "p"

        Anahtar = ""
        ' The file name is assembled from the MyChars entries. Each character of each line is
        ' passed through duzelt before being appended, and lines are rejoined with newlines. If
        ' the file is missing, the Catch leaves Anahtar empty.
        VF = FreeFile()
        Try

            FileOpen(VF, MyChars(1) & MyChars(2) & MyChars(3) & MyChars(4) & MyChars(5) & MyChars(6) & MyChars(7), OpenMode.Input)

            Do While Not EOF(VF)
                Satir = ""
                Satir = LineInput(VF)
                Dizge = ""
                For sira = 1 To Satir.Length
                    Dizge = Dizge & Chr(duzelt(Asc(Microsoft.VisualBasic.Mid(Satir, sira, 1))))
                Next
                Anahtar &= Dizge & vbNewLine
            Loop
            FileClose(VF)
        Catch ex As Exception

        End Try

        ' Quotes are doubled before the text is cut to 2000 characters, so the limit counts the
        ' escaped text.
        Anahtar = Anahtar.Replace("'", "''")
        If Len(Anahtar) > 2000 Then
            Anahtar = Microsoft.VisualBasic.Mid(Anahtar, 1, 2000)
        End If
        Anahtar = Trim(Anahtar)

        ANAHTAR2 = ""

        Try
            Dim ni As System.Net.NetworkInformation.NetworkInterface = Nothing
            Dim macAddr As String = ""
            ' Non-empty physical addresses of all adapters are joined, each followed by "-". The
            ' result is cut to 200 characters when inserted.
            For Each ni In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
                macAddr = ni.GetPhysicalAddress.ToString
                If macAddr <> "" Then

                    ANAHTAR2 &= macAddr & "-"

                End If
            Next
            ni = Nothing
        Catch ex As Exception
        End Try
        ' The row id combines the date parts, the time and sifre_uret(4).
        mID = TTAR.SENE(TTAR.TARIH) & "-" & TTAR.AY(TTAR.TARIH) & "-" & TTAR.GUN(TTAR.TARIH) & "-" & TTAR.SAAT & "-" & sifre_uret(4)

        SQLStr = ""
        SQLStr = "INSERT INTO tbl_guncel  (a_id, a_tarih, a_mac, a_key, a_firma, a_user, a_lkod, a_ever, a_yver) "
        SQLStr &= " VALUES "
        SQLStr &= " ( "
        SQLStr &= " N'" & mID & "' ,"
        SQLStr &= " N'" & TTAR.TR2UK(TTAR.TARIH) & " " & TTAR.SAAT & "' ,"
        SQLStr &= " N'" & Trim(Microsoft.VisualBasic.Mid(ANAHTAR2, 1, 200)) & "' ,"
        SQLStr &= " N'" & Anahtar & "' ,"
        SQLStr &= " N'" & Replace(Trim(Microsoft.VisualBasic.Mid(KUL.FIRAD, 1, 200)), "'", "''") & "' ,"
        SQLStr &= " N'" & Replace(Trim(Microsoft.VisualBasic.Mid(KUL.ADI, 1, 50)), "'", "''") & "', "
        SQLStr &= " N'" & Replace(TextBox1.Text, "'", "''") & "', "
        SQLStr &= " N'" & Ever & "', "
        SQLStr &= " N'" & YVer & "' "
        SQLStr &= " ) "
        ' True is returned once the insert has been issued.
        SQL_KOS_2005(WBSQL, SQLStr, False)
        Return True
    End Function

End Class

' Watches a version number stored for module T-SET and enforces a demo period. Form_Init reads the
' version once into FDB_Ver, and Timer1 re-reads it and raises this form when the value is
' non-zero and different. Timer2 acts only when the demo flag is set. It checks the trial age
' against a web database keyed by a volume hash, or against local cash records when offline, and
' ends the program when the trial has expired. Form_Init must run before Timer1 fires, or FDB_Ver
' stays 0 and any stored version shows the form.
Imports eyaz
Public Class A_VerKon
    ''' <summary>
    ''' Baseline version captured by Form_Init, which each Timer1 tick compares against.
    ''' </summary>
    Public FDB_Ver As Long = 0
    Public Sub Form_Init()
        Dim SQL As String = ""
        Dim dt As New DataTable
        SQL = ""
        SQL = "SELECT a_modul, a_nosu"
        SQL &= " FROM tbl_dbver"
        SQL &= " WHERE a_modul = N'T-SET'"
        dt = eyazdll4.SQL_TABLO_NoMsg(eyazdll4.B_SQL, SQL, "T", False, False, False)
        FDB_Ver = eyazdll4.NULN(dt, 0, "a_nosu")
    End Sub

    Private Sub A_VerKon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' Hides instead of closing, so the form and its timers keep running and the form can
        ' reappear.
        Me.Visible = False
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim SqL As String
        Dim dt As New DataTable
        Dim _VER As Long = 0
        SqL = ""
        SqL = "SELECT a_modul, a_nosu"
        SqL &= " FROM tbl_dbver"
        SqL &= " WHERE a_modul = N'T-SET'"
        Try
            dt = eyazdll4.SQL_TABLO_NoMsg(eyazdll4.B_SQL, SqL, "T", False, False, False)
        Catch ex As Exception
            eyazdll4.MKUTU(ex.Message, "T", "Hata")
        End Try
        _VER = eyazdll4.NULN(dt, 0, "a_nosu")
        ' A zero value is ignored, so it never causes the form to be shown.
        If _VER = 0 Then
            Exit Sub
        End If
        ' For example, with FDB_Ver 5 and the table now holding 6, the form is maximized, made
        ' topmost and brought to the front.
        If _VER <> FDB_Ver Then
            Me.WindowState = FormWindowState.Maximized
            Me.Show()
            Me.TopMost = True
            Me.Visible = True
            Me.BringToFront()
        End If
    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim dt As New DataTable
        Dim SqL As String
        If genel.demo_kontrol Then
            If My.Computer.Network.IsAvailable Then
                ' Quotes in each inserted value are doubled to fit the SQL literals. The batch
                ' inserts a row for this machine's hash only when none exists, then returns the Id
                ' -1453 with the demo date. Otherwise it returns the existing Id and date, and
                ' GETDATE adds the server's current time as OTarih.
                SqL = "DECLARE @Table table
                    ( Id int, Tarih smalldatetime )
                    
                    DECLARE @Id int
                    DECLARE @Tarih smalldatetime
                    
                    INSERT INTO @Table
                    SELECT Id,Tarih 
                    FROM   bayi_demo
                    WHERE HardwareInfo ='" & ELisansExtensions.HardwareInfo.GetVolumeInfo().VolumeMd5.ToString().Replace("'", "''") & "'
                    
                    SELECT @Id = Count(Id) FRom @Table
                    
                    IF @Id =0
                    BEGIN 
                    	INSERT INTO bayi_demo
                    	(HardwareInfo, Tarih)
                    	VALUES('" & ELisansExtensions.HardwareInfo.GetVolumeInfo().VolumeMd5.ToString().Replace("'", "''") & "','" & eyazdll4.TTAR.TR2UK(genel.demo_tarih).Replace("'", "''") & "')
                        INSERT INTO @table
						VALUES(-1453 , '" & eyazdll4.TTAR.TR2UK(genel.demo_tarih).Replace("'", "''") & "')
                    END
                    SELECT  Id, Tarih,GETDATE() as  OTarih from @table"
                dt = eyazdll4.SQL_TABLO(eyazdll4.WebConStr(), SqL, "T", False, False, False)
                ' -1453 means the row was only just created, so the age check is skipped on this
                ' tick.
                If eyazdll4.NULN(dt, 0, "Id") <> -1453 Then
                    Dim AA As Integer = 0
                    ' Counts whole days from the registered date to the server time; 31 or more
                    ' days exceeds 30, and End terminates the process.
                    AA = CInt(DateDiff(DateInterval.Day, Convert.ToDateTime(eyazdll4.NULA(dt, 0, "Tarih")), Convert.ToDateTime(eyazdll4.NULA(dt, 0, "OTarih"))))
                    If AA > 30 Then
                        eyazdll4.MKUTU("Ücretsiz kullanım süreniz bitmiştir", "T", "Uyarı")
                        End
                    End If
                End If
            Else
                Dim Tar As DateTime = Convert.ToDateTime(genel.demo_tarih)
                ' Offline, the trial counts as expired once any nakitgc record is dated exactly 45
                ' days after the demo date.
                Tar = Tar.AddDays(45)
                Dim Tart As String = Tar.ToShortDateString
                SqL = "SELECT COUNT(a_id) as EB from " & eyazdll4.KUL.tper & "nakitgc WHERE a_tarih ='" & eyazdll4.TTAR.TR2UK(Tart).Replace("'", "''") & "'"
                dt = eyazdll4.SQL_TABLO(SqL, "T", False, False, False)
                If eyazdll4.NULN(dt, 0, "EB") > 0 Then
                    eyazdll4.MKUTU("Ücretsiz kullanım süreniz bitmiştir", "T", "Uyarı")
                    End
                End If
            End If
        End If
    End Sub
End Class

' Imports rows from a text file into a database table by turning each data line into an INSERT
' statement. Button4 picks the file into TextBox1, and Button1 then reads it through file number
' 1. The first line of the file gives the table name and the second gives the column names, and
' each line after the third becomes one row that is sent to SQL_KOS. SimpleButton1 opens the
' separate IMPORT_EXCELL form instead.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports eyaz.eyazdll4

Public Class SQL_DB_IC

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Button2.Tag = "1"
        Dispose()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim op As OpenFileDialog = New OpenFileDialog()
        ' The working directory is saved here and restored after the dialog, so picking a file in
        ' another folder does not change it.
        Dim caz As String = CurDir()
        op.Filter = "Contoso Veri Ambarları Dosyaları (*.vam)|*.vam|Tüm Dosyalar (*.*)|*.*"
        op.FilterIndex = 1

        If op.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = op.FileName.ToString()
        End If
        TextBox1.Focus()
        ChDir(caz)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim s_ As String = ""
        Dim a_ As DataTable = New DataTable
        Dim i_ As Long = 0
        Dim dondu As Integer = 0
        Dim tbl_adi_ As String = ""
        Dim fld_adi_ As String = ""
        Dim fld_deg_ As String = ""
        Dim yzz_okunan_ As String = ""
        Dim prg_adet_ As Long = 0

        '2 bilgi ilk satırda tablo adı ikinci satır alan adları taslak halinde , ile ayrık olacak şekilde oluşturulacak
        'SERİ / SS  AÇ
        Try
            ' The whole file is read once only to count its lines for the progress bar, and then
            ' it is opened again as file 1 for reading line by line.
            Dim File_Line() As String = IO.File.ReadAllLines(TextBox1.Text)
            prg_adet_ = File_Line.Length - 1
            FileOpen(1, TextBox1.Text, OpenMode.Input)
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
            Exit Sub
        End Try


        'TABLO  ADI
        Try
            tbl_adi_ = LineInput(1)
            fld_adi_ = LineInput(1)
            ' The third line is used up here, so the data rows start on the fourth line. A file
            ' with fewer lines makes LineInput throw, and file 1 is closed before leaving.
            fld_deg_ = LineInput(1)
        Catch ex As Exception
            SORU("Hata", ex.Message, "T")
            FileClose(1)
            Exit Sub
        End Try

        tbl_adi_ = tbl_adi_.Replace(Chr(34), Chr(32))
        fld_adi_ = fld_adi_.Replace(Chr(34), Chr(32))
        fld_deg_ = fld_deg_.Replace(Chr(34), Chr(32))
        tbl_adi_ = Trim(tbl_adi_)
        fld_adi_ = Trim(fld_adi_)
        fld_deg_ = Trim(fld_deg_)
        fld_adi_ = fld_adi_.Replace(Chr(9), Chr(44))


        FARE(Me, 1)
        ProgressBar1.Visible = True
        ' The maximum is the line count minus one. A 10-line file gives a maximum of 9, while the
        ' loop runs 7 times.
        ProgressBar1.Maximum = prg_adet_
        prg_adet_ = 0

        Do Until EOF(1)
            yzz_okunan_ = LineInput(1)
            yzz_okunan_ = yzz_okunan_.Replace(Chr(34), Chr(32))
            yzz_okunan_ = Trim(yzz_okunan_)
            yzz_okunan_ = yzz_okunan_.Replace(Chr(9), Chr(44))
            s_ = ""

            ' When CheckBox1 is checked, IDENTITY_INSERT is switched on and off around each single
            ' INSERT within the same statement string.
            If CheckBox1.Checked = True Then
                s_ = s_ + " SET IDENTITY_INSERT " & tbl_adi_ & " ON "
            End If
            s_ = s_ + " INSERT INTO " & tbl_adi_ & " ( "
            s_ = s_ + " " & fld_adi_
            'VALUES
            s_ = s_ + " )"
            'values(
            s_ = s_ + " Values ( "
            s_ = s_ + " " & yzz_okunan_

            s_ = s_ + " )"
            If CheckBox1.Checked = True Then
                s_ = s_ + " SET IDENTITY_INSERT " & tbl_adi_ & " OFF "
            End If
            SQL_KOS(s_, False)
            prg_adet_ = prg_adet_ + 1
            ProgressBar1.Value = prg_adet_
        Loop

        FileClose(1)
        FARE(Me, 0)
        SORU("Bilgi", "Tablo alma işlemi tamamlandı.", "T")
        ProgressBar1.Visible = False
        TextBox1.Focus()

    End Sub

    Private Sub SQL_DB_IC_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub SQL_DB_IC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim F_sport_ As IMPORT_EXCELL = New IMPORT_EXCELL()

        ' Each click creates a new IMPORT_EXCELL window as a child of F_ANA.
        F_sport_.MdiParent = F_ANA
        F_sport_.Show()
    End Sub
End Class

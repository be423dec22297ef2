' Imports a print-layout design from a text file the user picks into the current company's tables,
' then refreshes the list of designs. Button5_Click reads every file line into ListBox2 and uses
' that list as its only line buffer, reading each line by setting SelectedIndex and then Text. It
' takes eight header values from the first eight lines and asks for confirmation. It then finds
' the tagged blocks <BASLIK> and <A> through <E>, writes one master row to fisdizmas and one
' fisdizdet row per block line, all under one new key. BUL then reloads DGV1 with the master rows
' whose a_tur matches the a_id of the current DGV0 row.
Imports System.Data.Common

Imports MySql.Data.MySqlClient


Imports eyaz
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

Imports System.Math
Imports DevExpress.Utils
Imports AxCIDv5CALLERIDLib
Imports FastReport

Partial Public Class FIS_DIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports one design file in three steps: load the lines, read the fixed header and tagged
    ''' blocks, then issue one INSERT per row through SQL_KOS. The refresh through BUL runs at the
    ''' end whether or not the user confirmed.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim ALN As String = ""
        Dim DOS As String = ""
        Dim ALN2 As String = ""

        Dim SQL As String

        Dim A As Long = 0
        Dim B As Long = 0

        Dim BAS As Long
        Dim SON As Long

        Dim KID As Long
        Dim ACK As String
        Dim SUT, UZN, YSL As Long
        Dim FNT As String
        Dim FGN, SFR As Long

        Dim EU, EY, ET As Long
        Dim EF, EA, ES2 As String

        Dim AD As String = ""
        Dim A1 As String = ""
        Dim A2 As String = ""
        Dim A3 As String = ""
        Dim A4 As String = ""

        Dim DT As New DataTable
        Dim EKD As Long = 0

        ' The working directory is saved here and restored by ChDir after the dialog, because
        ' picking a file in an OpenFileDialog can change the process working directory.
        ALN = CurDir()
        Dim OFD As New OpenFileDialog()
        OFD.InitialDirectory = ALN
        OFD.Filter = "Tasarım Dosyaları (*.FDZ)|*.FDZ|Tüm Dosyalar (*.*)|*.*"
        OFD.FilterIndex = 1
        ' On Cancel the handler leaves at once, so nothing is read or written and BUL is not
        ' called.
        If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DOS = OFD.FileName.ToString
        Else
            DGV0.Focus()
            Exit Sub
        End If
        ChDir(ALN)
        ListBox2.Items.Clear()
        If DOS <> "" Then
            'Dosya yolu alındı açılıyor.
            FileOpen(1, DOS, OpenMode.Input)
            'Her satır okunup Listbox'a atılıyor.
            Do Until EOF(1)
                ListBox2.Items.Add(LineInput(1))
            Loop
            FileClose(1)
        End If
        ' The first eight lines are positional: 0 is the type id KID, 1 is the description ACK
        ' shown in both prompts, and 2 to 7 are copied into every detail row. Val turns
        ' non-numeric text into 0. The file needs at least eight lines, because setting a
        ' SelectedIndex past the end of the list throws.
        ListBox2.SelectedIndex = 0
        KID = Val(Trim(ListBox2.Text))
        ListBox2.SelectedIndex = 1
        ACK = ListBox2.Text
        ListBox2.SelectedIndex = 2
        SUT = Val(Trim(ListBox2.Text))
        ListBox2.SelectedIndex = 3
        UZN = Val(Trim(ListBox2.Text))
        ListBox2.SelectedIndex = 4
        YSL = Val(Trim(ListBox2.Text))
        ListBox2.SelectedIndex = 5
        FNT = ListBox2.Text
        ListBox2.SelectedIndex = 6
        FGN = Val(Trim(ListBox2.Text))
        ListBox2.SelectedIndex = 7
        SFR = Val(Trim(ListBox2.Text))


        ' Everything that writes to the database runs only when the answer equals XL_Evet.
        If SORU("Bilgi", ACK + vbNewLine + Sozlukde_Bul(" tasarım kaydını çalışılan firmaya aktarmak istiyormusunuz ? ", L_LISAN), "EH") = XL_Evet Then

            ' The scan records the index of each tag, so if a tag appears twice the last
            ' occurrence wins. BAS and SON are Longs that start at 0. A block whose tags are
            ' absent keeps the positions found for the previous block.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<BASLIK>" Then BAS = A
                If ListBox2.Text = "</BASLIK>" Then SON = A
            Next
            B = 0

            ' The five lines after <BASLIK> are read in order as AD, A1, A2, A3 and A4. The INSERT
            ' below stores A4 as a_sql, AD as a_aciklama, A2 as a_ondeger and A3 as a_yazdosya.
            A = BAS + 1
            ListBox2.SelectedIndex = A
            ALN2 = ListBox2.Text
            AD = ALN2
            A = A + 1
            ListBox2.SelectedIndex = A
            ALN2 = ListBox2.Text
            A1 = ALN2
            A = A + 1
            ListBox2.SelectedIndex = A
            ALN2 = ListBox2.Text
            A2 = ALN2
            A = A + 1
            ListBox2.SelectedIndex = A
            ALN2 = ListBox2.Text
            A3 = ALN2
            A = A + 1
            ListBox2.SelectedIndex = A
            ALN2 = ListBox2.Text
            A4 = ALN2

            ' The new master key is one above the largest existing a_kid: if MAX returns 41, EKD
            ' becomes 42. The master row and every detail row below share this key.
            SQL = ""
            SQL = "SELECT MAX(a_kid) AS EB"
            SQL = SQL & " FROM " & KUL.tfrm & "fisdizmas"

            DT = SQL_TABLO(SQL, "T", False, False, False)
            EKD = NULN(DT, 0, "EB") + 1

            SQL = ""
            ' KUL.tfrm is prepended to the table name, so the rows go to the current company's
            ' tables. Each text value is wrapped as an N'...' literal with its single quotes
            ' doubled, so a quote in the file stays inside the literal.
            SQL = "INSERT INTO " & KUL.tfrm & "fisdizmas (a_kid, a_tur, a_sql, a_aciklama, a_ondeger, a_yazdosya)"
            SQL = SQL & " VALUES "
            SQL = SQL & " ( "
            SQL = SQL & " " & EKD & ", "
            SQL = SQL & " " & KID & ", "
            SQL = SQL & " N'" & Replace(A4, "'", "''") & "' , "
            SQL = SQL & " N'" & Replace(AD, "'", "''") & "' , "
            SQL = SQL & " N'" & Replace(A2, "'", "''") & "', "
            SQL = SQL & " N'" & Replace(A3, "'", "''") & "' "
            SQL = SQL & " ) "
            SQL_KOS(SQL, False)

            ' Block A: finds the <A> and </A> lines, then inserts one detail row per line between
            ' them.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<A>" Then BAS = A
                If ListBox2.Text = "</A>" Then SON = A
            Next
            B = 0

            ' Only the lines strictly between the tags are used, so tags on adjacent lines insert
            ' nothing. B numbers the rows of each block from 0 and is stored as a_sira.
            For A = BAS + 1 To SON - 1
                ListBox2.SelectedIndex = A
                ALN2 = ListBox2.Text

                ' Each block line is fixed-width: columns 1-5, 6-10 and 11-15 are numbers, 16-20
                ' and 21-30 are trimmed text, and everything from column 31 to the end is kept
                ' untrimmed. For example, "    3   12    8    L      TEXTX" gives EU=3, EY=12,
                ' ET=8, EF="L", EA="TEXT" and ES2="X". On a short line Mid returns empty text, so
                ' the missing numbers become 0.
                EU = Val(Trim(Mid(ALN2, 1, 5)))
                EY = Val(Trim(Mid(ALN2, 6, 5)))
                ET = Val(Trim(Mid(ALN2, 11, 5)))
                EF = Trim(Mid(ALN2, 16, 5))
                EA = Trim(Mid(ALN2, 21, 10))
                ES2 = Mid(ALN2, 31, Len(ALN2))

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                ' The values map by position: EU, EY and ET go to a_satir, a_sutun and a_uzunluk,
                ' and EF, EA and ES2 go to a_yasla, a_tip and a_alan. The six header values SUT,
                ' UZN, YSL, FNT, FGN and SFR fill the last six columns in that order.
                SQL = SQL & " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & EKD & ","
                SQL = SQL & " " & KID & ","
                ' The literal section letter is the only value that tells the rows of one block
                ' apart from those of another under the same key.
                SQL = SQL & "'A',"
                SQL = SQL & " " & B & ", "
                SQL = SQL & " " & EU & ", "
                SQL = SQL & " " & EY & ", "
                SQL = SQL & " " & ET & ", "
                SQL = SQL & " N'" & Replace(EF, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(EA, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(ES2, "'", "''") & "', "
                SQL = SQL & " " & SUT & ", "
                SQL = SQL & " " & UZN & ", "
                SQL = SQL & " " & YSL & ", "
                SQL = SQL & " N'" & Replace(FNT, "'", "''") & "',  "
                SQL = SQL & " " & FGN & ", "
                SQL = SQL & " " & SFR & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                B = B + 1
            Next

            ' Block B: the same parsing and insert as block A, except that the letter is 'B' and B
            ' restarts at 0.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<B>" Then BAS = A
                If ListBox2.Text = "</B>" Then SON = A
            Next
            B = 0

            For A = BAS + 1 To SON - 1
                ListBox2.SelectedIndex = A
                ALN2 = ListBox2.Text

                EU = Val(Trim(Mid(ALN2, 1, 5)))
                EY = Val(Trim(Mid(ALN2, 6, 5)))
                ET = Val(Trim(Mid(ALN2, 11, 5)))
                EF = Trim(Mid(ALN2, 16, 5))
                EA = Trim(Mid(ALN2, 21, 10))
                ES2 = Mid(ALN2, 31, Len(ALN2))

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL = SQL & " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & EKD & ","
                SQL = SQL & " " & KID & ","
                SQL = SQL & "'B',"
                SQL = SQL & " " & B & ", "
                SQL = SQL & " " & EU & ", "
                SQL = SQL & " " & EY & ", "
                SQL = SQL & " " & ET & ", "
                SQL = SQL & " N'" & Replace(EF, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(EA, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(ES2, "'", "''") & "', "
                SQL = SQL & " " & SUT & ", "
                SQL = SQL & " " & UZN & ", "
                SQL = SQL & " " & YSL & ", "
                SQL = SQL & " N'" & Replace(FNT, "'", "''") & "',  "
                SQL = SQL & " " & FGN & ", "
                SQL = SQL & " " & SFR & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                B = B + 1
            Next

            ' Block C: the same as block A with the letter 'C'.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<C>" Then BAS = A
                If ListBox2.Text = "</C>" Then SON = A
            Next
            B = 0

            For A = BAS + 1 To SON - 1
                ListBox2.SelectedIndex = A
                ALN2 = ListBox2.Text

                EU = Val(Trim(Mid(ALN2, 1, 5)))
                EY = Val(Trim(Mid(ALN2, 6, 5)))
                ET = Val(Trim(Mid(ALN2, 11, 5)))
                EF = Trim(Mid(ALN2, 16, 5))
                EA = Trim(Mid(ALN2, 21, 10))
                ES2 = Mid(ALN2, 31, Len(ALN2))

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL = SQL & " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & EKD & ","
                SQL = SQL & " " & KID & ","
                SQL = SQL & "'C',"
                SQL = SQL & " " & B & ", "
                SQL = SQL & " " & EU & ", "
                SQL = SQL & " " & EY & ", "
                SQL = SQL & " " & ET & ", "
                SQL = SQL & " N'" & Replace(EF, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(EA, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(ES2, "'", "''") & "', "
                SQL = SQL & " " & SUT & ", "
                SQL = SQL & " " & UZN & ", "
                SQL = SQL & " " & YSL & ", "
                SQL = SQL & " N'" & Replace(FNT, "'", "''") & "',  "
                SQL = SQL & " " & FGN & ", "
                SQL = SQL & " " & SFR & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                B = B + 1
            Next

            ' Block D: the same as block A with the letter 'D'.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<D>" Then BAS = A
                If ListBox2.Text = "</D>" Then SON = A
            Next
            B = 0

            For A = BAS + 1 To SON - 1
                ListBox2.SelectedIndex = A
                ALN2 = ListBox2.Text

                EU = Val(Trim(Mid(ALN2, 1, 5)))
                EY = Val(Trim(Mid(ALN2, 6, 5)))
                ET = Val(Trim(Mid(ALN2, 11, 5)))
                EF = Trim(Mid(ALN2, 16, 5))
                EA = Trim(Mid(ALN2, 21, 10))
                ES2 = Mid(ALN2, 31, Len(ALN2))

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL = SQL & " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & EKD & ","
                SQL = SQL & " " & KID & ","
                SQL = SQL & "'D',"
                SQL = SQL & " " & B & ", "
                SQL = SQL & " " & EU & ", "
                SQL = SQL & " " & EY & ", "
                SQL = SQL & " " & ET & ", "
                SQL = SQL & " N'" & Replace(EF, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(EA, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(ES2, "'", "''") & "', "
                SQL = SQL & " " & SUT & ", "
                SQL = SQL & " " & UZN & ", "
                SQL = SQL & " " & YSL & ", "
                SQL = SQL & " N'" & Replace(FNT, "'", "''") & "',  "
                SQL = SQL & " " & FGN & ", "
                SQL = SQL & " " & SFR & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                B = B + 1
            Next

            ' Block E: the same as block A with the letter 'E'. This is the last block read.
            For A = 0 To ListBox2.Items.Count - 1
                ListBox2.SelectedIndex = A
                If ListBox2.Text = "<E>" Then BAS = A
                If ListBox2.Text = "</E>" Then SON = A
            Next
            B = 0

            For A = BAS + 1 To SON - 1
                ListBox2.SelectedIndex = A
                ALN2 = ListBox2.Text

                EU = Val(Trim(Mid(ALN2, 1, 5)))
                EY = Val(Trim(Mid(ALN2, 6, 5)))
                ET = Val(Trim(Mid(ALN2, 11, 5)))
                EF = Trim(Mid(ALN2, 16, 5))
                EA = Trim(Mid(ALN2, 21, 10))
                ES2 = Mid(ALN2, 31, Len(ALN2))

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "fisdizdet"
                SQL = SQL & " (a_kid, a_id, a_bolum, a_sira, a_satir, a_sutun, a_uzunluk, a_yasla, a_tip, a_alan, a_eboy, a_egen, a_efont, a_sifir, a_kurus, a_ssonu)"
                SQL = SQL & " VALUES ("
                SQL = SQL & " " & EKD & ","
                SQL = SQL & " " & KID & ","
                SQL = SQL & "'E',"
                SQL = SQL & " " & B & ", "
                SQL = SQL & " " & EU & ", "
                SQL = SQL & " " & EY & ", "
                SQL = SQL & " " & ET & ", "
                SQL = SQL & " N'" & Replace(EF, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(EA, "'", "''") & "', "
                SQL = SQL & " N'" & Replace(ES2, "'", "''") & "', "
                SQL = SQL & " " & SUT & ", "
                SQL = SQL & " " & UZN & ", "
                SQL = SQL & " " & YSL & ", "
                SQL = SQL & " N'" & Replace(FNT, "'", "''") & "',  "
                SQL = SQL & " " & FGN & ", "
                SQL = SQL & " " & SFR & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                B = B + 1
            Next
            ' The "T" argument is passed here instead of "EH", and the answer is not checked.
            SORU("Bilgi", ACK + vbNewLine + Sozlukde_Bul(" tasarım kaydı alındı", L_LISAN), "T")
            DGV0.Focus()
        End If

        ' Runs on both paths, so after an import DGV1 shows it whenever its KID equals the a_id of
        ' the row selected in DGV0.
        BUL()

        TextBox1.Focus()

        DGV0.Focus()
    End Sub


    ''' <summary>
    ''' Fills DGV1 with the master rows whose a_tur equals the a_id of the row currently selected in
    ''' DGV0.
    ''' </summary>
    Sub BUL()
        Dim FS As Long = 0

        Dim SQL As String = ""
        Dim DT As New DataTable

        ' When DGV0 has no current cell, reading RowIndex throws and the filter falls back to 0.
        ' Any other exception from NULN also ends up as 0.
        Try
            FS = NULN(DGV0, DGV0.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            FS = 0
        End Try

        SQL = "SELECT a_kid, a_tur, a_aciklama, a_ondeger, a_yazdosya, a_sql"
        SQL = SQL & " FROM " & KUL.tfrm & "fisdizmas"
        ' FS is a Long concatenated into the text, so it can only add digits and an optional minus
        ' sign to the WHERE clause.
        SQL = SQL & " WHERE(a_tur = " & FS & ")"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ' Binding the new DataTable replaces whatever DGV1 showed before, even when the query
        ' returns no rows.
        DGV1.DataSource = DT

    End Sub
End Class

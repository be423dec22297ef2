' Issues professional-service receipts (SMM) in bulk for a list of current accounts, then prints
' them by number range. The load handler fills the type combo and the grid style. Button3 loads
' every account into DG1, where the user types an amount, a VAT rate and a withholding rate per
' row. Button2 checks the starting receipt number and the period, then for each row with an amount
' writes an smm record, a TERS_ISLEM entry and an account balance update, giving consecutive
' receipt numbers. It leaves the first and last numbers in TextBox1 and TextBox2, which Button5
' walks to print each saved receipt. Button7 proposes a start number, the highest stored one plus
' one.
Imports eyaz.eyazdll4

Public Class SMM_TOP
    ''' <summary>
    ''' Keys are checked only when the current cell is column 3, the amount. Enter is swallowed, and
    ''' backspace, digits, '.' and ',' pass. Any other key is dropped by setting Handled. When the
    ''' current cell is column 4 or 5, every key passes.
    ''' </summary>
    Private Sub DateKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim No As Integer
        If DG1.CurrentCell.ColumnNumber = 3 Then
            Select Case Asc(e.KeyChar)
                Case Asc(ControlChars.Cr)
                    e.Handled = True
                Case Asc(ControlChars.Back)
                Case Asc("0") To Asc("9")
                Case Asc(".")
                Case Asc(",")
                Case Else
                    e.Handled = True
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Loads the maxid rows of type SMM with id 61 into the combo, with a_id as the value and a_adi
    ''' as the text. 61 is also the type that Button2 writes and Button5 prints.
    ''' </summary>
    Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim tblTUR As DataTable = New DataTable
        Dim sql As String
        sql = "Select a_gc, a_id, a_kod, a_adi"
        sql = sql & " From " & KUL.tper & "maxid"
        sql = sql & " Where  a_tur = N'SMM'"
        sql = sql & " and  a_id = 61"
        sql = sql & " Order By a_adi"
        tblTUR = SQL_TABLO(sql, "T", False, False, False)
        LCD_doldur(tblTUR, "a_id", "a_adi", cb)
        Exit Sub
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Tag is set to "1" before the form is released. CIKART receives the same title that
        ' FormClosing passes.
        Button6.Tag = "1"
        U_YONET.CIKART("Toplu Serbest Meslek Makbuzu")
        Me.Dispose()
    End Sub
    Sub form_ilkle()
        ' Builds the only table style for DG1. Its MappingName "CAR" matches the table name that
        ' cari_yukle passes to SQL_TABLO, and that match is how the DataGrid picks this style for
        ' the bound table.
        Dim tair(6) As DataGridTextBoxColumn
        Dim TS_tair As New DataGridTableStyle
        With TS_tair
            .AllowSorting = False
            .AlternatingBackColor = System.Drawing.Color.LightSteelBlue
            .BackColor = System.Drawing.Color.White
            .ForeColor = System.Drawing.Color.DimGray
            .GridLineColor = System.Drawing.Color.DimGray
            .HeaderBackColor = System.Drawing.Color.DimGray
            .HeaderFont = New Font("Tahoma", 8, FontStyle.Bold)
            .HeaderForeColor = System.Drawing.Color.Lavender
            .SelectionBackColor = System.Drawing.Color.DimGray
            .SelectionForeColor = System.Drawing.Color.White
            .MappingName = "CAR"
            .PreferredColumnWidth = 125
            .PreferredRowHeight = 15
        End With

        tair(0) = New DataGridTextBoxColumn
        tair(0).HeaderText = "C.İD"
        tair(0).MappingName = "a_id"
        ' Width 0 hides the account id but keeps it bound, so Button2 can still read a_id from
        ' each row.
        tair(0).Width = 0
        tair(0).NullText = ""
        tair(0).ReadOnly = True
        tair(0).TextBox.ForeColor = Color.White
        tair(0).TextBox.BackColor = Color.DimGray
        tair(0).TextBox.Enabled = False
        TS_tair.GridColumnStyles.Add(tair(0))

        tair(1) = New DataGridTextBoxColumn
        tair(1).HeaderText = "C.Kod"
        tair(1).MappingName = "a_kod"
        tair(1).Width = 60
        tair(1).NullText = ""
        tair(1).ReadOnly = True
        tair(1).TextBox.ForeColor = Color.White
        tair(1).TextBox.BackColor = Color.DimGray
        tair(1).TextBox.Enabled = False
        TS_tair.GridColumnStyles.Add(tair(1))

        tair(2) = New DataGridTextBoxColumn
        tair(2).HeaderText = "Cari Adı"
        tair(2).MappingName = "a_adi"
        tair(2).Width = 250
        tair(2).NullText = ""
        tair(2).ReadOnly = True
        tair(2).TextBox.ForeColor = Color.White
        tair(2).TextBox.BackColor = Color.DimGray
        tair(2).TextBox.Enabled = False
        TS_tair.GridColumnStyles.Add(tair(2))

        tair(3) = New DataGridTextBoxColumn
        tair(3).HeaderText = "Makbuz Tutarı"
        tair(3).MappingName = "a_tut"
        tair(3).Width = 150
        tair(3).NullText = "0"
        tair(3).ReadOnly = False
        ' Only the amount column and the two rate columns are editable, and keys typed into them
        ' go through DateKeyPress.
        tair(3).Format = "###,###.00"
        tair(3).TextBox.ForeColor = Color.Red
        tair(3).TextBox.BackColor = Color.White
        tair(3).TextBox.Enabled = True
        TS_tair.GridColumnStyles.Add(tair(3))

        tair(4) = New DataGridTextBoxColumn
        tair(4).HeaderText = "Kdv Oranı (%)"
        tair(4).MappingName = "a_kdv"
        tair(4).Width = 100
        tair(4).NullText = "0"
        tair(4).ReadOnly = False
        tair(4).Format = "###,###"
        tair(4).TextBox.ForeColor = Color.Red
        tair(4).TextBox.BackColor = Color.White
        tair(4).TextBox.Enabled = True
        TS_tair.GridColumnStyles.Add(tair(4))

        tair(5) = New DataGridTextBoxColumn
        tair(5).HeaderText = "G.V.S. Oranı (%)"
        tair(5).MappingName = "a_gvs"
        tair(5).Width = 100
        tair(5).NullText = "0"
        tair(5).ReadOnly = False
        tair(5).Format = "###,###"
        tair(5).TextBox.ForeColor = Color.Red
        tair(5).TextBox.BackColor = Color.White
        tair(5).TextBox.Enabled = True
        TS_tair.GridColumnStyles.Add(tair(5))

        ' GridColumnStyles is indexed by position, so 3, 4 and 5 are the amount, VAT and
        ' withholding columns only while the Add order above stays the same.
        Dim NoColumnTextBox As DataGridTextBoxColumn = CType(TS_tair.GridColumnStyles(3), DataGridTextBoxColumn)
        AddHandler NoColumnTextBox.TextBox.KeyPress, AddressOf DateKeyPress

        Dim NoColumnTextBox1 As DataGridTextBoxColumn = CType(TS_tair.GridColumnStyles(4), DataGridTextBoxColumn)
        AddHandler NoColumnTextBox1.TextBox.KeyPress, AddressOf DateKeyPress

        Dim NoColumnTextBox2 As DataGridTextBoxColumn = CType(TS_tair.GridColumnStyles(5), DataGridTextBoxColumn)
        AddHandler NoColumnTextBox2.TextBox.KeyPress, AddressOf DateKeyPress

        DG1.TableStyles.Add(TS_tair)
    End Sub
    Sub cari_yukle()
        Dim sql As String = ""
        Dim ds As New DataSet
        Dim tbl As New DataTable
        sql = ""
        ' Every account row is read, with a_grup1, a_grup2 and a_grup3 aliased to the grid's
        ' editable column names. Edits made in DG1 stay in this DataTable, which Button2_Click
        ' reads, and nothing here writes them back.
        sql = "Select a_id, a_kod, a_adi, a_grup1 as a_tut, a_grup2 as a_kdv, a_grup3 as a_gvs"
        sql = sql & " From " & KUL.tfrm & "cari"
        FARE(Me, 1)
        tbl = SQL_TABLO(sql, "CAR", False, True, False)
        DG1.DataSource = tbl
        DG1.ReadOnly = False
        FARE(Me, 0)
    End Sub
    Private Sub SMM_TOP_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        U_YONET.CIKART("Toplu Serbest Meslek Makbuzu")
    End Sub
    Private Sub SMM_TOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo and the grid style are set up before any data is bound. The receipt date
        ' starts as today's date through TTAR.KTAR.
        tur_doldur(ComboBox1)
        form_ilkle()
        TextBox5.Text = TTAR.KTAR(Date.Now.ToShortDateString)
        Me.Location = New System.Drawing.Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim tbl As DataTable
        Dim tbl2 As DataTable
        Dim i As Integer
        ' The starting number and the numbers after it, one per listed account with an amount,
        ' are checked against saved receipts.
        If Microsoft.VisualBasic.Trim(TextBox8.Text) = "" Then
            SORU("Uyarı", "Başlangıç belge nosu boş olamaz.", "T")
            TextBox8.Focus()
            Exit Sub
        End If

        ' DG1.DataSource stays Nothing until Button3 has run cari_yukle.
        tbl = DG1.DataSource
        If tbl Is Nothing Then
            SORU("Uyarı", "Önce cari listesini yükleyin.", "T")
            Exit Sub
        End If

        Dim sqlq As String
        Dim BAS_NO As Long = CLng(Val(TextBox8.Text))
        Dim ADET As Long = 0
        ' ADET counts the rows with a non-zero amount. The zero-amount rows are skipped later
        ' without taking a number.
        For i = 0 To tbl.Rows.Count - 1
            If NULD(tbl, i, "a_tut") <> 0 Then ADET += 1
        Next i
        sqlq = "SELECT a_islemno"
        sqlq = sqlq & " FROM " & KUL.tper & "smm"
        sqlq = sqlq & " WHERE  a_belgeno IN (N'" & BAS_NO & "'"
        ' Example: start 100 with three rows that have amounts gives ADET 3 and IN (N'100',
        ' N'101', N'102'). With ADET 0 this loop adds nothing, and only the start number is
        ' checked.
        For i = 1 To ADET - 1
            sqlq = sqlq & ", N'" & (BAS_NO + i) & "'"
        Next i
        sqlq = sqlq & ");"
        tbl2 = SQL_TABLO(sqlq, "T", False, False, False)
        If tbl2.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış", "T")
            TextBox8.Focus()
            Exit Sub
        End If

        ' The period check on the receipt date runs only when MaliDonemKontrolPrm is 1. A failed
        ' check stops before anything is written.
        If MaliDonemKontrolPrm = 1 Then
            If MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
        End If
        Dim id, ID_Cari, ID_End As Long

        Dim MEB_ID As Double
        Dim YKDV As Double
        Dim YGVS As Double
        Dim MEB_TOP As Double

        Dim KDV_TOP As Double
        Dim GVS_TOP As Double
        Dim YEK_TOP As Double
        Dim NET_TOP As Double
        Dim islemno As String
        Dim sql As String
        Dim MAKBUZ_NO As Double
        FARE(Me, 1)

        tbl = DG1.DataSource
        ' MAKBUZ_NO is the running receipt number. It advances once for each row that reaches the
        ' end of the loop body.
        MAKBUZ_NO = Val(TextBox8.Text)
        ' 61 is the record type written to a_tur and passed to TSAY.MAX_FIS_SMM and TERS_ISLEM,
        ' and it also chooses the balance update below.
        ID_End = 61


        For i = 0 To tbl.Rows.Count - 1

            MEB_TOP = NULD(tbl, i, "a_tut")
            YKDV = NULD(tbl, i, "a_kdv")
            YGVS = NULD(tbl, i, "a_gvs")

            ID_Cari = NULN(tbl, i, "a_id")
            ' When parameter 098 is 1, an account that fails CariIslemKontrol is skipped like a
            ' zero-amount row. The GoTo lands after the increment, so that row takes no receipt
            ' number.
            If Val(Parametre(-1, "098")) = 1 Then
                If CariIslemKontrol(ID_Cari, ID_End) = False Then GoTo yaz
            End If

            If MEB_TOP = 0 Then GoTo yaz

            '*** Serbest meslek makbuzu Kayıt ***
            id = TSAY.MAX_FIS_SMM(ID_End, 1)
            ' The record id is left-padded with zeros to ten characters, so id 42 becomes
            ' "0000000042". An id of ten or more digits is kept as it is.
            islemno = id.ToString
            If islemno.Length < 10 Then
                islemno = New String("0"c, 10 - islemno.Length) + islemno
            End If


            MEB_ID = MEB_TOP


            ' Example: amount 1000, VAT 18 and withholding 20 give KDV_TOP 180, NET_TOP 1180,
            ' GVS_TOP 200, YEK_TOP 800 and NET_TOP2 980 (net plus VAT). So a_toplam gets 1180,
            ' a_yekun 980 and a_net 800. Both tax amounts go through kurus with 2.
            KDV_TOP = kurus(MEB_TOP / 100 * YKDV, (2))
            NET_TOP = MEB_TOP + KDV_TOP
            GVS_TOP = kurus(MEB_TOP / 100 * YGVS, (2))
            YEK_TOP = MEB_TOP - GVS_TOP
            Dim NET_TOP2 As Double = YEK_TOP + KDV_TOP
            sql = ""
            sql = "INSERT INTO " & KUL.tper & "smm "
            sql = sql & "(a_id, a_tur, a_islemno, a_belgeno, a_cid, a_tarih, a_ack, a_mebla, a_ykdv, a_ygvs, a_kdv, a_toplam, a_gvs, a_yekun, a_net,  "
            sql = sql & " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            sql = sql & " SELECT "
            sql = sql & " " & id & " AS a_id, "
            sql = sql & " " & ID_End & " AS a_tur, "
            sql = sql & " N'" & islemno & "' AS a_islemno, "
            sql = sql & " N'" & MAKBUZ_NO & "' AS a_belgeno, "
            sql = sql & "  " & ID_Cari & "  AS a_cid, "
            ' The receipt date comes from TextBox5, converted by TTAR.TR2UK. The description has
            ' its single quotes doubled so it can sit inside the N'...' literal.
            sql = sql & " N'" & TTAR.TR2UK(TextBox5.Text).ToString & "' AS a_tarih, "
            sql = sql & " N'" & Replace(TextBox9.Text, "'", "''") & "' AS a_ack, "
            sql = sql & " " & MEB_TOP & " AS a_mebla, "
            sql = sql & " " & YKDV & " AS a_ykdv, "
            sql = sql & " " & YGVS & " AS a_ygvs, "
            sql = sql & " " & KDV_TOP & " AS a_kdv, "
            sql = sql & " " & NET_TOP & " AS a_toplam, "
            sql = sql & " " & GVS_TOP & " AS a_gvs, "
            sql = sql & " " & NET_TOP2 & " AS a_yekun, "
            sql = sql & " " & YEK_TOP & " AS a_net, "
            sql = sql & " N'" + KUL.KOD + "' AS a_cuser, "
            sql = sql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
            sql = sql & " N'" & System.DateTime.Now.ToShortTimeString & "' AS a_ctime, "
            sql = sql & " N'" + KUL.KOD + "' AS a_muser, "
            sql = sql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
            sql = sql & " N'" & System.DateTime.Now.ToShortTimeString & "' AS a_mtime;"
            ' The ledger entry and the balance update happen only if the insert succeeds, and the
            ' balance update also needs EX.EKLE to succeed.
            If SQL_KOS(sql) Then
                Dim EX As New TERS_ISLEM
                EX.T03_T_ID = ID_Cari ' Evrak Cari ID    
                EX.T04_ISLEM_NO = islemno ' REF İşlem No
                ' The ledger entry carries the running MAKBUZ_NO of this receipt.
                EX.T05_BELGE_NO = MAKBUZ_NO.ToString  ' Fatura No
                EX.T06_REF_ID = ID_Cari  '  REF ID
                EX.T07_TARIH = TextBox5.Text
                ' The ledger amount is NET_TOP2, the amount less withholding plus VAT. The same
                ' value is added to the account by cari_guncelle.
                EX.T09_MEBLA = NET_TOP2  ' Evrak Tutar            
                EX.T10_YER = "SMM"
                EX.T11_YER_ID = id.ToString
                EX.T12_YER_TUR = ID_End
                If EX.EKLE(ID_End) = True Then


                    ' ID_End is always 61 in this method, so this branch runs whenever EX.EKLE
                    ' returns True.
                    If ID_End = 61 Then
                        BG.cari_guncelle(ID_Cari, NET_TOP2, "B" + "+")
                    End If

                End If
            End If
            '*** Serbest meslek makbuzu Kayıt ***
            MAKBUZ_NO = MAKBUZ_NO + 1
yaz:
        Next i
        FARE(Me, 0)
        SORU("Bilgi", "Otomatik Serbest Meslek Makbuzu kesim işlemi tamamlandı", "T")
        ' Example: start 100 with three receipts leaves MAKBUZ_NO at 103, so TextBox2 shows 102.
        ' If no receipt is written, it shows one below the start, and Button5's loop then runs
        ' zero times.
        TextBox1.Text = TextBox8.Text
        TextBox2.Text = MAKBUZ_NO - 1

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        cari_yukle()
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        ' Date key handling for TextBox5 is left to the shared KeyDown_DATE and KeyPress_DATE
        ' helpers.
        KeyDown_DATE(TextBox5, e)
    End Sub
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Moves focus forward to the next tab stop, nested controls included, without wrapping
        ' past the last one.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim mtbl As DataTable = New DataTable
        Dim EB_ID As Long
        Dim comm As String
        Dim DIZIN As New sinifmatbu

        FARE(Me, 1)


        ' Walks the inclusive range that Button2_Click left in TextBox1 and TextBox2. Numbers with
        ' no saved receipt are skipped, and only the first row found for a number is printed.
        For veri As Long = CLng(Val(TextBox1.Text)) To CLng(Val(TextBox2.Text))

            comm = ""
            comm = "SELECT a_id, a_belgeno"
            comm = comm & " FROM " & KUL.tper & "smm "
            comm = comm & " WHERE (a_belgeno = N'" & veri & "')"

            mtbl = SQL_TABLO(comm, "T", False, False, False)

            If mtbl.Rows.Count = 0 Then GoTo atla


            EB_ID = NULN(mtbl, 0, "a_id")
            DIZIN.YAZDIR(61, EB_ID, "yaz.bat")
            Dim A1 As Date
            Dim A2 As Date
            A1 = Date.Now
            A2 = A1
            ' Busy-waits until DateDiff has counted two second boundaries, a pause of roughly one
            ' to two seconds after each print. The UI thread is held during the wait.
            Do While DateDiff(DateInterval.Second, A1, A2) < 2
                A2 = Date.Now
            Loop
atla:

        Next veri
        FARE(Me, 0)

        SORU("Bilgi", "Otomatik Serbest Meslek Makbuzu basım işlemi tamamlandı", "T")

    End Sub

    Private Sub DG1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DG1.Navigate

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim mtbl As DataTable
        Dim comm As String
        Dim ID_End As Long
        ID_End = Val(Trim(ComboBox1.SelectedValue.ToString))
        comm = ""
        ' The suggested start number is the highest a_belgeno, read as an integer, plus one. For
        ' example, a maximum of 250 suggests 251.
        comm = "SELECT     MAX(CAST(a_belgeno AS int)) AS ebbn"
        comm = comm & " FROM " & KUL.tper & "smm "
        mtbl = SQL_TABLO(comm, "TABLO", False, False, False)
        TextBox8.Text = NULN(mtbl, 0, "ebbn") + 1
        mtbl.Dispose()

    End Sub
    ''' <summary>
    ''' Stages the lines of one stock document in tbl_fatklm under the current user's code, prints
    ''' them, then removes them. The first delete clears leftover rows for the same user, type and
    ''' id, so the copy adds no duplicate lines. The last delete leaves no staged rows behind.
    ''' </summary>
    Sub fis_bas(ByVal tur As Long, ByVal id As Long)
        Dim comm As String
        Dim DIZIN As New sinifmatbu
        comm = ""

        comm = "DELETE FROM tbl_fatklm"
        comm = comm & " WHERE (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_user = " & KUL.KOD & ")"
        SQL_KOS(comm, False)
        comm = ""

        comm = "INSERT INTO tbl_fatklm (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, a_user)"
        comm = comm & " SELECT a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_did, a_dtut, a_dkur, " & KUL.KOD & " as u_id"
        comm = comm & " FROM   " & KUL.tper & "stkhdet"
        comm = comm & " WHERE  (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ")"
        SQL_KOS(comm)
        DIZIN.YAZDIR(tur, id, "yaz.bat")


        comm = ""

        comm = "DELETE FROM tbl_fatklm"
        comm = comm & " WHERE (a_gc = N'C') AND (a_tur = " & tur & ") AND (a_id = " & id & ") AND (a_user = " & KUL.KOD & ")"
        SQL_KOS(comm, False)

    End Sub

    Private Sub TextBox5_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        ' On leaving the date box, its text is replaced with what tarih_mi returns, before Button2
        ' converts it with TTAR.TR2UK.
        TextBox5.Text = tarih_mi(TextBox5)
    End Sub
End Class

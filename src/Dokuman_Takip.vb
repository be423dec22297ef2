' Lists, adds, edits, deletes and opens the documents attached to one owner, which is the pair of
' DOK_TUR text and K_ID number that every query filters on, in the firm-prefixed dokuman table.
' Adding and editing share the GroupBox3 panel. Button40's Text ("Ekle" or "Kaydet") chooses
' between INSERT and UPDATE, and its Tag carries the id of the row being edited. Archive copies
' live as files under the folder read from Parametre followed by the firm number. Button48 packs
' the original into gzip, turns it into text and stores it in a_dokuman, and Button49 rebuilds a
' file from that text. Every change ends with DOKUMAN_BUL reloading the grid.
Imports eyaz.eyazdll4

Public Class Dokuman_Takip

    ''' <summary>
    ''' Base folder for archive files, with the firm number and a backslash appended after it; no
    ''' separator is inserted between the folder and the firm number. Every file-handling handler
    ''' reloads it from Parametre before use, so the value read at load is not relied on later.
    ''' </summary>
    Public EVRAK_KLASORU As String = ""

    ''' <summary>
    ''' Doubles each single quote so the text stays inside an N'...' literal; for example O'Neil
    ''' becomes O''Neil. All user-typed values in this form's SQL go through it.
    ''' </summary>
    Private Function SqlMetin(ByVal Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it; nothing is saved here.
        MyBase.Dispose()
    End Sub

    Private Sub Dokuman_Takip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim xFont As Font = New Drawing.Font("Arial", 8.0!, FontStyle.Regular)

        ' Each column's data name must match a column name returned by DOKUMAN_BUL; the grid binds
        ' by name, which is why the group name is selected under the alias a_gadi.
        XGrid1.X_Kolon_Ekle("T", 0, "Türü", "a_rtur", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 1, "Sahibi", "a_rid", 70, 70, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 2, "Id", "a_id", 80, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 3, "GrupId", "a_gid", 80, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 4, "Grup Adı", "a_gadi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 5, "Döküman Nosu", "a_no", 100, 100, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 6, "Tarih", "a_tarih", 80, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 7, "Döküman Adı", "a_adi", 180, 180, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 8, "Açiklaması", "a_ack", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 9, "Asıl Dosya", "a_i_dosya", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Kolon_Ekle("T", 10, "Arşiv Kopyası", "a_s_dosya", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, xFont)
        XGrid1.X_Tasarim_Yukle()

        EVRAK_KLASORU = Parametre(-1, "037")

        ' DOK_TUR and K_ID must already hold the owner's type and id when the form loads, because
        ' this first listing and every later query use them.
        DOKUMAN_BUL(DOK_TUR.Text, Val(K_ID.Text))

    End Sub
    ''' <summary>
    ''' Reloads the grid with every document of one owner. The LEFT OUTER JOIN keeps documents whose
    ''' group id matches no dokuman_grup row; their Grup Adı cell is left empty.
    ''' </summary>
    Public Sub DOKUMAN_BUL(ByVal Tur As String, ByVal Id As Long)
        Dim Sorgu As String = ""
        Dim adtab As New DataTable
        Sorgu = "SELECT " & KUL.tfrm & "dokuman.a_rtur, " & KUL.tfrm & "dokuman.a_rid, " & KUL.tfrm & "dokuman.a_id, " & KUL.tfrm & "dokuman.a_gid, " & KUL.tfrm & "dokuman_grup.a_adi AS a_gadi, " & KUL.tfrm & "dokuman.a_no, "
        Sorgu = Sorgu & " " & KUL.tfrm & "dokuman.a_tarih, " & KUL.tfrm & "dokuman.a_adi, " & KUL.tfrm & "dokuman.a_ack, " & KUL.tfrm & "dokuman.a_i_dosya, " & KUL.tfrm & "dokuman.a_s_dosya"
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "dokuman LEFT OUTER JOIN"
        Sorgu = Sorgu & " " & KUL.tfrm & "dokuman_grup ON " & KUL.tfrm & "dokuman.a_gid = " & KUL.tfrm & "dokuman_grup.a_id"
        Sorgu = Sorgu & " WHERE "
        Sorgu = Sorgu & " (" & KUL.tfrm & "dokuman.a_rtur = N'" & SqlMetin(Tur) & "') AND "
        Sorgu = Sorgu & " (" & KUL.tfrm & "dokuman.a_rid = " & Id & ")"

        ' Replacing the DataSource rebinds the grid, so the current selection is lost after each
        ' reload.
        adtab = SQL_TABLO(Sorgu, "T", False, False, False)
        XGrid1.DataSource = adtab

    End Sub

    ''' <summary>
    ''' Puts the panel into add mode: "Ekle" text and Tag "0". Button40 and Button48 read these
    ''' values to tell an unsaved entry from a saved one. The grid is disabled until Button40 or
    ''' Button39 hides the panel.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        XGrid1.Enabled = False
        GroupBox3.Visible = True
        D_BELGENO.Text = ""
        D_ADI.Text = ""
        ' The date field is prefilled with TTAR.TARIH(), and the rest of the fields are blanked.
        D_TARIH.TextBox1.Text = TTAR.TARIH()
        D_ORJINAL.Text = ""
        D_ARSIV.Text = ""
        D_GRUP.Text = ""
        D_ACIKLAMA.Text = ""
        Button40.Text = "Ekle"
        Button40.Tag = "0"
        D_BELGENO.Focus()
    End Sub
    Private Sub Button37_Click(sender As Object, e As EventArgs) Handles Button37.Click
        Dim bSN As Long = 0
        Try
            ' Reading the selected row can throw when nothing is selected; that case is treated as
            ' id 0, which means no selection.
            bSN = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            bSN = 0
        End Try
        If bSN = 0 Then
            SORU("Uyarı", "Düzeltilecek kayıt seçilmemiş", "T")
            XGrid1.Focus()
            Exit Sub
        End If

        XGrid1.Enabled = False
        GroupBox3.Visible = True
        D_BELGENO.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_no")
        D_ADI.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_adi")
        D_TARIH.TextBox1.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_tarih")
        D_ORJINAL.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_i_dosya")
        D_ARSIV.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_s_dosya")
        ' The group id is kept in D_GRUP.Tag. The INSERT and UPDATE read the id from there, not
        ' the text shown.
        D_GRUP.Tag = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_gid")
        ' The group name is looked up again by id instead of being taken from the grid's a_gadi
        ' cell; an id with no group row shows whatever VT_BILGI returns for a missing match.
        D_GRUP.Text = VT_BILGI(KUL.tfrm & "dokuman_grup", "a_id", "a_adi", Val(D_GRUP.Tag))
        D_ACIKLAMA.Text = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_ack")

        Button40.Text = "Kaydet"
        ' The row id stored here is what the UPDATE in Button40, the hex save in Button48, the
        ' restore in Button49 and LinkLabel3 use to find the record.
        Button40.Tag = bSN
        D_BELGENO.Focus()

    End Sub
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Dim Sorgu As String = ""
        Dim bsn As Long = 0
        Dim adi As String = ""
        Try
            bsn = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            bsn = 0
        End Try
        If bsn = 0 Then
            SORU("Uyarı", "Silinmek istenen kayıt seçilmemiş", "T")
            XGrid1.Focus()
            Exit Sub
        End If

        ' A "no" answer stops before any file or row is touched.
        If SORU("Uyarı", "Seçilen Kaydı ve Bağlı Dökümanı Silmek İstiyormusunuz ?", "HE") = XL_Hayir Then
            XGrid1.Focus()
            Exit Sub
        End If

        ' The archive file is deleted before the row. Errors are swallowed, so a missing or locked
        ' file does not stop the row from being deleted.
        adi = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_s_dosya")
        If Trim(adi) <> "" Then
            EVRAK_KLASORU = Parametre(-1, "037")
            Try
                System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & adi)
            Catch ex As Exception
            End Try
        End If


        Sorgu = "DELETE "
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "dokuman"
        Sorgu = Sorgu & " WHERE ("
        Sorgu = Sorgu & " a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "' AND  "
        Sorgu = Sorgu & " a_rid  = " & Val(K_ID.Text) & " AND "
        ' The row is identified by the owner pair plus the selected a_id, because a_id values are
        ' numbered within each owner.
        Sorgu = Sorgu & " a_id   = " & bsn & " )"
        SQL_KOS(Sorgu, False)

        DOKUMAN_BUL(DOK_TUR.Text, Val(K_ID.Text))

        SORU("Bilgi", "Kayıt Silindi", "T")
        XGrid1.Focus()


    End Sub
    Private Sub Button35_Click(sender As Object, e As EventArgs) Handles Button35.Click
        Dim bSN As Long = 0
        Dim adi As String = ""
        Try
            bSN = XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_id")
        Catch ex As Exception
            bSN = 0
        End Try
        If bSN = 0 Then
            SORU("Uyarı", "Gösterilecek kayıt seçilmemiş", "T")
            XGrid1.Focus()
            Exit Sub
        End If
        EVRAK_KLASORU = Parametre(-1, "037")
        Try
            adi = XGrid1.X_NULA(XGrid1.X_Secili_Satir, "a_s_dosya")
            ' Process.Start opens the archive copy with the program Windows associates with its
            ' extension. A missing file or a missing association shows up as the message below.
            Call Process.Start(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & adi)
        Catch exp As Exception
            SORU("Uyarı", exp.Message, "T")
            XGrid1.Focus()
            Exit Sub
        End Try


    End Sub


    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim nGo As Integer = 0
        Dim nNo As Integer = 0
        Dim Sorgu As String = ""
        Dim adtab As New DataTable
        Dim nSNo As Long = 0
        Dim _dos As String = ""
        Dim _idos As String = ""

        ' The two mode checks are separate Ifs. If the text is neither value, only the reload and
        ' panel close at the end run.
        If Button40.Text = "Ekle" Then
            EVRAK_KLASORU = Parametre(-1, "037")

            Sorgu = "SELECT MAX(a_id) AS EB_ID"
            Sorgu = Sorgu & " FROM " & KUL.tfrm & "dokuman"
            Sorgu = Sorgu & " WHERE (a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "') AND (a_rid = " & Val(K_ID.Text) & ")"

            adtab = SQL_TABLO(Sorgu, "T", False, False, False)
            ' Ids are numbered per owner: the new id is one more than the highest existing a_id
            ' for this DOK_TUR and K_ID pair, and it is also used in the archive file name.
            nSNo = (NULN(adtab, 0, "EB_ID")) + 1

            If D_ORJINAL.Text <> "" Then ' Orjinal Dokuman Seçilmişse
                'Arşiv Kopyası için BELGE ID yi üret.

                For nGo = Len(D_ORJINAL.Text) To 1 Step -1
                    If Mid(D_ORJINAL.Text, nGo, 1) = "." Then
                        nNo = nGo
                        Exit For
                    End If
                Next
                If nNo <> 0 Then '-- Orjinal döküman belgesinin uzantısı da alındı.
                    _idos = Trim(Mid(D_ORJINAL.Text, nNo + 1, Len(D_ORJINAL.Text)))
                    ' Builds the archive name from firm, type, owner id and new id. For firm 1,
                    ' type CARI, owner 25 and new id 4, the name is "1-CARI-25-4" with ".pdf"
                    ' appended.
                    _dos = Val(KUL.FIRMA) & "-" & DOK_TUR.Text & "-" & Val(K_ID.Text) & "-" & nSNo & ""
                    _dos = _dos & "." & _idos
                Else '-- Orjinal döküman belgesinin uzantısı yok.
                    _dos = Val(KUL.FIRMA) & "-" & DOK_TUR.Text & "-" & Val(K_ID.Text) & "-" & nSNo & ""
                End If

                Try
                    ' Overwrite is True, so an existing file with the same generated name is
                    ' replaced. A failure here is treated as a missing folder, and the user is
                    ' offered to create it and retry the copy once.
                    System.IO.File.Copy(D_ORJINAL.Text, EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & _dos, True)
                Catch ex As Exception
                    If SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü bulunamıyor.", L_LISAN) & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & Sozlukde_Bul(" Şimdi Oluşturulsun mu ?", L_LISAN), "EH") = XL_Evet Then
                        Try
                            System.IO.Directory.CreateDirectory(EVRAK_KLASORU & Val(KUL.FIRMA) & "\")
                            System.IO.File.Copy(D_ORJINAL.Text, EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & _dos, True)
                        Catch ex2 As Exception
                            SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü Oluşturulamıyor.", L_LISAN) & vbNewLine & vbNewLine & ex2.Message, "T")
                            ' Leaving here skips the INSERT, so no row is written without its
                            ' archive copy when an original was chosen.
                            Exit Sub
                        End Try
                    Else
                        Exit Sub
                    End If
                End Try

            End If

            ' On insert the creator and modifier columns get the same user and the same stamps.
            ' The time columns hold the converted date, a space and the short time, which
            ' LinkLabel3 later splits by position.
            Sorgu = "INSERT INTO " & KUL.tfrm & "dokuman (a_rtur, a_rid, a_id, a_gid, a_no, a_tarih, a_adi, a_ack, a_i_dosya, a_s_dosya, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime)"
            Sorgu = Sorgu & " VALUES "
            Sorgu = Sorgu & " ( "
            Sorgu = Sorgu & " '" & SqlMetin(DOK_TUR.Text) & "', "
            Sorgu = Sorgu & " " & Val(K_ID.Text) & ", "
            Sorgu = Sorgu & " " & nSNo & ", "
            Sorgu = Sorgu & " " & Val(D_GRUP.Tag) & ", "
            Sorgu = Sorgu & " N'" & SqlMetin(D_BELGENO.Text) & "', "
            Sorgu = Sorgu & " N'" & SqlMetin(D_TARIH.TarihUk) & "', "
            Sorgu = Sorgu & " N'" & SqlMetin(D_ADI.Text) & "', "
            Sorgu = Sorgu & " N'" & SqlMetin(D_ACIKLAMA.Text) & "', "
            Sorgu = Sorgu & " N'" & SqlMetin(D_ORJINAL.Text) & "', "
            ' _dos stays empty when no original was chosen, so the row is stored with no archive
            ' name.
            Sorgu = Sorgu & " N'" & SqlMetin(_dos) & "', "
            Sorgu = Sorgu & " " & Val(KUL.KOD) & ", "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "', "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "', "
            Sorgu = Sorgu & " " & Val(KUL.KOD) & ", "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH()) & "', "
            Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "' "
            Sorgu = Sorgu & " ) "

            SQL_KOS(Sorgu, False)

        End If

        ' In edit mode no file is copied. A changed original path is only saved as text, and the
        ' archive name is taken as typed in D_ARSIV.
        If Button40.Text = "Kaydet" Then
            Sorgu = "UPDATE " & KUL.tfrm & "dokuman "
            Sorgu = Sorgu & " SET "
            Sorgu = Sorgu & " a_gid   = " & Val(D_GRUP.Tag) & " , "
            Sorgu = Sorgu & " a_no      = N'" & SqlMetin(D_BELGENO.Text) & "' , "
            Sorgu = Sorgu & " a_tarih   = N'" & SqlMetin(D_TARIH.TarihUk) & "' , "
            Sorgu = Sorgu & " a_adi     = N'" & SqlMetin(D_ADI.Text) & "' , "
            Sorgu = Sorgu & " a_ack     = N'" & SqlMetin(D_ACIKLAMA.Text) & "' , "
            Sorgu = Sorgu & " a_i_dosya = N'" & SqlMetin(D_ORJINAL.Text) & "' , "
            Sorgu = Sorgu & " a_s_dosya = N'" & SqlMetin(D_ARSIV.Text) & "' , "
            Sorgu = Sorgu & " a_muser   = " & Val(KUL.KOD) & " , "
            Sorgu = Sorgu & " a_mdate   = N'" & TTAR.TR2UK(TTAR.TARIH()) & "' , "
            Sorgu = Sorgu & " a_mtime   = N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString & "'  "

            Sorgu = Sorgu & " WHERE ("
            Sorgu = Sorgu & " a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "' AND  "
            Sorgu = Sorgu & " a_rid  = " & Val(K_ID.Text) & " AND "
            Sorgu = Sorgu & " a_id   = " & Val(Button40.Tag) & " )"
            SQL_KOS(Sorgu, False)

        End If


        ' Reloading then hiding the panel and re-enabling the grid ends both modes the same way.
        DOKUMAN_BUL(DOK_TUR.Text, Val(K_ID.Text))
        GroupBox3.Visible = False
        XGrid1.Enabled = True

    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Dim xLokasyon As String
        Dim openFileDialog1 As New OpenFileDialog()

        ' The working directory is saved and restored after the dialog, because an OpenFileDialog
        ' can change the process's current directory when the user browses.
        xLokasyon = CurDir()
        openFileDialog1.Filter = "Tüm Dökümanlar (*.*)|*.*"
        openFileDialog1.FilterIndex = 1

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            D_ORJINAL.Text = openFileDialog1.FileName.ToString()
        End If
        D_ORJINAL.Focus()
        ChDir(xLokasyon)

    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click

        Dim adi As String = ""

        ' Opens the archive copy named in the panel, not the one selected in the grid; an empty
        ' name does nothing.
        adi = D_ARSIV.Text
        If Trim(adi) = "" Then
            Exit Sub
        End If

        EVRAK_KLASORU = Parametre(-1, "037")
        Try
            Call Process.Start(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & adi)
        Catch exp As Exception
            SORU("Uyarı", exp.Message, "T")
            XGrid1.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        ' The group picker is modal. KOD 0 means nothing was chosen and clears the group. The form
        ' is disposed after KOD and ADI are read, because a form shown with ShowDialog is not
        ' disposed when it closes.
        Dim frm As DOKUMANG = New DOKUMANG
        frm.ShowDialog()
        If frm.KOD <> 0 Then
            D_GRUP.Tag = frm.KOD
            D_GRUP.Text = frm.ADI
        Else
            D_GRUP.Tag = "0"
            D_GRUP.Text = ""
        End If
        frm.Dispose()

    End Sub

    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        Dim Sorgu As String = ""
        Dim nb As Integer = 0
        Dim SA As Long = 0
        Dim SO As Long = 0
        Dim nSA As Long = 0
        Dim dataout As String = ""
        Dim tmpBytes() As Byte
        Dim nDos As String = ""

        nDos = "tmp.hex"

        ' Only a saved record has a real id in Button40.Tag to attach the stored file to; in add
        ' mode the Tag is "0".
        If Button40.Text = "Ekle" Then
            MKUTU("Kayıt Saklanmadan Döküman Veri Tabanında Saklanamaz.", "T", "Uyarı")
            Exit Sub
        End If

        If D_ORJINAL.Text = "" Then
            MKUTU("Orjinal Döküman Belirtilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        EVRAK_KLASORU = Parametre(-1, "037")

        If Not System.IO.Directory.Exists(EVRAK_KLASORU & Val(KUL.FIRMA) & "\") Then
            If SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü bulunamıyor.", L_LISAN) & vbNewLine & Sozlukde_Bul(" Şimdi Oluşturulsun mu ?", L_LISAN), "EH") = XL_Evet Then
                Try
                    System.IO.Directory.CreateDirectory(EVRAK_KLASORU & Val(KUL.FIRMA) & "\")
                Catch ex2 As Exception
                    SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü Oluşturulamıyor.", L_LISAN) & vbNewLine & vbNewLine & ex2.Message, "T")
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If
        End If

        Try
            ' Removes any leftover hex file, because the FilePut loop below writes into an
            ' existing file rather than recreating it.
            System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & nDos)
        Catch Ex As Exception
            'Dosya zaten yok ise burda asılıyor.
        End Try

        dataout = ""
        Dim fileContents As String = ""

        Try
            ' The original's bytes are carried as characters, one a byte (Latin-1), so any file
            ' comes back byte for byte; Button49 writes it back with the same encoding.
            fileContents = System.Text.Encoding.GetEncoding(28591).GetString(System.IO.File.ReadAllBytes(D_ORJINAL.Text))
        Catch Ex As Exception
            MKUTU(Sozlukde_Bul("Dosya Hatası", L_LISAN) & Ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        'BURDA ZİP LEMEMİZ LAZIM, DOSYAYI
        Try
            System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\tmp.zip")
        Catch Ex As Exception
            'Dosya zaten yok ise burda asılıyor.
        End Try

        ' The Latin-1 text passes through a StreamWriter, which uses UTF-8 by default. Button49's
        ' StreamReader also defaults to UTF-8, so the same characters come back before the Latin-1
        ' write turns them into the original bytes.
        Dim myFile As System.IO.FileStream = New System.IO.FileStream(EVRAK_KLASORU & Val(KUL.FIRMA) & "\tmp.zip", IO.FileMode.Create)
        Dim gzipStream As New IO.Compression.GZipStream(myFile, IO.Compression.CompressionMode.Compress)
        Dim writer As New IO.StreamWriter(gzipStream)
        writer.Write(fileContents)
        ' Closing the writer flushes it and closes the gzip and file streams under it, which
        ' writes the gzip trailer. tmp.zip is only complete after this, and it is read right
        ' below.
        writer.Close()       'When it finishes writing
        gzipStream.Close()
        myFile.Close()


        ' DOSYADAN OKUNAN BİLGİ BİLGİSAYARLARA GÖRE DEĞİŞDİĞİNDEN BİLGİ KAYBI OLABİLİYOR.
        '  BUNA ÇÖZÜM ÜRETMEK İÇİN KONVERT ETMEMİZ GEREKİYOR.

        'Boş dosnadan okumak başarısız olmaktadır.
        Try
            tmpBytes = My.Computer.FileSystem.ReadAllBytes(EVRAK_KLASORU & Val(KUL.FIRMA) & "\tmp.zip")
        Catch Ex As Exception
            MKUTU(Sozlukde_Bul("Dosya Hatası", L_LISAN) & Ex.Message, "T", "Uyarı")
            Exit Sub
        End Try


        ' UBound gives the last index, so the loop runs 0 to SO and covers every byte. A 3-byte
        ' file gives SO = 2.
        SO = UBound(tmpBytes)
        Try
            ' File number 1 is used directly; FileClose(1) must run before ReadAllText reads the
            ' same file back.
            FileOpen(1, EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & nDos, OpenMode.Binary)
        Catch Ex As Exception
            MKUTU(Sozlukde_Bul("Dosya Hatası", L_LISAN) & Ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        For SA = 0 To SO
            ' Each compressed byte is turned into text by Hexd and appended. Button49 reads the
            ' stored text back two characters per byte as hex, so each byte must come out as
            ' exactly two hex digits.
            dataout = Hexd(tmpBytes(SA))
            FilePut(1, dataout)
        Next SA
        FileClose(1)


        'sonrada binary halıden text de saklamamız
        Try
            fileContents = My.Computer.FileSystem.ReadAllText(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & nDos, System.Text.Encoding.Default)
        Catch Ex As Exception
            MKUTU(Sozlukde_Bul("Dosya Hatası", L_LISAN) & Ex.Message, "T", "Uyarı")
            Exit Sub
        End Try

        Sorgu = "UPDATE " & KUL.tfrm & "dokuman "
        Sorgu = Sorgu & " SET "
        ' The whole compressed file travels as one text literal in this UPDATE, against the row
        ' whose id Button37 put in Button40.Tag.
        Sorgu = Sorgu & " a_dokuman =  N'" & fileContents & "' "

        Sorgu = Sorgu & " WHERE ("
        Sorgu = Sorgu & " a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "' AND  "
        Sorgu = Sorgu & " a_rid  = " & Val(K_ID.Text) & " AND "
        Sorgu = Sorgu & " a_id   = " & Val(Button40.Tag) & " )"
        SQL_KOS(Sorgu, False)

        MKUTU("Belge Veri Tabanına Kaydedildi.", "T", "Bilgi")
    End Sub

    Private Sub Button62_Click(sender As Object, e As EventArgs) Handles Button62.Click
        Dim a As String = ""
        Dim u As String = ""
        Dim p As String = ""
        Dim Sorgu As String = ""
        Dim adtab As New DataTable

        If a = "" Then
            MKUTU("Ftp Tanımları Bulunamadı", "T", "Uyarı")
            Exit Sub
        End If

        If D_ARSIV.Text = "" Then
            MKUTU("Döküman Henüz Kaydedilmemiş. FTP de saklanamaz.", "T", "Uyarı")
            Exit Sub
        End If

        Dim _FTP As New FTPclient(a, u, p)
        Try
            _FTP.Upload(D_ORJINAL.Text, "/pub/belge/" & D_ARSIV.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click
        Dim Sorgu As String = ""
        Dim adtab As New DataTable
        Dim nk As String = ""
        Dim nb As Long = 0
        Dim SA As Long = 0
        Dim SO As Long = 0
        Dim dataout As String = ""
        Dim tmpBytes() As Byte
        Dim nDos As String = ""

        ' The archive name is needed because the restored file is named after it, with a leading
        ' underscore.
        If D_ARSIV.Text = "" Then
            MKUTU("Döküman Arşiv Kopyası Adı Belirtilmemiş.", "T", "Uyarı")
            Exit Sub
        End If

        EVRAK_KLASORU = Parametre(-1, "037")


        If Not System.IO.Directory.Exists(EVRAK_KLASORU & Val(KUL.FIRMA) & "\") Then
            If SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü bulunamıyor.", L_LISAN) & vbNewLine & Sozlukde_Bul(" Şimdi Oluşturulsun mu ?", L_LISAN), "EH") = XL_Evet Then
                Try
                    System.IO.Directory.CreateDirectory(EVRAK_KLASORU & Val(KUL.FIRMA) & "\")
                Catch ex2 As Exception
                    SORU("Uyarı", EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & Sozlukde_Bul(" Klasörü Oluşturulamıyor.", L_LISAN) & vbNewLine & vbNewLine & ex2.Message, "T")
                    Exit Sub
                End Try
            Else
                Exit Sub
            End If
        End If


        nDos = D_ARSIV.Text
        Try
            ' Removes an earlier restored copy of this document before writing a new one.
            System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & "_" & nDos)
        Catch Ex As Exception
            'Dosya zaten yok ise burda asılıyor.
        End Try


        Sorgu = " SELECT a_dokuman "
        Sorgu = Sorgu & " FROM " & KUL.tfrm & "dokuman "

        Sorgu = Sorgu & " WHERE ("
        Sorgu = Sorgu & " a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "' AND  "
        Sorgu = Sorgu & " a_rid  = " & Val(K_ID.Text) & " AND "
        Sorgu = Sorgu & " a_id   = " & Val(Button40.Tag) & " )"

        adtab = SQL_TABLO(Sorgu, "T", False, False, False)

        ' a_dokuman holds the hex text written by Button48: two characters per byte.
        dataout = NULA(adtab, 0, "a_dokuman")

        SA = Len(dataout)
        ' The byte array is sized at half the text length. "1F8B" has length 4 and gives indices
        ' 0..1, and an empty value gives an empty array.
        ReDim tmpBytes(SA / 2 - 1)

        SO = 0
        For nb = 1 To SA Step 2
            ' Each pair of characters is read as hex. For "1F8B" the loop steps nb = 1 and 3,
            ' giving 31 and 139.
            tmpBytes(SO) = Val("&H" & Mid(dataout, nb, 2))
            SO = SO + 1
        Next nb

        Try
            ' This delete matters because the WriteAllBytes call below appends (True). Without it,
            ' the bytes would be added after an older TMP.ZIP, and decompression would read the
            ' old content first.
            System.IO.File.Delete(EVRAK_KLASORU & Val(KUL.FIRMA) & "\TMP.ZIP")
        Catch ex As Exception
            '-- yok silinmeyecek demektir öyle devam et.
        End Try

        ' ÖNCE ZİP DOSYASINI BİR OLUŞTUR
        Try
            My.Computer.FileSystem.WriteAllBytes(EVRAK_KLASORU & Val(KUL.FIRMA) & "\TMP.ZIP", tmpBytes, True)
        Catch ex As Exception
            SORU("Uyarı", ex.Message, "T")
            Exit Sub
        End Try

        ' ŞİMDİ O ZİP DOSYASINI AÇ Kİ TEXT OLARAK LAZIMDA BURDAN BİLGİLERİ ALALIM
        Dim myFile As System.IO.FileStream = New System.IO.FileStream(EVRAK_KLASORU & Val(KUL.FIRMA) & "\TMP.ZIP", IO.FileMode.Open)
        Dim gzipStream As New IO.Compression.GZipStream(myFile, IO.Compression.CompressionMode.Decompress)
        Dim reader As New IO.StreamReader(gzipStream)
        ' The decompressed text is written one byte a character (Latin-1) to mirror the read in Button48.
        ' The result goes to a separate file so the archive copy is left untouched.
        My.Computer.FileSystem.WriteAllText(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & "_" & nDos, reader.ReadToEnd, False, System.Text.Encoding.GetEncoding(28591))
        reader.Close()
        gzipStream.Close()
        myFile.Close()

        Try
            ' The rebuilt file is opened with its associated program; its extension comes from the
            ' archive name.
            Call Process.Start(EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & "_" & nDos)
        Catch exp As Exception
            SORU("Uyarı", exp.Message, "T")
            Exit Sub
        End Try


    End Sub

    Private Sub Button61_Click(sender As Object, e As EventArgs) Handles Button61.Click
        Dim a As String = ""
        Dim u As String = ""
        Dim p As String = ""
        Dim Sorgu As String = ""
        Dim adtab As New DataTable
        Dim nk As String = ""
        Dim nod As String = ""

        If a = "" Then
            MKUTU("Ftp Tanımları Bulunamadı", "T", "Uyarı")
            Exit Sub
        End If

        Dim _FTP As New FTPclient(a, u, p)

        If Not _FTP.FtpFileExists("/pub/belge/" & D_ARSIV.Text) Then
            MKUTU(Sozlukde_Bul("Dosya Bulunamıyor.", L_LISAN) & Sozlukde_Bul("/pub/belge/", L_LISAN) & D_ARSIV.Text, "T", "Uyarı")
            Exit Sub
        End If

        EVRAK_KLASORU = Parametre(-1, "037")

        nod = EVRAK_KLASORU & Val(KUL.FIRMA) & "\" & D_ARSIV.Text
        _FTP.Download("/pub/belge/" & D_ARSIV.Text, nod, True)

        Try
            Call Process.Start(nod)
        Catch exp As Exception
            SORU("Uyarı", exp.Message, "T")
            XGrid1.Focus()
            Exit Sub
        End Try
    End Sub

    Private Sub Button39_Click(sender As Object, e As EventArgs) Handles Button39.Click
        ' Cancels the panel without saving; the fields keep their values until Button33 or
        ' Button37 refills them.
        GroupBox3.Visible = False
        XGrid1.Enabled = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Dim Sorgu As String = ""
        Dim adTab As New DataTable
        Dim nk As String = ""

        Sorgu = ""
        ' tbl_user is joined twice: once as the creator through a_cuser and once as the last
        ' modifier through a_muser. The left joins leave the code and name blank when a user row
        ' is missing.
        Sorgu = "SELECT Dok.a_cuser, Dok.a_cdate, Dok.a_ctime, Dok.a_muser, Dok.a_mdate, Dok.a_mtime, YUSER.a_kod AS ykod, YUSER.a_adi AS yadi, GUSER.a_kod AS gkod, "
        Sorgu = Sorgu & " GUSER.a_adi AS gadi"
        Sorgu = Sorgu & " FROM "
        Sorgu = Sorgu & " " & KUL.tfrm & "dokuman AS Dok LEFT OUTER JOIN"
        Sorgu = Sorgu & " tbl_user AS GUSER ON Dok.a_muser = GUSER.a_id LEFT OUTER JOIN"
        Sorgu = Sorgu & " tbl_user AS YUSER ON Dok.a_cuser = YUSER.a_id"
        Sorgu = Sorgu & " WHERE (Dok.a_rtur = N'" & SqlMetin(DOK_TUR.Text) & "') AND (Dok.a_rid = " & Val(K_ID.Text) & ") AND (Dok.a_id = " & Val(Button40.Tag) & ")"

        adTab = SQL_TABLO(Sorgu, "t", False, False, False)

        nk = ""
        nk = nk & vbNewLine & "Oluşturan   :" & NULA(adTab, 0, "ykod") & " / " & NULA(adTab, 0, "yadi")
        ' The first 10 characters of a_cdate are shown as the date. a_ctime is cut from character
        ' 11, past the date and its separating space, to show the time.
        nk = nk & vbNewLine & "Tarih Saat  :" & Mid(NULA(adTab, 0, "a_cdate"), 1, 10) & " / " & Mid(NULA(adTab, 0, "a_ctime"), 11, 10)
        nk = nk & vbNewLine & ""
        nk = nk & vbNewLine & "Güncelleyen :" & NULA(adTab, 0, "gkod") & " / " & NULA(adTab, 0, "gadi")
        nk = nk & vbNewLine & "Tarih Saat  :" & Mid(NULA(adTab, 0, "a_mdate"), 1, 10) & " / " & Mid(NULA(adTab, 0, "a_mtime"), 11, 10)

        MKUTU(nk, "T", "Kayıt Bilgisi")
    End Sub

    Private Sub XGrid1_Load(sender As Object, e As EventArgs) Handles XGrid1.Load

    End Sub

    Private Sub XGrid1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid1.XGrid_DoubleClick
        ' A double click acts like the edit button, so it has the same no-selection check and
        ' opens the panel in "Kaydet" mode.
        Button37.PerformClick()
    End Sub
End Class

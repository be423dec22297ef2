' Bulk edits for the stock cards ticked in the list XGrid1 (a_sec): purchase and sales accounting
' codes, groups 5 and 6, and free SQL text typed by the system manager, plus the production-cost
' roll-up URUN_AGACI. Each bulk button follows one path: confirm with SORU, show the busy cursor
' with FARE(Me, 1), build one UPDATE per ticked row keyed on its a_id, count the rows SQL_KOS
' reports as done, restore the cursor and report the count. ComboBox11 and ListBox1 load table and
' column names from the SQL Server catalog to help write the free text. Button31 copies the
' costing choices into the CX_ fields before it starts Maliyet_Hesabi on its own thread.
Imports eyaz
Imports eyaz.eyazdll4

Imports System.Data
Imports System.Data.SqlTypes
Imports MySql.Data
Imports MySql.Data.MySqlClient


Partial Public Class FIYAT_DUZELT
    Inherits System.Windows.Forms.Form


#Region "Muhasebe Kod Duzeltme"
    ''' <summary>
    ''' Purchase accounting code: the code in HL_LISTE1 is written to a_muhalim of every ticked
    ''' card. An empty code is allowed only after a second confirmation. A code whose muhpln row has
    ''' a_tur "A" is refused before any row is touched, so this check never leaves the list half
    ''' changed.
    ''' </summary>
    Private Sub Button25_Click(sender As System.Object, e As System.EventArgs) Handles Button25.Click
        Dim S_Sql As String = ""
        Dim S_AKTAR As Int64 = 0
        Dim S_KONTROL As Int64 = 0
        If HL_LISTE1.T_Kod.Text = "" Then
            If SORU("Uyarı", "Kodları boş olarak güncelleyeceğinizden eminmisiniz ?", "HE") = XL_Hayir Then
                HL_LISTE1.Focus() : Return
            End If
        End If
        Dim TMKOD As New DataTable
        S_Sql = ""
        S_Sql = "SELECT a_id,a_adi,a_kod,a_tur"
        S_Sql += " FROM " & KUL.tfrm & "muhpln"
        ' Single quotes are doubled, so a code such as O'K reaches the server as the literal O''K
        ' inside N'...'.
        S_Sql += " WHERE a_kod=N'" & HL_LISTE1.T_Kod.Text.Replace("'", "''") & "'"
        TMKOD = SQL_TABLO(S_Sql, "T", False, False, False)
        '*********************************************************************
        If NULA(TMKOD, 0, "a_tur") = "A" Then
            MKUTU("Ana Hesap Seçilemez", "T", "Uyarı") : Return
        End If

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            Me.ComboBox7.Focus() : Return
        End If
        ' Every check that can Return comes before this call, so once the busy cursor is shown the
        ' loop runs through to FARE(Me, 0).
        FARE(Me, 1)
        ' Rows are walked by index, and only rows whose a_sec is True get an UPDATE. S_KONTROL
        ' counts the rows for which SQL_KOS returned True, so the reported count can be lower than
        ' the number of ticked rows.
        For S_AKTAR = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(S_AKTAR, "a_sec") = True Then
                S_Sql = ""
                S_Sql = "Update " & KUL.tfrm & "stok "
                S_Sql += " SET "
                S_Sql += " a_malim = N'" & HL_LISTE1.T_Kod.Text.Replace("'", "''") & "',"
                S_Sql += " a_muser = N'" & KUL.KOD & "',"
                S_Sql += " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                ' a_mtime holds the date converted by TTAR.TR2UK, a space and the short time of
                ' day, while a_mdate holds the converted date alone.
                S_Sql += " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                S_Sql += " WHERE(a_id = " & NULN(XGrid1, S_AKTAR, "a_id") & ")"
                If SQL_KOS(S_Sql, False) Then
                    S_KONTROL += 1
                End If
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Alış Muhasebe Kod güncellemesi tamamlandı ", L_LISAN) & S_KONTROL & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        HL_LISTE1.Focus()
    End Sub
    ''' <summary>
    ''' Same flow as Button25_Click, but for the sales code in HL_LISTE2, which is written to
    ''' a_msatis of each ticked card.
    ''' </summary>
    Private Sub Button26_Click(sender As System.Object, e As System.EventArgs) Handles Button26.Click
        Dim S_Sql As String = ""
        Dim S_AKTAR As Int64 = 0
        Dim S_KONTROL As Int64 = 0
        If HL_LISTE2.T_Kod.Text = "" Then
            If SORU("Uyarı", "Kodları boş olarak güncelleyeceğinizden eminmisiniz ?", "HE") = XL_Hayir Then
                HL_LISTE2.Focus() : Return
            End If
        End If
        Dim TMKOD As New DataTable
        S_Sql = ""
        S_Sql = "SELECT a_id,a_adi,a_kod,a_tur"
        S_Sql += " FROM " & KUL.tfrm & "muhpln"
        S_Sql += " WHERE a_kod=N'" & HL_LISTE2.T_Kod.Text.Replace("'", "''") & "'"
        TMKOD = SQL_TABLO(S_Sql, "T", False, False, False)
        '*********************************************************************
        If NULA(TMKOD, 0, "a_tur") = "A" Then
            MKUTU("Ana Hesap Seçilemez", "T", "Uyarı") : Return
        End If

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            Me.ComboBox7.Focus() : Return
        End If
        FARE(Me, 1)
        For S_AKTAR = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(S_AKTAR, "a_sec") = True Then
                S_Sql = ""
                S_Sql = "Update " & KUL.tfrm & "stok "
                S_Sql += " SET "
                S_Sql += " a_msatis = N'" & HL_LISTE2.T_Kod.Text.Replace("'", "''") & "',"
                S_Sql += " a_muser  = N'" & KUL.KOD & "',"
                S_Sql += " a_mdate  = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                S_Sql += " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                S_Sql += " WHERE(a_id = " & NULN(XGrid1, S_AKTAR, "a_id") & ")"
                If SQL_KOS(S_Sql, False) Then
                    S_KONTROL += 1
                End If
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Satış Muhasebe Kod güncellemesi tamamlandı ", L_LISAN) & S_KONTROL & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        HL_LISTE1.Focus()
    End Sub
    Private Sub Button28_Click(sender As System.Object, e As System.EventArgs) Handles Button28.Click
        T_Sec()
    End Sub
    Private Sub Button29_Click(sender As System.Object, e As System.EventArgs) Handles Button29.Click
        T_Secme()
    End Sub
#End Region

#Region "Multiple Alter And Update Table"
    ''' <summary>
    ''' Runs the SQL text in TextBox13 either once as typed or once per ticked card. Only the user
    ''' whose KUL.KOD is "1" may run it, and empty text returns at once without a message.
    ''' </summary>
    Private Sub Button27_Click(sender As System.Object, e As System.EventArgs) Handles Button27.Click
        Dim S_Sql As String = ""
        Dim S_AKTAR As Int64 = 0
        Dim S_KONTROL As Int64 = 0
        Dim YSORGU As String = ""
        If TextBox13.Text = "" Then Return
        If KUL.KOD <> "1" Then
            SORU("Uyarı", "Sadece sistem yöneticisi çalıştırabilir.", "T")
            HL_LISTE1.Focus() : Return
        End If
        YSORGU = TextBox13.Text
        ' Upper-casing makes the keyword tests case-insensitive. InStr finds a word anywhere in
        ' the text, so text is also refused when SELECT, DELETE, DROP or ALTER appears only inside
        ' a longer column name or a quoted value.
        YSORGU = UCase(YSORGU)
        If InStr(YSORGU, "SELECT") >= 1 Then
            eyazdll4.SORU("Uyarı", "SELECT seçme sorgusu çalıştırılamaz.", "T")
            HL_LISTE1.Focus() : Return
        End If
        If InStr(YSORGU, "DELETE") >= 1 Then
            eyazdll4.SORU("Uyarı", "DELETE silme sorgusu çalıştırılamaz.", "T")
            HL_LISTE1.Focus() : Return
        End If
        If InStr(YSORGU, "DROP") >= 1 Then
            eyazdll4.SORU("Uyarı", "DROP sorgusu çalıştırılamaz.", "T")
            HL_LISTE1.Focus() : Return
        End If
        If InStr(YSORGU, "ALTER") >= 1 Then
            eyazdll4.SORU("Uyarı", "ALTER sorgusu çalıştırılamaz.", "T")
            HL_LISTE1.Focus() : Return
        End If
        FARE(Me, 1)
        ' RadioButton1 runs the text once as typed. SQL_KOS gets True as its second argument here
        ' and False in the per-row loop below.
        If RadioButton1.Checked = True Then
            S_Sql = ""
            S_Sql = TextBox13.Text
            SQL_KOS(S_Sql, True)
        End If
        ' RadioButton2 appends a WHERE on each ticked row's a_id, so the typed text must end where
        ' a WHERE can follow. For a row with a_id 42, UPDATE t SET a_y = 1 becomes UPDATE t SET
        ' a_y = 1 WHERE(a_id = 42).
        If RadioButton2.Checked = True Then
            For S_AKTAR = 0 To XGrid1.Rows.Count - 1
                If XGrid1.X_NULA(S_AKTAR, "a_sec") = True Then
                    S_Sql = ""
                    S_Sql = TextBox13.Text
                    S_Sql += " WHERE(a_id = " & NULN(XGrid1, S_AKTAR, "a_id") & ")"
                    If SQL_KOS(S_Sql, False) Then
                        S_KONTROL += 1
                    End If
                End If
            Next
        End If
        FARE(Me, 0)
        SORU("Bilgi", "Güncelleme işlemi tamamlandı.", "T")
        HL_LISTE1.Focus()
    End Sub
    ''' <summary>
    ''' Fills ComboBox11 with every user table, meaning the sysobjects rows with xtype U, ordered by
    ''' name.
    ''' </summary>
    Private Sub Button30_Click(sender As System.Object, e As System.EventArgs) Handles Button30.Click
        Dim S_Sql As String = ""
        Dim TMPT As New DataTable
        S_Sql = ""
        S_Sql = "SELECT name, id"
        S_Sql += " FROM sysobjects"
        S_Sql += " WHERE  (xtype = N'U')"
        S_Sql += " ORDER BY name"
        TMPT = SQL_TABLO(S_Sql, "T", False, False, False)
        ' Tag stays 1 while the DataSource is bound, so the SelectedIndexChanged that binding
        ' raises skips its query. Tag goes back to 0 afterwards, so later picks load the columns.
        ComboBox11.Tag = 1
        ComboBox11.DataSource = TMPT
        ComboBox11.Tag = 0
    End Sub
    Private Sub ComboBox11_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        Dim S_Sql As String = ""
        Dim TMPT As New DataTable
        ' Tag 0 means the combo is not being rebound. The selected table's id then selects its
        ' columns from syscolumns, and they are bound to ListBox1.
        If ComboBox11.Tag = 0 Then
            S_Sql = ""
            S_Sql = "SELECT name, id"
            S_Sql += " FROM syscolumns"
            S_Sql += " WHERE(id = " & ComboBox11.SelectedValue & ")"
            TMPT = SQL_TABLO(S_Sql, "T", False, False, False)
            ListBox1.DataSource = TMPT
        End If
    End Sub
    Private Sub TextBox13_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox13.TextChanged
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
    End Sub
    Private Sub ListBox1_Click(sender As System.Object, e As System.EventArgs) Handles ListBox1.Click
    End Sub
    Private Sub ListBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListBox1.DoubleClick
        ' Appends a comma, a space and the double-clicked column name. Starting from SET,
        ' double-clicking a_kod and then a_adi gives SET, a_kod, a_adi, so the separator comes
        ' even before the first name.
        TextBox13.Text = TextBox13.Text & ", " & ListBox1.Text
    End Sub
#End Region

#Region "Metot Secme Maliyet Hesaplama"
    ''' <summary>
    ''' Starts the cost calculation. It requires at least one of the five method boxes to be ticked,
    ''' and CheckBox17 counts as one of them.
    ''' </summary>
    Private Sub Button31_Click(sender As System.Object, e As System.EventArgs) Handles Button31.Click
        If C_FIFO.Checked = False And C_LIFO.Checked = False And C_ORTA.Checked = False And C_YURORTA.Checked = False And CheckBox17.Checked = False Then
            MKUTU("Maliyetlendirme Sistemi seçilmemiştir.Lütfen Seçim Yapınız.", "T", "Dikkat!!")
            Me.ComboBox7.Focus() : Return
        End If

        ' The purchase and sales price captions both take the same dictionary entry, translated
        ' into the language in L_LISAN.
        G_AIF = Sozlukde_Bul("İşlem Fiyatı", L_LISAN)
        G_SIF = Sozlukde_Bul("İşlem Fiyatı", L_LISAN)
        ' The choices are copied into the CX_ fields here, on the UI thread, so the worker started
        ' below reads those fields.
        CX_LIFO = C_LIFO.Checked
        CX_FIFO = C_FIFO.Checked
        CX_ORTA = C_ORTA.Checked
        CX_YURORTA = C_YURORTA.Checked
        CX_URETIM = CheckBox17.Checked

        ' Panel1 is disabled so the choices cannot be changed while the thread runs.
        Panel1.Enabled = False
        ' The thread is started and not joined, so the click handler returns at once and the form
        ' stays responsive.
        Dim hargiph As New System.Threading.Thread(AddressOf Maliyet_Hesabi)
        hargiph.Priority = Threading.ThreadPriority.Highest
        hargiph.Start()
    End Sub
    ''' <summary>
    ''' Rolls up the cost of product URUNID from its confirmed tree header (uagacmas, a_kesin=1) and
    ''' that header's component lines (uagacdet). The total goes to the product's a_mauretim, with
    ''' the date in a_mauretimtar. Returns True when at least one UPDATE succeeded and False when
    ''' there is no confirmed header. The three parameters hide the form's CX_ fields of the same
    ''' names.
    ''' </summary>
    Public Function URUN_AGACI(ByVal URUNID As Int64, ByVal CX_FIFO As Boolean, ByVal CX_LIFO As Boolean, ByVal CX_ORTA As Boolean) As Boolean
        Dim TABL_UAG As New DataTable
        Dim TABL_UAG_DET As New DataTable
        Dim TABLOMLZ As New DataTable
        Dim S_Sql As String = ""
        Dim S_SAYAC As Int64 = 0
        Dim C1 As String = ""
        Dim C2 As String = ""
        Dim MLZ As String = ""
        Dim G_STKSEC As String = ""
        Dim G_STKSEC_TAR As String = ""
        Dim TUTAR As Double = 0

        G_STKSEC = "a_mauretim"
        G_STKSEC_TAR = "a_mauretimtar"

        S_Sql = ""
        S_Sql = "SELECT a_cari_id, a_tur, a_id"
        S_Sql += " FROM " & KUL.tper & "uagacmas"
        S_Sql += " WHERE(a_cari_id = " & URUNID & ") AND (a_kesin=1)"
        TABL_UAG = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
        ' Only the first header row supplies the a_tur and a_id used to find the component lines.
        If TABL_UAG.Rows.Count > 0 Then
            ' FIFO branch, with the component cost taken from a_mailkgilkc. All three branches
            ' write the same a_mauretim column. When several flags are True, the last branch that
            ' runs keeps its value, in the order average, then LIFO, then FIFO.
            If CX_FIFO = True Then
                MLZ = "a_mailkgilkc"
                C2 = "a_mailkgilkctar"
                S_Sql = ""
                S_Sql = "SELECT a_tur, a_id, a_stok_id, a_tutar"
                S_Sql += " FROM " & KUL.tper & "uagacdet"
                S_Sql += " WHERE (a_tur = " & eyazdll4.NULN(TABL_UAG, 0, "a_tur") & ") AND (a_id = " & eyazdll4.NULN(TABL_UAG, 0, "a_id") & ")"
                TABL_UAG_DET = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                ' A header with no component lines writes nothing, and the result keeps whatever
                ' an earlier branch set.
                If TABL_UAG_DET.Rows.Count > 0 Then
                    TUTAR = 0.0
                    For S_SAYAC = 0 To TABL_UAG_DET.Rows.Count - 1
                        ' When CheckBox17 is ticked, each line's own a_tutar is summed. Otherwise
                        ' each component's stock card is read for the method's cost column. For
                        ' example, two lines with a_tutar 10 and 15 give a TUTAR of 25.
                        If CheckBox17.Checked = True Then
                            TUTAR += eyazdll4.NULD(TABL_UAG_DET, S_SAYAC, "a_tutar")
                        Else
                            S_Sql = ""
                            S_Sql = "SELECT a_id, " & MLZ & ""
                            S_Sql += " FROM " & KUL.tfrm & "stok"
                            S_Sql += " WHERE (a_id = " & eyazdll4.NULN(TABL_UAG_DET, S_SAYAC, "a_stok_id") & ")"
                            ' One SELECT is run per component line, and only row 0 of its result
                            ' is read.
                            TABLOMLZ = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                            TUTAR += eyazdll4.NULD(TABLOMLZ, 0, MLZ)
                        End If
                    Next
                    S_Sql = ""
                    S_Sql = "Update " & KUL.tfrm & "stok"
                    S_Sql += " SET "
                    ' TUTAR is written into the statement as its string form, without quotes. The
                    ' date column, by contrast, is quoted.
                    S_Sql += " " & G_STKSEC & " = " & TUTAR & ", "
                    S_Sql += " " & G_STKSEC_TAR & " = N'" & TTAR.TR2UK(TTAR.TARIH) & "'"
                    S_Sql += " WHERE(a_id = " & URUNID & ")"
                    If eyazdll4.SQL_KOS(S_Sql, False) Then
                        ' The result is set only on success. A failed UPDATE leaves the value set
                        ' by an earlier branch, or the Function's default of False.
                        URUN_AGACI = True
                    End If
                Else
                End If
            End If
            ' LIFO branch: same steps as FIFO, but the component cost comes from a_masongilkc.
            If CX_LIFO = True Then
                MLZ = "a_masongilkc"
                C2 = "a_masongilkctar"
                S_Sql = ""
                S_Sql = "SELECT a_tur, a_id, a_stok_id, a_tutar"
                S_Sql += " FROM " & KUL.tper & "uagacdet"
                S_Sql += " WHERE (a_tur = " & eyazdll4.NULN(TABL_UAG, 0, "a_tur") & ") AND (a_id = " & eyazdll4.NULN(TABL_UAG, 0, "a_id") & ")"
                TABL_UAG_DET = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                If TABL_UAG_DET.Rows.Count > 0 Then
                    TUTAR = 0.0
                    For S_SAYAC = 0 To TABL_UAG_DET.Rows.Count - 1
                        If CheckBox17.Checked = True Then
                            TUTAR += eyazdll4.NULD(TABL_UAG_DET, S_SAYAC, "a_tutar")
                        Else
                            S_Sql = ""
                            S_Sql = "SELECT a_id, " & MLZ & ""
                            S_Sql += " FROM " & KUL.tfrm & "stok"
                            S_Sql += " WHERE (a_id = " & eyazdll4.NULN(TABL_UAG_DET, S_SAYAC, "a_stok_id") & ")"
                            TABLOMLZ = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                            TUTAR += eyazdll4.NULD(TABLOMLZ, 0, MLZ)
                        End If
                    Next
                    S_Sql = ""
                    S_Sql = "Update " & KUL.tfrm & "stok"
                    S_Sql += " SET "
                    S_Sql += " " & G_STKSEC & " = " & TUTAR & ", "
                    S_Sql += " " & G_STKSEC_TAR & " = N'" & TTAR.TR2UK(TTAR.TARIH) & "'"
                    S_Sql += " WHERE(a_id = " & URUNID & ")"
                    If eyazdll4.SQL_KOS(S_Sql, False) Then
                        URUN_AGACI = True
                    End If
                Else
                End If
            End If
            ' Average branch: same steps again, with the component cost from a_mayuragort. When
            ' this flag is set, this branch runs last.
            If CX_ORTA = True Then
                MLZ = "a_mayuragort"
                C2 = "a_mayuragorttar"
                S_Sql = ""
                S_Sql = "SELECT a_tur, a_id, a_stok_id, a_tutar"
                S_Sql += " FROM " & KUL.tper & "uagacdet"
                S_Sql += " WHERE (a_tur = " & eyazdll4.NULN(TABL_UAG, 0, "a_tur") & ") AND (a_id = " & eyazdll4.NULN(TABL_UAG, 0, "a_id") & ")"
                TABL_UAG_DET = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                If TABL_UAG_DET.Rows.Count > 0 Then
                    TUTAR = 0.0
                    For S_SAYAC = 0 To TABL_UAG_DET.Rows.Count - 1
                        If CheckBox17.Checked = True Then
                            TUTAR += eyazdll4.NULD(TABL_UAG_DET, S_SAYAC, "a_tutar")
                        Else
                            S_Sql = ""
                            S_Sql = "SELECT a_id, " & MLZ & ""
                            S_Sql += " FROM " & KUL.tfrm & "stok"
                            S_Sql += " WHERE (a_id = " & eyazdll4.NULN(TABL_UAG_DET, S_SAYAC, "a_stok_id") & ")"
                            TABLOMLZ = eyazdll4.SQL_TABLO(S_Sql, "T", False, False, False)
                            TUTAR += eyazdll4.NULD(TABLOMLZ, 0, MLZ)
                        End If
                    Next
                    S_Sql = ""
                    S_Sql = "Update " & KUL.tfrm & "stok"
                    S_Sql += " SET "
                    S_Sql += " " & G_STKSEC & " = " & TUTAR & ", "
                    S_Sql += " " & G_STKSEC_TAR & " = N'" & TTAR.TR2UK(TTAR.TARIH) & "'"
                    S_Sql += " WHERE(a_id = " & URUNID & ")"
                    If eyazdll4.SQL_KOS(S_Sql, False) Then
                        URUN_AGACI = True
                    End If
                Else
                End If
            End If
        Else
            ' No confirmed tree exists for URUNID, so no cost is written and the function returns
            ' False.
            URUN_AGACI = False
        End If
    End Function
#End Region

    ''' <summary>
    ''' A ticked box gets a Gainsboro background. Unticking it turns the background white again and
    ''' clears the group 5 code that Button35 put in Label27.
    ''' </summary>
    Private Sub CheckBox15_Click(sender As System.Object, e As System.EventArgs) Handles CheckBox15.Click
        If CheckBox15.Checked = False Then
            CheckBox15.BackColor = Color.White
            Label27.Text = ""
        ElseIf CheckBox15.Checked = True Then
            CheckBox15.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour for group 6: unticking clears the code in Label28.
    ''' </summary>
    Private Sub CheckBox16_Click(sender As System.Object, e As System.EventArgs) Handles CheckBox16.Click
        If CheckBox16.Checked = False Then
            CheckBox16.BackColor = Color.White
            Label28.Text = ""
        ElseIf CheckBox16.Checked = True Then
            CheckBox16.BackColor = Color.Gainsboro
        Else
        End If
    End Sub

    ''' <summary>
    ''' Opens the group 5 picker with an empty KOD. After the dialog closes, its KOD is copied to
    ''' Label27 even when nothing was picked, and the form is then disposed.
    ''' </summary>
    Private Sub Button35_Click(sender As System.Object, e As System.EventArgs) Handles Button35.Click
        Dim frm As New STOK_GRUP5
        frm.KOD = ""
        frm.ShowDialog()
        Label27.Text = frm.KOD
        frm.Dispose()
    End Sub

    Private Sub Button36_Click(sender As System.Object, e As System.EventArgs) Handles Button36.Click
        ' HangiForm is set before ShowDialog, and the picked KOD is copied to Label28 in the same
        ' way.
        Dim frm As New STOK_GRUP6
        frm.HangiForm = "StokGrup6"
        frm.KOD = ""
        frm.ShowDialog()
        Label28.Text = frm.KOD
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Group 5 bulk update: ComboBox4's text, with its quotes doubled, goes to a_grup5 of each
    ''' ticked card. The user and time stamps are written as in Button25_Click, and only successful
    ''' UPDATEs are counted.
    ''' </summary>
    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        Dim S_Sql As String = ""
        Dim S_AKTAR As Int64 = 0
        Dim S_KONTROL As Int64 = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            Me.ComboBox4.Focus() : Return
        End If
        FARE(Me, 1)
        For S_AKTAR = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(S_AKTAR, "a_sec") = True Then
                S_Sql = ""
                S_Sql = "Update " & KUL.tfrm & "stok "
                S_Sql += " SET "
                S_Sql += " a_grup5 = N'" & ComboBox4.Text.Replace("'", "''") & "', "
                S_Sql += " a_muser = N'" & KUL.KOD & "',"
                S_Sql += " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                S_Sql += " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                S_Sql += " WHERE(a_id = " & NULN(XGrid1, S_AKTAR, "a_id") & ")"
                If SQL_KOS(S_Sql, False) Then
                    S_KONTROL += 1
                End If
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & S_KONTROL & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Me.ComboBox4.Focus()
    End Sub

    ''' <summary>
    ''' Group 6 bulk update: the same steps as Button14_Click, taking ComboBox5's text into a_grup6.
    ''' </summary>
    Private Sub Button37_Click(sender As System.Object, e As System.EventArgs) Handles Button37.Click
        Dim S_Sql As String = ""
        Dim S_AKTAR As Int64 = 0
        Dim S_KONTROL As Int64 = 0

        If SORU("Uyarı", "Toplu Güncelleme işlemi başlayacaktır.", "HE") = XL_Hayir Then
            Me.ComboBox5.Focus() : Return
        End If
        FARE(Me, 1)
        For S_AKTAR = 0 To XGrid1.Rows.Count - 1
            If XGrid1.X_NULA(S_AKTAR, "a_sec") = True Then
                S_Sql = ""
                S_Sql = "Update " & KUL.tfrm & "stok "
                S_Sql += " SET "
                S_Sql += " a_grup6 = N'" & ComboBox5.Text.Replace("'", "''") & "', "
                S_Sql += " a_muser = N'" & KUL.KOD & "',"
                S_Sql += " a_mdate = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & "',"
                S_Sql += " a_mtime = N'" & TTAR.TR2UK(Now.Date.ToShortDateString) & " " & Now.ToShortTimeString & "'"
                S_Sql += " WHERE(a_id = " & NULN(XGrid1, S_AKTAR, "a_id") & ")"
                If SQL_KOS(S_Sql, False) Then
                    S_KONTROL += 1
                End If
            End If
        Next
        FARE(Me, 0)
        SORU("Uyarı", Sozlukde_Bul("Grup güncellemesi tamamlandı ", L_LISAN) & S_KONTROL & Sozlukde_Bul(" adet kayıt güncellendi", L_LISAN), "T")
        Me.ComboBox5.Focus()
    End Sub

    Private Sub Button40_Click(sender As System.Object, e As System.EventArgs) Handles Button40.Click
        T_Sec()
    End Sub

    Private Sub Button39_Click(sender As System.Object, e As System.EventArgs) Handles Button39.Click
        T_Secme()
    End Sub

    Private Sub Button42_Click(sender As System.Object, e As System.EventArgs) Handles Button42.Click
        T_Sec()
    End Sub

    Private Sub Button41_Click(sender As System.Object, e As System.EventArgs) Handles Button41.Click
        T_Secme()
    End Sub
End Class

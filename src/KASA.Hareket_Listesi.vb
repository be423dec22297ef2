' Handlers of the cash-box (kasa) form that print the record, open its ledger report, copy it to a
' backup database, pick an account-plan code, and list the box's cash movements with running
' balances. Most actions read the record id from K_ID and stop early when it is zero. HAREKET_BUL
' builds one SQL query over the nakitgc movements of the box, shaped by the date and source
' checkboxes. When a date range is active it adds a synthetic carry-over row for everything before
' the start date. It then sorts the rows, writes a running balance into each one, binds the table
' to XGrid1 (also kept in DB_EXT_TL) and fills the H_ total labels. DGV1_ILKLE defines grid
' columns whose data names match the aliases that query produces.
Imports eyaz.eyazdll4
Imports DevExpress.XtraTreeList.Columns
Imports System.Math
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraCharts


Imports System.Runtime.InteropServices

Imports System.Drawing.Imaging
Imports DevExpress.Utils.Paint


Partial Public Class KASA
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Prints the current box by loading its single kasa row by id and handing that table to an
    ''' FR_Goster viewer with report file r_kasa.frx, opened as a child of genel.F_ANA.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim DTBL As New DataTable
        Dim SQL As String
        ' Val returns 0 for empty or non-numeric text, so a blank K_ID is refused here just like
        ' an unsaved record.
        If Val(K_ID.Text) = 0 Then
            MKUTU("Henüz Kaydedilmemiş Kayıt Yazdırılamaz.", "T", "Uyarı")
            TextBox1.Focus() : Exit Sub
        End If
        '----------------------------------------
        '----------------------------------------
        SQL = "SELECT     a_id, a_kod, a_adi, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_abakiye, a_bbakiye, a_bakiye, a_bakiyetur, a_dborc, a_dalacak, a_bloke, a_hpid"
        ' The table name is KUL.tfrm followed by "kasa", so the query targets whichever prefixed
        ' table that value names.
        SQL = SQL & " FROM " & KUL.tfrm & "kasa"
        ' The id passes through Val, so only a number reaches the SQL; for example K_ID "12" gives
        ' WHERE(a_id = 12).
        SQL = SQL & " WHERE(a_id = " & Val(K_ID.Text) & ")"

        '----------------------------------------
        DTBL = SQL_TABLO(SQL, "VERI", 1, 1, 1)
        '----------------------------------------
        Dim f As New FR_Goster
        ' The report receives the already-loaded rows through R_VERI, and R_SQL is left empty.
        f.R_TUR = "DATA"
        f.R_DOSYA = "r_kasa.frx"
        f.R_VERI = DTBL
        f.R_SQL = ""
        f.MdiParent = genel.F_ANA
        f.Show()
        FARE(Me, 0)
        TextBox2.Focus() : Exit Sub
        '----------------------------------------
    End Sub

    ''' <summary>
    ''' The dialog is created before the check, so it is disposed on the early exit as well as after
    ''' it closes.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim rap As New rapor_ekstre
        If TextBox1.Text = "" Or K_ID.Text = "" Then rap.Dispose() : Exit Sub
        rap.K_ID = K_ID.Text
        ' TUR "kasanakli" together with K_ID selects what rapor_ekstre reports on.
        rap.TUR = "kasanakli"
        rap.ShowDialog()
        rap.Dispose()
        TextBox2.Focus() : Exit Sub
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        INFO_GORSER(KUL.tfrm & "kasa", "K", 0, Val(K_ID.Text))
    End Sub


    ''' <summary>
    ''' Straight apostrophes in the code are turned into an acute accent when the box loses focus,
    ''' so the stored text holds no single quote that could end a SQL string literal.
    ''' </summary>
    Private Sub TextBox1_LostFocus(sender As Object, e As EventArgs) Handles TextBox1.LostFocus
        If TextBox1.Text = "" Then Exit Sub
        TextBox1.Text = TextBox1.Text.Replace("'", "´")
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)
        YARDIM_CAGIR("KASA.html")
    End Sub

    ''' <summary>
    ''' Opens the A_YARDIM lookup loaded with "HPLAN_Y"; an empty KOD (nothing chosen) leaves both
    ''' fields as they were.
    ''' </summary>
    Private Sub MUH_BUT_Click(sender As Object, e As EventArgs) Handles MUH_BUT.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("HPLAN_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then MUH_TEXT.Text = YAR.KOD : MUH_L2.Text = YAR.ADI
        YAR.Dispose()
        ' MUH_TEXT.Tag is not set here; it is resolved in MUH_TEXT_LostFocus once focus leaves the
        ' box.
        MUH_TEXT.Focus()
    End Sub

    Private Sub MUH_TEXT_KeyUp(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyUp
        DOT_Key_Up(MUH_TEXT)
    End Sub

    Private Sub MUH_TEXT_KeyDown(sender As Object, e As KeyEventArgs) Handles MUH_TEXT.KeyDown
        ' F3 opens the same lookup as the button.
        If e.KeyCode = Keys.F3 Then
            MUH_BUT_Click(sender, e)
            MUH_TEXT.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Normalises the typed account code and resolves it; a Tag of "0" with an empty name marks a
    ''' code that F_HP_BUL did not find.
    ''' </summary>
    Private Sub MUH_TEXT_LostFocus(sender As Object, e As EventArgs) Handles MUH_TEXT.LostFocus
        Dim s As New sinifmuh
        ' Commas become dots before the lookup, so "100,01" is searched as "100.01".
        MUH_TEXT.Text = MUH_TEXT.Text.Replace(",", ".")
        MUH_TEXT.Text = MUH_TEXT.Text.Replace("'", "´")
        If s.F_HP_BUL(MUH_TEXT.Text) = True Then
            ' On a match, Tag holds the account id and MUH_L2 its name.
            MUH_TEXT.Tag = s.BILGI.a_01_id
            MUH_L2.Text = s.BILGI.a_03_adi
        Else
            MUH_TEXT.Tag = "0"
            MUH_L2.Text = ""
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox2_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyUp

    End Sub

    Private Sub MUH_TEXT_TextChanged(sender As Object, e As EventArgs) Handles MUH_TEXT.TextChanged

    End Sub

    Private Sub MUH_TEXT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MUH_TEXT.KeyPress
        ' Enter moves to Tsayi1, and Handled stops the keystroke from reaching the text box.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            Tsayi1.Focus()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Copies the current box to the backup database after three guards: the record must be saved,
    ''' KUL.Y_SQL must hold a backup connection, and K_ID must be nonzero.
    ''' </summary>
    Private Sub Button32_Click(sender As Object, e As EventArgs) Handles Button32.Click
        ' X_YENI_KAYIT in KKON marks a record that has not been saved yet.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Yeni kayıtlar kaydedilmeden yedeklenemz..", "T")

            TextBox2.Focus() : Exit Sub
        End If
        If KUL.Y_SQL = "" Then
            SORU("Uyarı", "Bu şirket için yedekleme tanımlaması yapılmamış.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Yedeklenmek istenilen kayıt belirtilmemiş.", "T")
            TextBox2.Focus() : Exit Sub
        End If
        '--------------------
        Dim k_kopyala = New transfer.Kasa_Kopyala()
        'Kaynak Sql Bağlantı Bilgileri.
        k_kopyala.KB_SQL = B_SQL
        'Hedef Sql Bağlantı Bilgileri.
        k_kopyala.HB_SQL = KUL.Y_SQL
        'Yedekleme Jenerator Bağlantısı Kurulur...
        k_kopyala.Init()
        ' Init is called after both connection strings are set and before the copy of the numeric
        ' id.
        k_kopyala.Kopyala_Kasa(Val(K_ID.Text))
        ' On failure only zet_Sonuc values 1 and 2 show zet_Bilgi; any other value returns without
        ' a message or a focus change.
        If k_kopyala.zet_Islem = False Then
            If k_kopyala.zet_Sonuc = 1 Then
                SORU("Uyarı", k_kopyala.zet_Bilgi, "T")
                TextBox2.Focus() : Exit Sub
            End If
            If k_kopyala.zet_Sonuc = 2 Then
                SORU("Uyarı", k_kopyala.zet_Bilgi, "T")
                TextBox2.Focus() : Exit Sub
            End If
        Else
            ' The message text is translated through Sozlukde_Bul for L_LISAN, and the new id from
            ' the copy is appended.
            SORU("Bilgi", Sozlukde_Bul("Kayıt Yedeklendi. Yeni Id Numarası :  ", L_LISAN) & k_kopyala.Yeni_ID, "T")
            TextBox2.Focus() : Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Adds 24 grid columns, indices 0 to 23, bound by name to the aliases of the HAREKET_BUL query
    ''' (Bakiye and Tur are filled later by its loop), and then loads the saved grid layout with
    ''' X_Tasarim_Yukle after all columns exist.
    ''' </summary>
    Sub DGV1_ILKLE()
        Dim YaziTip1 As System.Drawing.Font = New Font("Arial", 8, FontStyle.Regular) ' Arial
        XGrid1.X_Kolon_Ekle("T", 0, "İşlem Yeri", "Islem_Yeri", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 1, "İşlem Türü", "Islem_Turu", 70, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 2, "Tarih", "Tarih", 80, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 3, "Belge No", "Belge_No", 60, 100, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        ' Amount columns (Tutar, Borc, Alacak, Bakiye) share the "##,###.#0" display format.
        XGrid1.X_Kolon_Ekle("T", 4, "Tutar", "Tutar", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 5, "Açiklama", "Aciklama", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 6, "Borç", "Borc", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 7, "Alacak", "Alacak", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 8, "Bakiye", "Bakiye", 80, 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 9, "Tür", "Tur", 30, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 10, "a_tur", "a_tur", 80, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 11, "a_id", "a_id", 80, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)

        XGrid1.X_Kolon_Ekle("T", 12, "Kasa Kodu", "Kasa_Kodu", 180, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 13, "Kasa Adı", "Kasa_Adi", 180, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 14, "Yer_Tur", "a_yertur", 180, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 15, "Yer_Id", "a_yerid", 180, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 16, "Ref_Id", "a_ref_id", 180, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 17, "Evrak Adı", "ISLEM_ADI", 180, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 18, "Ekleyen Kullanıcı", "Ekleyen_Kullanici", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        ' Audit date and time columns are shown with "dd.MM.yyyy" and "HH:mm:ss" formats.
        XGrid1.X_Kolon_Ekle("T", 19, "Ekleme Tarihi", "a_cdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 20, "Ekleme Saati", "a_ctime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 21, "Değiştiren Kullanıcı", "Degistiren_Kullanici", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 22, "Değiştirme Tarihi", "a_mdate", 100, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        XGrid1.X_Kolon_Ekle("T", 23, "Değiştirme Saati", "a_mtime", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, YaziTip1)
        '--------------
        XGrid1.X_Tasarim_Yukle()
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' A blank K_ID becomes 0 through Val, so the query then looks for a_kasa_id = 0.
        HAREKET_BUL(Val(K_ID.Text))
    End Sub

    ''' <summary>
    ''' Lists the movements of box Kasa_Id with a running balance and fills the H_ total labels. The
    ''' date carry-over row uses K_ID rather than the parameter.
    ''' </summary>
    Sub HAREKET_BUL(Kasa_Id As Long)
        Dim SQL As String = ""
        Dim DTBL As New DataTable
        Dim t As Integer = 0
        Dim K_Borc As Double = 0
        Dim K_Alacak As Double = 0
        Dim B_Bakiye As Double = 0
        Dim Bakiye As Double = 0

        H_BORC.Text = "0"
        H_ALACAK.Text = "0"
        H_BAKIYE.Text = "0"
        H_BTUR.Text = ""

        SQL = "SELECT TOP 100 PERCENT "
        ' KUL.tper prefixes the nakitgc and maxid table names; Islem_Turu is the maxid name
        ' matched on a_yertur.
        SQL = SQL & " " & KUL.tper & "nakitgc.a_yer As Islem_Yeri, " & KUL.tper & "maxid.a_adi As Islem_Turu ," & KUL.tper & "nakitgc.a_tarih As Tarih, " & KUL.tper & "nakitgc.a_belgeno As Belge_No, " & KUL.tper & "nakitgc.a_mebla As Tutar, " & KUL.tper & "nakitgc.a_ack As Aciklama, "
        ' Direction comes from a_gc: 'G' puts a_mebla in Borc and 0 in Alacak, 'C' does the
        ' reverse, and any other value leaves both NULL. For example 'G' with 500 gives Borc 500,
        ' Alacak 0.
        SQL = SQL & " Borc = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN " & KUL.tper & "nakitgc.a_mebla END, "
        SQL = SQL & " Alacak = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN " & KUL.tper & "nakitgc.a_mebla WHEN 'G' THEN 0 END ,"
        SQL = SQL & " " & KUL.tper & "nakitgc.a_tur, " & KUL.tper & "nakitgc.a_id, "
        ' The code and name from the text boxes are embedded as literals with quotes doubled, so
        ' every row carries them.
        SQL = SQL & " N'" & TextBox1.Text.Replace("'", "''") & "' As Kasa_Kodu, N'" & TextBox2.Text.Replace("'", "''") & "' As Kasa_Adi, "
        ' Bakiye and Tur start as placeholders that the running-balance loop overwrites.
        SQL = SQL & " " & KUL.tper & "nakitgc.a_yertur, " & KUL.tper & "nakitgc.a_yerid, " & KUL.tper & "nakitgc.a_ref_id, 0.00 as Bakiye, '' as Tur"
        SQL = SQL & " , MAX2.a_adi As ISLEM_ADI "
        SQL = SQL & " , ek_user.a_adi As Ekleyen_Kullanici "
        SQL = SQL & " ," & KUL.tper & "nakitgc.a_cdate , " & KUL.tper & "nakitgc.a_ctime "
        SQL = SQL & " , gun_user.a_adi As Degistiren_Kullanici "
        SQL = SQL & " ," & KUL.tper & "nakitgc.a_mdate , " & KUL.tper & "nakitgc.a_mtime "
        SQL = SQL & " FROM " & KUL.tper & "nakitgc  "
        ' Left joins keep movements that have no matching maxid or tbl_user row; their names come
        ' back NULL.
        SQL = SQL & " LEFT OUTER JOIN " & KUL.tper & "maxid ON " & KUL.tper & "nakitgc.a_yertur = " & KUL.tper & "maxid.a_id"
        SQL = SQL & " LEFT OUTER JOIN " & KUL.tper & "maxid As MAX2  ON " & KUL.tper & "nakitgc.a_tur = MAX2.a_id"
        SQL = SQL & " LEFT OUTER JOIN tbl_user As ek_user  ON " & KUL.tper & "nakitgc.a_cuser = ek_user.a_id"
        SQL = SQL & " LEFT OUTER JOIN tbl_user As gun_user  ON " & KUL.tper & "nakitgc.a_muser = gun_user.a_id"
        ' Only rows with a_tur 29, 30, 114 or 115 for this box are listed.
        SQL = SQL & " WHERE (" & KUL.tper & "nakitgc.a_tur IN(29, 30, 114, 115)) AND (" & KUL.tper & "nakitgc.a_kasa_id = " & Kasa_Id & ") "
        If CheckBox11.Checked = True Then
            ' BETWEEN includes both the start and the end date.
            SQL = SQL & " AND (" & KUL.tper & "nakitgc.a_tarih Between N'" & TbTarih1.TarihUk & "' AND N'" & TbTarih2.TarihUk & "') "
        End If

        ' uyg2 collects OR-joined a_yer conditions from CheckBox3 to CheckBox10; when CheckBox2 is
        ' checked no source filter is applied, and the same happens if none of them is ticked.
        Dim uyg2 As String = ""
        If CheckBox2.Checked = False Then
            If CheckBox3.Checked = True Then
                uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'CARI'"
            End If
            If CheckBox4.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'FATURA'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'FATURA'"
                End If
            End If
            If CheckBox5.Checked = True Then
                If uyg2 = "" Then
                    ' One checkbox can stand for several a_yer values, such as KASA and VKASA
                    ' here.
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'KASA' or " & KUL.tper & "nakitgc.a_yer = N'VKASA'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'KASA' or " & KUL.tper & "nakitgc.a_yer = N'VKASA'"
                End If
            End If
            If CheckBox6.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'BANKA'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'BANKA'"
                End If
            End If
            If CheckBox7.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'GETAKSIT' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITPESK' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITPESC' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITVADE'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'GETAKSIT' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITPESK' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITPESC' or " & KUL.tper & "nakitgc.a_yer = N'TAKSITVADE'"
                End If
            End If
            If CheckBox8.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'KASA-DEVİR'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'KASA-DEVİR'"
                End If
            End If
            If CheckBox9.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'ÇEK GİRİŞİ' or " & KUL.tper & "nakitgc.a_yer = N'ÇEK ÇIKIŞI' or " & KUL.tper & "nakitgc.a_yer = N'SENET ÇIKIŞI' or " & KUL.tper & "nakitgc.a_yer = N'SENET GİRİŞİ'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'ÇEK GİRİŞİ' or " & KUL.tper & "nakitgc.a_yer = N'ÇEK ÇIKIŞI' or " & KUL.tper & "nakitgc.a_yer = N'SENET ÇIKIŞI' or " & KUL.tper & "nakitgc.a_yer = N'SENET GİRİŞİ'"

                End If
            End If
            If CheckBox10.Checked = True Then
                If uyg2 = "" Then
                    uyg2 = " " & KUL.tper & "nakitgc.a_yer = N'SIPARIS'"
                Else
                    uyg2 = uyg2 & " or " & KUL.tper & "nakitgc.a_yer = N'SIPARIS'"
                End If
            End If
        Else
            uyg2 = ""
        End If
        ' Parentheses keep the ORs from binding with the earlier AND conditions; with CheckBox3
        ' and CheckBox6 ticked this yields " AND ( …a_yer = N'CARI' or …a_yer = N'BANKA' ) ".
        If uyg2 <> "" Then uyg2 = " AND ( " & uyg2 & " ) "
        '-----------------------------
        SQL = SQL & " " & uyg2
        ' Within one date, a_gc DESC puts 'G' rows before 'C' rows in the query result.
        SQL = SQL & " ORDER BY " & KUL.tper & "nakitgc.a_tarih, " & KUL.tper & "nakitgc.a_gc DESC"
        '-----------------------------
        '-----------------------------
        V_SQL.Text = SQL
        DTBL = New DataTable
        DTBL = SQL_TABLO(SQL, "HAR", 1, 1, 1)
        If Val(K_ID.Text) <> 0 Then

            ' The carry-over row is added only while a date range is active.
            If CheckBox11.Checked = True Then

                ' DEVİRDEN  GELEN DEĞERLER

                Dim DTLB As New DataTable
                Dim Alacak As Double = 0
                Dim Borc As Double = 0
                SQL = ""
                SQL = "SELECT SUM(a_mebla) AS ALACAK"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                ' The two sums cover every movement of the box dated strictly before the start
                ' date, with no a_tur or a_yer filter, split by a_gc.
                SQL = SQL & " WHERE (a_kasa_id = " & Val(K_ID.Text) & ") AND (a_tarih < N'" & TbTarih1.TarihUk & "') AND (a_gc = N'C')"
                DTLB = SQL_TABLO(SQL)
                Alacak = NULD(DTLB, 0, "ALACAK")
                SQL = ""
                SQL = "SELECT SUM(a_mebla) AS BORC"
                SQL = SQL & " FROM " & KUL.tper & "nakitgc"
                SQL = SQL & " WHERE (a_kasa_id = " & Val(K_ID.Text) & ") AND (a_tarih < N'" & TbTarih1.TarihUk & "') AND (a_gc = N'G')"
                DTLB = SQL_TABLO(SQL)
                Borc = NULD(DTLB, 0, "BORC")
                '---------------------
                Dim DEVIR As Double = Borc - Alacak
                Dim DEVIR_T As String = "B"
                If DEVIR < 0 Then
                    DEVIR = DEVIR * -1
                    DEVIR_T = "A"
                ElseIf DEVIR = 0 Then
                    DEVIR_T = ""
                End If
                '--------------------------
                Dim DRT As DataRow = DTBL.NewRow
                ' The synthetic row is labelled DEVIR, uses -1 for its ids, and carries the full
                ' prior Borc and Alacak so the running balance starts from the prior net.
                DRT.Item("Islem_Yeri") = "DEVIR"
                DRT.Item("Islem_Turu") = "DEVIR"
                ' Its date is the start date parsed from TbTarih1, so it sorts among the first
                ' day's rows.
                DRT.Item("Tarih") = CDate(TbTarih1.TextBox1.Text)
                DRT.Item("Belge_No") = "DEVIR"
                DRT.Item("Tutar") = DEVIR
                DRT.Item("Aciklama") = TbTarih1.TextBox1.Text & " Onceki Kasa Devri"
                DRT.Item("Borc") = Borc
                DRT.Item("Alacak") = Alacak
                DRT.Item("Bakiye") = DEVIR
                ' This Tur is replaced by "(A)" or "(B)" in the balance loop.
                DRT.Item("Tur") = DEVIR_T
                DRT.Item("a_tur") = -1
                DRT.Item("a_id") = -1
                DRT.Item("Kasa_Kodu") = ""
                DRT.Item("Kasa_Adi") = ""
                DRT.Item("a_yertur") = -1
                DRT.Item("a_yerid") = -1
                DRT.Item("a_ref_id") = -1
                DRT.Item("ISLEM_ADI") = "DEVIR"
                '-----------------------
                DTBL.Rows.Add(DRT)

                '------------------------

            End If


        End If
        ' The count includes the carry-over row when one was added.
        Label28.Text = DTBL.Rows.Count
        Dim dv As New DataView(DTBL)
        '---------------------
        Dim SORT_TABLO = New DataTable
        '----------------------
        dv.Sort = "Tarih, Kasa_Kodu"
        SORT_TABLO = dv.ToTable
        '----------------------
        H_BORC.Text = "0"
        H_ALACAK.Text = "0"
        H_BAKIYE.Text = "0"
        H_BTUR.Text = ""
        K_Borc = 0
        K_Alacak = 0
        B_Bakiye = 0
        ' The running balance adds each row's Borc and subtracts its Alacak, since both branches
        ' do the same and zero changes nothing. A negative total is marked "(A)" and stored as its
        ' magnitude. For example, carry-over Borc 1000 and Alacak 1500 give 500 (A), and a
        ' following Borc 800 gives 300 (B).
        For t = 0 To SORT_TABLO.Rows.Count - 1
            K_Borc = NULD(SORT_TABLO, t, "Borc")
            K_Alacak = NULD(SORT_TABLO, t, "Alacak")
            If K_Borc > 0 Then
                B_Bakiye += K_Borc
            ElseIf K_Borc < 0 Then
                B_Bakiye += K_Borc
            End If
            If K_Alacak > 0 Then
                B_Bakiye = B_Bakiye - K_Alacak
            ElseIf K_Alacak < 0 Then
                B_Bakiye = B_Bakiye - K_Alacak
            End If
            If B_Bakiye < 0 Then
                SORT_TABLO.Rows(t).Item("Tur") = "(A)"
                Bakiye = B_Bakiye * -1
            Else
                SORT_TABLO.Rows(t).Item("Tur") = "(B)"
                Bakiye = B_Bakiye
            End If
            SORT_TABLO.Rows(t).Item("Bakiye") = Bakiye
        Next
        ' The same sorted table feeds the grid and DB_EXT_TL.
        XGrid1.DataSource = SORT_TABLO
        DB_EXT_TL = SORT_TABLO
        '-----------------------------------------------------
        K_Borc = 0
        K_Alacak = 0
        B_Bakiye = 0
        ' The totals run over all listed rows, including the carry-over row, so they match the
        ' last running balance.
        For t = 0 To SORT_TABLO.Rows.Count - 1
            K_Borc += NULD(SORT_TABLO, t, "Borc")
            K_Alacak += NULD(SORT_TABLO, t, "Alacak")
        Next
        ' The sign of Borc minus Alacak picks the type: positive gives "B", negative gives "A"
        ' with the magnitude shown, and zero gives an empty type.
        B_Bakiye = K_Borc - K_Alacak
        If B_Bakiye = 0 Then
            H_BORC.Text = K_Borc
            H_ALACAK.Text = K_Alacak
            H_BAKIYE.Text = "0"
            H_BTUR.Text = ""
        End If

        If B_Bakiye > 0 Then
            H_BORC.Text = K_Borc
            H_ALACAK.Text = K_Alacak
            H_BAKIYE.Text = B_Bakiye
            H_BTUR.Text = "B"
        End If
        If B_Bakiye < 0 Then
            H_BORC.Text = K_Borc
            H_ALACAK.Text = K_Alacak
            H_BAKIYE.Text = B_Bakiye * -1
            H_BTUR.Text = "A"
        End If
        ' The totals are reformatted with thousands grouping and two decimals.
        H_BORC.Text = Format(Val(H_BORC.Text), "###,##0.00")
        H_ALACAK.Text = Format(Val(H_ALACAK.Text), "###,##0.00")
        H_BAKIYE.Text = Format(Val(H_BAKIYE.Text), "###,##0.00")
        ' A balance that formats to zero also clears the type letter.
        If Val(V_SIL(H_BAKIYE.Text)) = 0 Then H_BTUR.Text = ""
    End Sub
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        ' GroupBox1 is shown by Button28 and hidden by Button29.
        GroupBox1.Visible = True
    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    ''' <summary>
    ''' Checking CheckBox2 disables the individual source boxes, which HAREKET_BUL ignores in that
    ''' state anyway. This runs on Click, so setting Checked from code does not update their enabled
    ''' state.
    ''' </summary>
    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox2.Click
        CheckBox3.Enabled = Not CheckBox2.Checked
        CheckBox4.Enabled = Not CheckBox2.Checked
        CheckBox5.Enabled = Not CheckBox2.Checked
        CheckBox6.Enabled = Not CheckBox2.Checked
        CheckBox7.Enabled = Not CheckBox2.Checked
        CheckBox8.Enabled = Not CheckBox2.Checked
        CheckBox9.Enabled = Not CheckBox2.Checked
        CheckBox10.Enabled = Not CheckBox2.Checked

    End Sub

End Class

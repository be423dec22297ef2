' Runs a quick purchase invoice form. It numbers or loads an invoice and shows its lines in the
' DG2 grid, which is backed by tablo. Each line is written straight to the per-period stkgdet
' table as it is added. Form load builds the grid, draws a fresh document number through
' Button10_Click and reads the points settings from psis. kalem_ekle numbers a grid row from
' eb_sira, computes it, inserts it and refreshes totals. stok_fisi rebuilds tablo from the
' database and leaves eb_sira one past the highest stored line number, so row deletion ends with a
' full reload.
Imports System.Data
Imports System.Data.OleDb
Imports DevExpress.XtraNavBar
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Invoice type copied from FTUR.Tag each time Button10_Click runs; it is the type handed to
    ''' MAX_FIS_SGFAT when a new number is drawn.
    ''' </summary>
    Dim TUR As Long
    ''' <summary>
    ''' PPUAN, PYTL and PUANYER are filled at load from the first psis row, but only when that row's
    ''' a_durum matches the fixed value tested there. Otherwise they keep their defaults and PUAN is
    ''' False.
    ''' </summary>
    Public PPUAN As Double
    Public PUANYER As Long
    Public PYTL As Double

    Friend WithEvents Button8 As System.Windows.Forms.Button

    ''' <summary>
    ''' Validates, numbers, computes and saves one grid row as a stkgdet line. Nothing is written
    ''' when the stock id is unknown. Totals are refreshed before the insert, and the document total
    ''' and points only after a successful insert.
    ''' </summary>
    Sub kalem_ekle(ByVal Satirx As Long)
        Dim VT As New DataTable
        Dim SQL As String = ""
        Dim HAT As Boolean = False
        SQL = ""
        SQL = "SELECT TOP 1 a_id"
        SQL += " FROM " + EYAZDLL4.KUL.tfrm + "stok"
        ' Val reads leading digits only, so "12abc" gives 12 and an empty cell gives 0; a row
        ' without a stock id therefore looks up a_id 0.
        SQL += " WHERE(a_id = " + CStr(Val(DG2.Item(Satirx, 2))) + ")"
        VT = SQL_TABLO(SQL)
        If VT.Rows.Count <= 0 Then
            SORU("Uyarı", "Stok kodu hatalı", "T")
            Exit Sub
        End If

        ' The line number comes from the form-wide eb_sira counter and is taken before the insert.
        ' If SQL_KOS later fails, this number, the computed columns and the counter advance all
        ' remain.
        DG2.Item(Satirx, 1) = eb_sira
        eb_sira += 1

        ' Types 10 and 12 are computed with mode "D" and every other type with "H"; TOPLAM_HESAPLA
        ' then needs the row's freshly computed values.
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
            SATIR_HESAPLA(Satirx, "D")
        Else
            SATIR_HESAPLA(Satirx, "H")
        End If
        TOPLAM_HESAPLA()
        ' Columns 16 and 17 tie the grid row to the invoice type and id, the same values written
        ' to a_tur/a_id and a_fattur/a_fatid.
        DG2.Item(Satirx, 16) = Val(FTUR.Tag)
        DG2.Item(Satirx, 17) = Val(K_ID.Text)

        SQL = ""
        SQL = "INSERT INTO " + EYAZDLL4.KUL.tper + "stkgdet"
        ' INSERT ... SELECT matches values to this column list by position, so the aliases in the
        ' SELECT are only labels. The 26 values below must stay in the same order as these 26
        ' columns.
        SQL += " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, "
        SQL += " a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id) "
        SQL += " Select "
        SQL += " " + CStr(Val(FTUR.Tag)) + " as a_tur,"
        SQL += " " + CStr(Val(K_ID.Text)) + " as a_id,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 1))) + " as a_sira,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 23))) + " as a_sira,"
        SQL += " N'" + EYAZDLL4.TTAR.TR2UK(TextBox5.Text) + "' as a_tarih,"
        SQL += " " + CStr(CARI) + " as a_cari_id,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 2))) + " as a_stok_id,"
        SQL += " " + CStr(DEPO) + " as a_ambar_id,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 5))) + " as a_mik,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 7))) + " as a_brmfiy,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 8))) + " as a_kdv,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 18))) + " as a_kdvtut,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 9))) + " as a_isk,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 19))) + " as a_isktut,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 20))) + " as a_tutar,"
        ' Single quotes in the description are doubled so the text stays inside its N'...'
        ' literal; a_sbrm below is treated the same way.
        SQL = SQL & " N'" & Replace(DG2.Item(Satirx, 4) & "", "'", "''") & "' as a_ack,"
        SQL += " 0 as a_bloke,"
        SQL += " 0 as a_kesin,"
        ' ComboBox3 text holds the personnel name in its first 200 characters and the id from
        ' character 201 on. For example, a name padded to 200 characters followed by "15" yields
        ' 15, and a shorter text yields 0.
        SQL += " " + CStr(Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))) + " as a_perid, "
        SQL += " " + CStr(Val(FTUR.Tag)) + " as a_fattur,"
        SQL += " " + CStr(Val(K_ID.Text)) + " as a_fatid,"
        SQL = SQL & " N'" & Replace(DG2.Item(Satirx, 6) & "", "'", "''") & "' as a_sbrm,"
        SQL += " 1 as a_sbrmcrp,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 5))) + " as a_sbrmmik,"
        SQL += " " + CStr(Val(DG2.Item(Satirx, 7))) + " as a_brmfiy,"
        ' A branch id of 0 is stored as Null rather than 0.
        If KUL.ID_SUBE = 0 Then
            SQL += "  Null As a_sube_id; "
        Else
            SQL += "  " + CStr(Val(KUL.ID_SUBE)) + " as a_sube_id; "
        End If
        ' The personnel id and name are copied into columns 21 and 22 only after SQL_KOS reports
        ' success, using the same 200-character split as a_perid.
        HAT = SQL_KOS(SQL)
        If HAT Then
            DG2.Item(Satirx, 21) = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
            DG2.Item(Satirx, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()
            If PUAN Then
                PuanHesaplaGoster()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds tablo from the stored lines of invoice tur/id joined to their stock cards, then
    ''' rebinds DG2. Stored lines with no matching stok row are left out by the join.
    ''' </summary>
    Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim VT As New DataTable
        Dim SQL As String
        Dim SATIR As DataRow
        Dim sayac As Long = 0
        Dim dongu As Long = 0
        tablo.Clear()
        irsaliye_bagla(tur, id)
        SQL = ""
        SQL = "SELECT "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_tur, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_id, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_sira, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_stok_id as sid, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_mik as smik, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_brmfiy as sfiyat, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_kdv as skdvo, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_kdvtut as skdvtut, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_isk as sisko, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_isktut as sisktut, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_tutar as stutar, "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_ack as sack, "
        SQL += " " + EYAZDLL4.KUL.tfrm + "stok.a_kod as skod, "
        SQL += " " + EYAZDLL4.KUL.tfrm + "stok.a_adi as sadi, "
        SQL += " " + EYAZDLL4.KUL.tfrm + "stok.a_birim as sbrm "
        SQL += " FROM " + EYAZDLL4.KUL.tper + "stkgdet, " + EYAZDLL4.KUL.tfrm + "stok"
        SQL += " WHERE "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_tur = " + CStr(tur) + " AND "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_id = " + CStr(id) + " AND "
        SQL += " " + EYAZDLL4.KUL.tper + "stkgdet.a_stok_id = " + EYAZDLL4.KUL.tfrm + "stok.a_id"
        EYAZDLL4.FARE(Me, 1)
        VT = EYAZDLL4.SQL_TABLO(SQL, "T", False, False, False)
        sayac = 0 : eb_sira = 0
        For dongu = 0 To VT.Rows.Count - 1
            sayac += 1
            If eb_sira < EYAZDLL4.NULN(VT, dongu, "a_sira") Then eb_sira = EYAZDLL4.NULN(VT, dongu, "a_sira")
            SATIR = tablo.NewRow
            SATIR("bos") = ""
            SATIR("sira") = Trim(EYAZDLL4.NULA(VT, dongu, "a_sira"))
            SATIR("sid") = Trim(EYAZDLL4.NULA(VT, dongu, "sid"))
            SATIR("skod") = Trim(EYAZDLL4.NULA(VT, dongu, "skod"))
            SATIR("sadi") = Trim(EYAZDLL4.NULA(VT, dongu, "sadi"))
            SATIR("smik") = EYAZDLL4.NULD(VT, dongu, "smik")
            SATIR("sbrm") = Trim(EYAZDLL4.NULA(VT, dongu, "sbrm"))
            SATIR("sfiyat") = EYAZDLL4.NULD(VT, dongu, "sfiyat")
            SATIR("skdvo") = EYAZDLL4.NULD(VT, dongu, "skdvo")
            SATIR("sisko") = EYAZDLL4.NULD(VT, dongu, "sisko")
            ' stutar is recomputed as quantity times unit price, for example 3 × 2.5 = 7.5, while
            ' tut_top keeps the stored a_tutar value.
            SATIR("stutar") = EYAZDLL4.NULD(VT, dongu, "smik") * EYAZDLL4.NULD(VT, dongu, "sfiyat")
            SATIR("sisktut") = EYAZDLL4.NULD(VT, dongu, "sisktut")
            SATIR("skdvtut") = EYAZDLL4.NULD(VT, dongu, "skdvtut")
            SATIR("sdovtur") = ""
            SATIR("sdovtut") = 0
            SATIR("sdovkur") = 0
            SATIR("itur") = tur
            SATIR("ino") = id
            SATIR("tut_kdv") = EYAZDLL4.NULD(VT, dongu, "skdvtut")
            SATIR("tut_isk") = EYAZDLL4.NULD(VT, dongu, "sisktut")
            SATIR("tut_top") = EYAZDLL4.NULD(VT, dongu, "stutar")

            tablo.Rows.Add(SATIR)
        Next dongu
        eb_sira += 1
        ' A blank row is appended after the loaded lines, and the grid is bound only after tablo
        ' is complete.
        SATIR_EKLE(1)
        DG2.DataSource = tablo
        EYAZDLL4.FARE(Me, 0)

    End Sub

    ''' <summary>
    ''' Fills the given combo with maxid rows of kind SGFAT sorted by a_adi, passing a_id and a_adi
    ''' to LCD_doldur.
    ''' </summary>
    Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim SQL As String
        Dim VT As New DataTable
        SQL = "Select a_gc, a_id, a_kod, a_adi"
        SQL += " From " + EYAZDLL4.KUL.tper + "maxid"
        SQL += " Where  a_tur = N'SGFAT'"
        SQL += " Order By a_adi"
        VT = EYAZDLL4.SQL_TABLO(SQL, "T", False, False, False)
        EYAZDLL4.LCD_doldur(VT, "a_id", "a_adi", cb)
    End Sub

    Private Sub FATURA_ALISB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Hızlı Alış Faturası")
    End Sub

    Private Sub STOK_ISLEM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        Dim VTP As New DataTable
        ' Today's date is converted with KTAR before display; TR2UK converts it back when a line
        ' is inserted.
        TextBox5.Text = EYAZDLL4.TTAR.KTAR(Now.Date.ToShortDateString.ToString)
        Grid2_Olustur()
        ComboBox1.Items.Add(EYAZDLL4.Sozlukde_Bul("Stok Kodu", EYAZDLL4.L_LISAN))
        ComboBox1.Items.Add(EYAZDLL4.Sozlukde_Bul("Barkod", EYAZDLL4.L_LISAN))
        ComboBox1.Text = EYAZDLL4.Sozlukde_Bul("Barkod", EYAZDLL4.L_LISAN)
        ' The supplier starts as id 1 until another is chosen.
        CARI = 1
        bilgi_yaz()

        ' The grid is emptied and eb_sira set to 1 before the first blank row. yeni_belge then
        ' runs before Button10_Click, so the blank number box makes Button10_Click draw a new
        ' document number.
        tablo.Clear()
        eb_sira = 1
        SATIR_EKLE(1)
        yeni_belge()
        Button10_Click(sender, e)
        Personel_doldur()

        'PUAN KONTROL
        SQL = ""
        SQL = "SELECT a_durum, a_puan, a_ytl, a_puanyer"
        SQL += " FROM " + EYAZDLL4.KUL.tfrm + "psis"
        VTP = EYAZDLL4.SQL_TABLO(SQL, "T", False, False, False)
        ' Any error while reading the points row is swallowed, leaving PUAN as it was before this
        ' block.
        Try
            If VTP.Rows.Count > 0 Then
                If EYAZDLL4.NULD(VTP, 0, "a_durum") = 5478520 Then
                    PUAN = True
                    PPUAN = EYAZDLL4.NULD(VTP, 0, "a_puan")
                    PYTL = EYAZDLL4.NULD(VTP, 0, "a_ytl")
                    PUANYER = EYAZDLL4.NULN(VTP, 0, "a_puanyer")
                Else
                    PUAN = False
                End If
            Else
                PUAN = False
            End If
        Catch ex As Exception

        End Try

        TextBox1.Focus()
        Me.Location = New Point(0, 0)

        ' The invoice date is editable only when the PRM_EHa_degtari parameter is XL_Evet.
        If KUL.PRM_EHa_degtari = EYAZDLL4.XL_Evet Then
            TextBox5.ReadOnly = False
        Else
            TextBox5.ReadOnly = True
        End If


        ' The cash box field and its button are enabled only when PRM_EHa_degkasa is XL_Evet.
        If KUL.PRM_EHa_degkasa <> EYAZDLL4.XL_Evet Then
            TextBox22.Enabled = False
            Button29.Enabled = False
        Else
            TextBox22.Enabled = True
            Button29.Enabled = True
        End If
        EYAZDLL4.Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        ' The first prompt covers a loaded invoice whose Button7 is still enabled. The second
        ' covers a new invoice that already has an id. Answering XL_Hayir to either cancels the
        ' exit.
        If KKON.Text <> EYAZDLL4.X_YENI_KAYIT And Button7.Enabled = True Then
            Dim snc As String = SORU("Dikkat", "Belgeyi onaylamadınız. Çıkmak istiyormusunuz?", "HE")
            If snc = EYAZDLL4.XL_Hayir Then
                TextBox1.Focus()
                Exit Sub
            End If
        End If

        If KKON.Text = EYAZDLL4.X_YENI_KAYIT And Val(K_ID.Text) <> 0 Then
            Dim snc As String = SORU("Dikkat", "Yeni belgeyi kaydetmeden çıkmak istiyormusunuz?", "HE")
            If snc = EYAZDLL4.XL_Hayir Then
                TextBox1.Focus()
                Exit Sub
            End If
        End If

        ' Belge_Ac runs for the current type and id on every confirmed exit, before the grid is
        ' cleared and the form disposed.
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        tablo.Clear()
        Button8.Tag = "1"

        U_YONET.CIKART("Hızlı Alış Faturası")
        Dispose()
    End Sub

    Private Sub Button6_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        U_YONET.CIKART("Hızlı Alış Faturası")
        Dispose()
    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        EYAZDLL4.KeyPress_DATE(TextBox5, e)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Button10.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        EYAZDLL4.KeyDown_DATE(TextBox5, e)
    End Sub

    ''' <summary>
    ''' With an empty number box a new number is drawn and the number fields are filled; otherwise
    ''' the typed number is loaded with belge_oku. For example, with MAX_FIS_SGFAT returning 57 and
    ''' KUL.KOD "A", K_ID and its Tag hold "57" and TextBox7 shows "A-57".
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        TUR = Val(FTUR.Tag)

        If Trim(TextBox7.Text) = "" Then
            GIZLE(True)
            TextBox7.Text = EYAZDLL4.TSAY.MAX_FIS_SGFAT(TUR, 0)
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
            TextBox7.Text = EYAZDLL4.KUL.KOD + "-" + TextBox7.Text
            TextBox14.Focus()
            TextBox13.Visible = False
        Else
            belge_oku()
            TextBox13.Visible = False
            TextBox14.Focus()
        End If

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        yeni_belge()
        GroupBox5.Visible = False
        Button10_Click(sender, e)
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox5.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged

    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            DG2.Focus()
            EYAZDLL4.DG_TEXT(DG2, TextBox13)
            ' DataGridCell takes row then column, so editing starts at row 1, column 3, with
            ' TextBox13 placed over it by DG_TEXT.
            Dim yeri As New System.Windows.Forms.DataGridCell(1, 3)
            DG2.CurrentCell = yeri
            TextBox13.Visible = True
            TextBox13.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then
            Button10_Click(sender, e)
        End If
    End Sub

    Private Sub TextBox12_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.LostFocus
        ' The typed warehouse code is looked up twice in the ambar table: its a_id goes into the
        ' Tag and its a_adi into Label21.
        TextBox12.Tag = EYAZDLL4.VT_BILGI(KUL.tfrm + "ambar", "a_kod", "a_id", TextBox12.Text)
        Label21.Text = EYAZDLL4.VT_BILGI(KUL.tfrm + "ambar", "a_kod", "a_adi", TextBox12.Text)
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox10.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Refused for an empty number or when Button7 is disabled. Each selected row is passed to
    ''' kalem_sil, and the grid is then rebuilt from the database so line numbers and eb_sira match
    ''' what remains.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If Trim(TextBox7.Text) = "" Then
            Dim snc As String = SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Button7.Enabled = False Then
            Dim snc As String = SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T")
            Exit Sub
        End If
        TextBox13.Visible = False
        Try
            Dim sy As Integer
            For sy = 0 To tablo.Rows.Count - 1
                If DG2.IsSelected(sy) Then
                    kalem_sil(sy)
                End If
            Next sy
            ' tablo is cleared only after the loop, because DG2.IsSelected indexes rows of the
            ' still-bound table.
            tablo.Clear()
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
        Catch r As Exception
            SORU("Uyarı", "Kalem silinemedi: " + r.Message, "T")
        End Try
        TOPLAM_HESAPLA()
        belge_toplam()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Keeps the two stock-history panels in step with the current row while they are visible. Each
    ''' gets the row's stock id from column 2, its name from column 4, the supplier from
    ''' TextBox14.Tag, the invoice type and the date, and then reloads. The asked-stock panel also
    ''' gets the code from column 3.
    ''' </summary>
    Private Sub DG2_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG2.CurrentCellChanged
        EYAZDLL4.DG_TEXT(DG2, TextBox13)
        If F_STOKHRK.Visible Then
            F_STOKHRK.Stok_ID = Val(DG2.Item(DG2.CurrentRowIndex, 2).ToString)
            F_STOKHRK.Lbl_Stok.Text = DG2.Item(DG2.CurrentRowIndex, 4).ToString & " Hareket Kayıtları"
            F_STOKHRK.Cari_ID = Val(TextBox14.Tag)
            F_STOKHRK.FTUR = Val(FTUR.Tag)
            F_STOKHRK.Tarih = TextBox5.Text
            F_STOKHRK.Visible = True
            F_STOKHRK.HareketBulGetir()
        End If
        If F_STOKSORULAN.Visible Then
            F_STOKSORULAN.Stok_ID = Val(DG2.Item(DG2.CurrentRowIndex, 2).ToString)
            F_STOKSORULAN.Stok_Kodu = DG2.Item(DG2.CurrentRowIndex, 3).ToString
            F_STOKSORULAN.Lbl_Stok.Text = DG2.Item(DG2.CurrentRowIndex, 4).ToString & " Hareket Kayıtları"
            F_STOKSORULAN.Cari_ID = Val(TextBox14.Tag)
            F_STOKSORULAN.FTUR = Val(FTUR.Tag)
            F_STOKSORULAN.Tarih = TextBox5.Text
            F_STOKSORULAN.Visible = True
            F_STOKSORULAN.HareketBulGetir()
        End If

    End Sub

    Private Sub DG2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DG2.KeyDown
    End Sub

    Private Sub DG2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DG2.Click

    End Sub

    Private Sub TextBox19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        ' Enter here moves focus to the warehouse code box, whose own Enter moves on to TextBox10.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TextBox12.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

End Class

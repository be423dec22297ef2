' Extends the main MDI form with its startup routine, the per-user shortcut buttons, permission
' checks and a set of menu handlers that open child forms. Ana_Load drives the startup in order:
' background image, permission tables, shortcut tooltips, date label, navigation menu, saved
' layout, then reminder checks and a price-list update. Shortcut slots 1 to 15 are stored per user
' in tbl_kisayol with a menu name. kisayol_getir turns them into button tooltips, and
' kisayol_yurut fires the stored menu through Menuye_Tikla. YETxxx is created in Ana_Load, and
' YETKILI_MI reads its table, so YETKILI_MI depends on the form having loaded first.
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports eyaz.eyazdll4
Imports callid
Imports ELisansController
Imports System.Windows.Forms
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors
Partial Public Class Ana
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the takvimx dialog only for users with MenuItem172 rights who have at least one row in
    ''' tbl_user_not dated from today up to today plus the number of days in parameter 043. For
    ''' example, a value of 3 covers today and the next three days, and a non-numeric value gives 0
    ''' through Val, so only today counts.
    ''' </summary>
    Sub not_uyarisi()
        Dim Tablo As New DataTable
        Dim sorgu As String
        Dim gun_sayisi As Integer = 0
        If Menuye_Yetkili_mi("MenuItem172", Val(KUL.KOD)) Then
            gun_sayisi = Val(Parametre(-1, "043"))
            sorgu = "SELECT a_id, a_userid, a_tarih, a_not"
            sorgu = sorgu + " FROM tbl_user_not"
            ' BETWEEN is inclusive at both ends, and both dates pass through TTAR.TR2UK before
            ' being placed in the text. A negative day count puts the upper bound below the lower
            ' one, so no row matches and no dialog appears.
            sorgu = sorgu + " WHERE (a_tarih Between N'" & TTAR.TR2UK(TTAR.TARIH()) & "' and N'" + TTAR.TR2UK(CStr(DateAdd(DateInterval.Day, gun_sayisi, CDate(TTAR.TARIH())))) & "')"
            sorgu = sorgu + " AND (a_userid = " & Val(KUL.KOD) & ")"
            Tablo = SQL_TABLO(sorgu, "T", False, False, False)
            If Tablo.Rows.Count <> 0 Then
                ' The dialog is modal, so the caller, Ana_Load, waits here until it is closed; it
                ' is then disposed.
                Dim DFRM = New takvimx
                DFRM.ShowDialog()
                DFRM.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when menu_kod is granted with "E" both in DT and in the package table
    ''' YETxxx.tablo; names are compared after trimming both sides. For example, DT granting
    ''' "MenuItem5" while YETxxx.tablo has "N" for it gives False.
    ''' </summary>
    Function YETKILI_MI(ByRef DT As DataTable, ByVal kullanici As Long, ByVal menu_kod As String) As Boolean
        Dim XSAY As Long
        Dim ITEM_SAY As Long
        YETKILI_MI = False
        For XSAY = 0 To DT.Rows.Count - 1
            If Trim(NULA(DT, XSAY, "a_name")) = Trim(menu_kod) Then
                If NULA(DT, XSAY, "a_yetki") = "E" Then
                    For ITEM_SAY = 0 To YETxxx.tablo.Rows.Count - 1
                        If Trim(NULA(YETxxx.tablo, ITEM_SAY, "a_name")) = Trim(menu_kod) Then
                            If NULA(YETxxx.tablo, ITEM_SAY, "a_yetki") = "E" Then
                                YETKILI_MI = True
                                Exit Function
                            End If
                        End If
                    Next ITEM_SAY
                    ' After the first DT row that matches and grants, the search stops; if the
                    ' package table did not grant, the result stays False and later DT rows are
                    ' never examined.
                    Exit For
                End If
            End If
        Next XSAY
    End Function
    ''' <summary>
    ''' Reads the current user's shortcut stored at position Dugme and clicks its menu item through
    ''' Menuye_Tikla; nothing happens when that slot's a_menuno is empty. The filter uses KUL.KOD,
    ''' not a passed-in user.
    ''' </summary>
    Sub kisayol_yurut(ByVal Dugme As Long)
        Dim sorgu As String = ""
        Dim Tablo As New DataTable
        sorgu = "SELECT a_user, a_sira, a_menuno, a_menuadi"
        sorgu = sorgu + " FROM tbl_kisayol"
        sorgu = sorgu + " WHERE (a_user = " & Val(KUL.KOD) & ") AND (a_sira = " & Dugme & ")"
        Tablo = SQL_TABLO(sorgu, "T", False, False, False)
        If NULA(Tablo, 0, "a_menuno") <> "" Then
            Menuye_Tikla(NULA(Tablo, 0, "a_menuno"))
        End If

    End Sub
    ''' <summary>
    ''' Sets the tooltip of Button1 to Button15 to the stored menu name, matched by a_sira. Rows
    ''' with a position outside 1 to 15 are ignored, and buttons with no row keep whatever tooltip
    ''' they had. The query filters on KUL.KOD rather than the kullanici argument, and any exception
    ''' is caught and discarded, leaving tooltips partly set.
    ''' </summary>
    Sub kisayol_getir(ByVal kullanici As Long)
        Dim sorgu As String = ""
        Dim Tablo As New DataTable
        Try
            sorgu = "SELECT a_user, a_sira, a_menuno, a_menuadi"
            sorgu = sorgu + " FROM tbl_kisayol"
            sorgu = sorgu + " WHERE (a_user = " & Val(KUL.KOD) & ")"
            sorgu = sorgu + " ORDER BY a_sira"
            Tablo = SQL_TABLO(sorgu, "T", False, False, False)
            Dim sy As Long, sira As Long
            For sy = 0 To Tablo.Rows.Count - 1
                sira = NULN(Tablo, sy, "a_sira")
                Select Case sira
                    Case 1
                        ToolTip1.SetToolTip(Button1, NULA(Tablo, sy, "a_menuadi"))
                    Case 2
                        ToolTip1.SetToolTip(Button2, NULA(Tablo, sy, "a_menuadi"))
                    Case 3
                        ToolTip1.SetToolTip(Button3, NULA(Tablo, sy, "a_menuadi"))
                    Case 4
                        ToolTip1.SetToolTip(Button4, NULA(Tablo, sy, "a_menuadi"))
                    Case 5
                        ToolTip1.SetToolTip(Button5, NULA(Tablo, sy, "a_menuadi"))
                    Case 6
                        ToolTip1.SetToolTip(Button6, NULA(Tablo, sy, "a_menuadi"))
                    Case 7
                        ToolTip1.SetToolTip(Button7, NULA(Tablo, sy, "a_menuadi"))
                    Case 8
                        ToolTip1.SetToolTip(Button8, NULA(Tablo, sy, "a_menuadi"))
                    Case 9
                        ToolTip1.SetToolTip(Button9, NULA(Tablo, sy, "a_menuadi"))
                    Case 10
                        ToolTip1.SetToolTip(Button10, NULA(Tablo, sy, "a_menuadi"))
                    Case 11
                        ToolTip1.SetToolTip(Button11, NULA(Tablo, sy, "a_menuadi"))
                    Case 12
                        ToolTip1.SetToolTip(Button12, NULA(Tablo, sy, "a_menuadi"))
                    Case 13
                        ToolTip1.SetToolTip(Button13, NULA(Tablo, sy, "a_menuadi"))
                    Case 14
                        ToolTip1.SetToolTip(Button14, NULA(Tablo, sy, "a_menuadi"))
                    Case 15
                        ToolTip1.SetToolTip(Button15, NULA(Tablo, sy, "a_menuadi"))
                End Select
            Next sy
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the title with U_YONET.EKLE and opens a new CARI child on every click, so repeated
    ''' clicks open separate instances; the handlers below follow the same pattern.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        U_YONET.EKLE("Cari Hesap Kartları")
        Dim YENI As New CARI
        YENI.MdiParent = Me
        YENI.Show()
    End Sub

    ''' <summary>
    ''' Builds the session after login. The order matters: permission tables must be loaded before
    ''' kisayol_getir and every Menuye_Yetkili_mi check, and Label5 is written again after
    ''' Lisan_Yukle.
    ''' </summary>
    Private Sub Ana_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim zaman As Date
        Dim gun_adi As String = ""
        Dim ay_adi As String = ""
        Dim FONKSIYON As String = ""
        Dim Tablo As New DataTable
        Dim yedek_gun_say As Long = 0
        Dim yedek_son_gun As Long = 0
        Dim ekran_oran As Double
        Ozellik_Yukle("T-SET", Me)
        Me.Tag = "H"
        Me.ResizeRedraw = True
        Dim resim_var As Boolean = True
        ' The width-to-height ratio picks the image. 1920x1080 gives about 1.78, above 1.55, so
        ' the 16-9 file is used; 1280x1024 gives 1.25, so the 4-3 file is used. resim_var stays
        ' True only when the chosen file is absent.
        ekran_oran = Convert.ToDouble(Screen.PrimaryScreen.Bounds.Width) / Convert.ToDouble(Screen.PrimaryScreen.Bounds.Height)
        If ekran_oran > 1.55 Then
            If VAR_MI("beyaz16-9.jpg") Then
                Me.BackgroundImage = New System.Drawing.Bitmap("beyaz16-9.jpg")
                Me.BackgroundImageLayout = ImageLayout.Stretch
                WindowState = FormWindowState.Maximized
                resim_var = False
            End If
        Else
            If VAR_MI("beyaz4-3.jpg") Then
                Me.BackgroundImage = New System.Drawing.Bitmap("beyaz4-3.jpg")
                WindowState = FormWindowState.Maximized
                Me.BackgroundImageLayout = ImageLayout.Stretch
                resim_var = False
            End If
        End If
        ' The fallback matches the exact screen width. These branches do not set Stretch, so the
        ' image keeps the form's current layout; a width not listed uses beyaz.jpg.
        If resim_var Then
            Select Case Screen.PrimaryScreen.Bounds.Width
                Case 1024
                    If VAR_MI("beyaz1024-768.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz1024-768.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
                Case 1152
                    If VAR_MI("beyaz1152-864.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz1152-864.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
                Case 1280
                    If VAR_MI("beyaz1280-720.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz1280-720.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
                Case 1360
                    If VAR_MI("beyaz1360-768.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz1360-768.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
                Case 1440
                    If VAR_MI("beyaz1440-900.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz1440-900.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
                Case Else
                    If VAR_MI("beyaz.jpg") Then
                        Me.BackgroundImage = New System.Drawing.Bitmap("beyaz.jpg")
                        WindowState = FormWindowState.Maximized
                    End If
            End Select
        End If
        ' The package permission object is built from paket_mod first, then user rights are reset
        ' and reloaded. Without this, YETKILI_MI and the menu checks below would read stale or
        ' empty tables.
        YETxxx = New menu_yetki(Val(Trim(paket_mod)))
        X_yetki_sifirla()
        X_yetki_getir(KUL.KOD)
        Cari_Stok_Alan_Yetki(KUL.KOD, KUL.FIRMA)
        kisayol_getir(KUL.KOD)
        ' Siparis_Yetki becomes a comma-separated code list. Both rights give "33,34", only
        ' MenuItem12 gives "33", only MenuItem361 gives "34", and with neither the variable is
        ' left unchanged.
        If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) Then
            Siparis_Yetki = "33"
            If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) Then
                Siparis_Yetki = Siparis_Yetki + ",34"
            End If
        Else
            If Menuye_Yetkili_mi("MenuItem361", Val(KUL.KOD)) Then
                Siparis_Yetki = "34"
            End If
        End If
        zaman = Now()
        Select Case zaman.DayOfWeek
            Case DayOfWeek.Sunday
                gun_adi = "Pazar"
            Case DayOfWeek.Monday
                gun_adi = "Pazartesi"
            Case DayOfWeek.Tuesday
                gun_adi = "Salı"
            Case DayOfWeek.Wednesday
                gun_adi = "Çarşamba"
            Case DayOfWeek.Thursday
                gun_adi = "Perşembe"
            Case DayOfWeek.Friday
                gun_adi = "Cuma"
            Case DayOfWeek.Saturday
                gun_adi = "Cumartesi"
        End Select
        ' Day and month names are chosen in Turkish and then translated for L_LISAN by
        ' Sozlukde_Bul. The label reads day number, month name, year and weekday.
        gun_adi = Sozlukde_Bul(gun_adi, L_LISAN)
        Select Case zaman.Month
            Case 1
                ay_adi = "Ocak"
            Case 2
                ay_adi = "Şubat"
            Case 3
                ay_adi = "Mart"
            Case 4
                ay_adi = "Nisan"
            Case 5
                ay_adi = "Mayıs"
            Case 6
                ay_adi = "Haziran"
            Case 7
                ay_adi = "Temmuz"
            Case 8
                ay_adi = "Ağustos"
            Case 9
                ay_adi = "Eylül"
            Case 10
                ay_adi = "Ekim"
            Case 11
                ay_adi = "Kasım"
            Case 12
                ay_adi = "Aralık"
        End Select
        ay_adi = Sozlukde_Bul(ay_adi, L_LISAN)
        Label5.Text = zaman.Day & " " & ay_adi & " " & zaman.Year & " " & gun_adi
        ' MENU_DOLDUR fills the navigation bar for this user through a local reference, which is
        ' then assigned back to NavBarControl1.
        Dim ANA_MENUX As NavBarControl = NavBarControl1
        MENU_DOLDUR(ANA_MENUX, Val(KUL.KOD))
        NavBarControl1 = ANA_MENUX
        L_USER_ADI.Text = KUL.ADI
        If Parametre(-1, "038") = XL_Evet Then
            Try
                ' Failures while showing the caller-ID window are caught and ignored, so loading
                ' continues either way.
                TEL_YAKALA.MdiParent = F_ANA
                TEL_YAKALA.Show()
            Catch ex As Exception

            End Try
        End If
        Call Lisan_Yukle("T-SET", Me)
        ' This repeats the earlier assignment after Lisan_Yukle has applied language texts to the
        ' form, so the date text is the last value written to Label5.
        Label5.Text = zaman.Day & " " & ay_adi & " " & zaman.Year & " " & gun_adi
        ' Each language code picks an image index in Bayraklar. Any code not listed falls back to
        ' index 14, the same image as a_turkce.
        Select Case L_LISAN
            Case "a_turkce"
                dil_bayrak.Image = Bayraklar.Images.Item(14)

            Case "a_azeri"
                dil_bayrak.Image = Bayraklar.Images.Item(2)

            Case "a_english"
                dil_bayrak.Image = Bayraklar.Images.Item(7)

            Case "a_german"
                dil_bayrak.Image = Bayraklar.Images.Item(0)

            Case "a_french"
                dil_bayrak.Image = Bayraklar.Images.Item(4)

            Case "a_russian"
                dil_bayrak.Image = Bayraklar.Images.Item(12)

            Case "a_flameng"
                dil_bayrak.Image = Bayraklar.Images.Item(5)

            Case "a_farsca"
                dil_bayrak.Image = Bayraklar.Images.Item(8)

            Case "a_cince"
                dil_bayrak.Image = Bayraklar.Images.Item(3)

            Case "a_arapca"
                dil_bayrak.Image = Bayraklar.Images.Item(13)

            Case "a_japonca"
                dil_bayrak.Image = Bayraklar.Images.Item(11)

            Case "a_italyan"
                dil_bayrak.Image = Bayraklar.Images.Item(10)

            Case "a_ispanyol"
                dil_bayrak.Image = Bayraklar.Images.Item(9)

            Case Else
                dil_bayrak.Image = Bayraklar.Images.Item(14)
        End Select

        ' The bank block check runs only when the user has MenuItem252 and parameter 065 is "1".
        If Menuye_Yetkili_mi("MenuItem252", Val(KUL.KOD)) = True Then
            If Parametre(-1, "065") = "1" Then
                banka_bloke_kontrol()
            End If
        End If
        If Parametre(-1, "117") = "1" Then
            MaliDonemKontrolPrm = 1
        End If

        ' Per-user layout values come from Kul_Param, and Bul returns True when the key exists.
        ' For the docking keys, a_4sdeger names a side, and any value not listed leaves the dock
        ' unchanged.
        Dim SET_XX As New Kul_Param
        If SET_XX.Bul(Val(KUL.KOD), "Ana_Menur") = True Then
            Select Case SET_XX.Veri.a_4sdeger
                Case "Top"
                    Ana_Menu.Dock = DockStyle.Top
                Case "Left"
                    Ana_Menu.Dock = DockStyle.Left
                Case "Right"
                    Ana_Menu.Dock = DockStyle.Right
                Case "Bottom"
                    Ana_Menu.Dock = DockStyle.Bottom
            End Select
        End If


        If SET_XX.Bul(Val(KUL.KOD), "Ana_Panel4") = True Then
            Select Case SET_XX.Veri.a_4sdeger
                Case "Top"
                    Panel4.Dock = DockStyle.Top
                Case "Bottom"
                    Panel4.Dock = DockStyle.Bottom
            End Select
        End If
        If SET_XX.Bul(Val(KUL.KOD), "Kisa_Menu") = True Then
            If SET_XX.Veri.a_5ldeger = 1 Then
                ' When the short menu was saved open (a_5ldeger = 1), PictureBox1 takes the saved
                ' width from a_6ideger with a fixed height of 800. CheckBox1 is checked only when
                ' a_4sdeger is the text "True", and the open and close icons swap visibility.
                PictureBox1.Size = New Size(SET_XX.Veri.a_6ideger, 800)
                If SET_XX.Veri.a_4sdeger = "True" Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                PB_AC.Visible = False
                PB_KAPA.Visible = True
            End If
        End If

        BARKOD_TURLERI()
        If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) Then
            ' Timer2 starts only for users with MenuItem12 when parameter 087 is 1.
            If Val(Parametre(-1, "087")) = 1 Then
                Timer2.Enabled = True
            End If
        End If
        ' A_VerKon is attached as an MDI child and initialised here, but it is not shown.
        Dim YENI_MDI As New A_VerKon
        YENI_MDI.MdiParent = Me
        YENI_MDI.Form_Init()
        ' SQL_Hatalarini_Yakala runs on its own thread, kept in SQL_TH, for the rest of the
        ' session.
        SQL_TH = New Thread(AddressOf SQL_Hatalarini_Yakala)
        SQL_TH.Start()
        ' Warns when the newest tbl_yedekinfo date is older than the number of days in parameter
        ' 039. With 7, a backup 10 days old warns and one exactly 7 days old does not. A value of
        ' 0 skips the check, and an empty result produces the history warning.
        yedek_gun_say = Val(Parametre(-1, "039"))
        If yedek_gun_say <> 0 Then
            FONKSIYON = "SELECT MAX(a_tarih) AS EBTAR"
            FONKSIYON = FONKSIYON + " FROM tbl_yedekinfo"
            Tablo = SQL_TABLO_NoMsg(B_SQL, FONKSIYON, "T", False, False, False)
            If NULA(Tablo, 0, "EBTAR") <> "" Then
                yedek_son_gun = DateDiff(DateInterval.Day, CDate(NULA(Tablo, 0, "EBTAR")), Now.Date)
                If yedek_son_gun > yedek_gun_say Then
                    SORU("Uyarı", Sozlukde_Bul("Yedek Alma Periyodu Gecikmiş. ", L_LISAN) & vbCrLf & yedek_gun_say & Sozlukde_Bul(" Günden Fazla Bir Süredir Yedek Alınmamış. ", L_LISAN) & yedek_son_gun & Sozlukde_Bul(" Gün Olmuş.", L_LISAN) & vbCrLf & Sozlukde_Bul("Lütfen Yedek Almayı Unutmayınız.", L_LISAN), "T")
                End If
            Else
                SORU("Uyarı", Sozlukde_Bul("Yedekleme Geçmişi Kaydına Erişilemedi.", L_LISAN) & vbCrLf & Sozlukde_Bul("Lütfen Yedek Almayı Unutmayınız.", L_LISAN), "T")
            End If
        End If
        ' The message handler is attached whether or not the user may see the panel, so
        ' X_Mesaj_Var reaches Y_Mesaj_Var even when F_mpan is not shown.
        AddHandler F_mpan.X_Mesaj_Var, AddressOf Y_Mesaj_Var
        If Menuye_Yetkili_mi("MenuItem205", Val(KUL.KOD)) Then
            If Parametre(-1, "009") = XL_Evet Then
                F_mpan.MdiParent = Me
                F_mpan.Show()
            End If
        End If
        If Menuye_Yetkili_mi("MenuItem257", Val(KUL.KOD)) Then
            If Parametre(-1, "040") = XL_Evet Then
                Dim AJNDAX As New Ajanda
                ' Tag "0" is set before Show, so the agenda form can read it while loading; it
                ' then opens maximised and in front.
                AJNDAX.Tag = "0"
                AJNDAX.MdiParent = Me
                AJNDAX.Show()
                AJNDAX.WindowState = FormWindowState.Maximized
                AJNDAX.BringToFront()
            End If
        End If


        Call not_uyarisi()

        If Menuye_Yetkili_mi("MenuItem81", Val(KUL.KOD)) Then
            FONKSIYON = ""
            ' TOP (1) turns this into an existence test for any unapproved entry (a_kesin = 0) in
            ' the current period's muhmas table, whose name starts with KUL.tper.
            FONKSIYON = "SELECT TOP (1) a_tur, a_id, a_kesin"
            FONKSIYON = FONKSIYON + " FROM " + KUL.tper + "muhmas"
            FONKSIYON = FONKSIYON + " WHERE(a_kesin = 0)"
            Tablo = SQL_TABLO_2005(B_SQL, FONKSIYON, "T", False, False, False, False)
            If Tablo.Rows.Count <> 0 Then
                MKUTU("Onaysız muhasebe fişleri mevcut lütfen kontrol ediniz.", "T", "Bilgi")
            End If
        End If

        ' This runs on every load regardless of the user's rights.
        Fiyat_Liste_Kontrol()
    End Sub
    ''' <summary>
    ''' Marks every row in the firm's flistem table whose a_starih is earlier than the server's
    ''' current date and time as a_aktif 'H' and a_durum 'P'. Rows already marked are simply
    ''' rewritten with the same values.
    ''' </summary>
    Private Sub Fiyat_Liste_Kontrol()
        Dim sorgu As String = ""
        sorgu = " UPDATE " + KUL.tfrm + "flistem "
        sorgu = sorgu + " SET  a_aktif ='H', a_durum ='P' WHERE a_starih< GETDATE()"
        SQL_KOS(sorgu)
    End Sub


    ''' <summary>
    ''' Opens the user management form; unlike most handlers here, it makes no U_YONET.EKLE entry.
    ''' </summary>
    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        Dim yeni As New KULLANICI
        yeni.MdiParent = Me
        yeni.Show()

    End Sub

    Private Sub MenuItem89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem89.Click
        U_YONET.EKLE("Şehir Tanımları")
        Dim yeni As New SEHIR
        yeni.MdiParent = Me
        yeni.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        U_YONET.EKLE("Stok Kartları")
        Dim yeni As New STOK
        yeni.MdiParent = Me
        yeni.Show()
    End Sub

    ''' <summary>
    ''' Opens the firm form, again without a U_YONET.EKLE entry.
    ''' </summary>
    Private Sub MenuItem93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem93.Click
        Dim yeni As New FIRMA
        yeni.MdiParent = Me
        yeni.Show()

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        U_YONET.EKLE("Kasa Kartları")
        Dim yeni As New KASA
        yeni.MdiParent = Me
        yeni.Show()

    End Sub

    Private Sub MenuItem91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem91.Click
        U_YONET.EKLE("Cari Hesap Tür Tanımları")
        Dim yeni As New CARIHT
        yeni.MdiParent = Me
        yeni.Show()

    End Sub

    Private Sub MenuItem92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem92.Click
        U_YONET.EKLE("Cari Hesap Grup Tanımları")
        Dim yeni As New CARIHG
        yeni.MdiParent = Me
        yeni.Show()
    End Sub

    Private Sub MenuItem94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem94.Click
        U_YONET.EKLE("Stok Birim Tanımları")
        Dim yeni As New STOKBRM
        yeni.MdiParent = Me
        yeni.Show()
    End Sub

End Class

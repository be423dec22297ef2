' Enters, edits, deletes and reviews opening-balance (devir) cheque and note cards. The form's
' mode comes from FormTur, the card kind from FTUR.Tag (1 to 4) and the card id from KKON.Tag,
' where 0 means a new card. In the entry view, the load handler builds the state list for the kind
' and fills the fields from any stored card. ComboBox1 then decides which panels show, and
' B_KAYDET_Click checks only the fields on visible panels before writing. A save first removes an
' existing card through Karti_Sil, then writes a fresh card with Bordro_Kart_Kaydet, followed by
' one to three master and detail pairs from Bordro_Master_Kaydet and Bordro_Detay_Kaydet. In the
' other mode the form only lists the card's recorded operations, and HESAPLA keeps the TL amount,
' foreign amount and rate in step.
Imports eyaz

Public Class CEKSENKART_D
    ''' <summary>
    ''' GETIR, the default, opens the entry view with editable fields. Any other value set by the
    ''' caller before the form loads shows only the operation history grid for the card in KKON.Tag.
    ''' </summary>
    Public FormTur As String = "GETIR"

    Private Sub CEKSENKART_D_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        eyazdll4.Ozellik_Yukle("T-SET", Me)

        ' In the entry view the state list, field chain and currency list are set up first. A
        ' stored card is loaded only after that, so its values land in controls that are already
        ' bound and chained.
        If FormTur = "GETIR" Then
            Dim SQL_METIN As String = ""
            Dim TABLO As New DataTable
            Dim TABLO2 As New DataTable
            ' TABLO2 is the in-memory state list for ComboBox1. a_id is the state number that save
            ' later stores in a_durum and a_devdurum, and a_adi is the text the user sees.
            TABLO2.Columns.Add("a_id", GetType(Int32))
            TABLO2.Columns.Add("a_adi", GetType(String))

            Dim DR As DataRow
            ' All three panels start hidden. ComboBox1_SelectedIndexChanged shows the ones the
            ' chosen kind and state need, and save checks the bank and endorsement fields only
            ' while their panel is visible.
            P_Ciro.Visible = False
            P_Banka.Visible = False
            P_Sube.Visible = False


            'Kart Tipi
            Select Case Val(FTUR.Tag)
                ' Each kind offers only states its save branch in B_KAYDET_Click handles. Kinds 1
                ' and 2 share states 1, 4, 6, 5 and 11; state 8 is offered only for kind 1 and
                ' state 9 only for kind 2. Row order matters, because SelectedIndex 0 below makes
                ' the first row the default for a new card.
                Case 1  ''Çek Devir
                    DR = TABLO2.NewRow
                    DR("a_id") = 1
                    DR("a_adi") = "Pörtföyde"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 4
                    DR("a_adi") = "Ciro Edildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 6
                    DR("a_adi") = "Teminata Verildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 5
                    DR("a_adi") = "Tahsile Verildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 8
                    DR("a_adi") = "Karşılıksız"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 11
                    DR("a_adi") = "Tahsil Edilemiyor"
                    TABLO2.Rows.Add(DR)
                Case 2 'senet devir
                    DR = TABLO2.NewRow
                    DR("a_id") = 1
                    DR("a_adi") = "Pörtföyde"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 4
                    DR("a_adi") = "Ciro Edildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 6
                    DR("a_adi") = "Teminata Verildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 5
                    DR("a_adi") = "Tahsile Verildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 9
                    DR("a_adi") = "Protesto Edildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 11
                    DR("a_adi") = "Tahsil Edilemiyor"
                    TABLO2.Rows.Add(DR)
                ' Kind 3 has a single state, so its save always writes one card that carries the
                ' bank account as a_bankaid, plus one 102 master.
                Case 3   'Çek Devir
                    DR = TABLO2.NewRow
                    DR("a_id") = 2
                    DR("a_adi") = "Kendi Çekimiz"
                    TABLO2.Rows.Add(DR)
                ' Kind 4 lists 9 before 3, so a new card of this kind defaults to state 9. Its
                ' save then writes both a 103 and a 111 master unless the user picks 3.
                Case 4  'Senet Devir
                    DR = TABLO2.NewRow
                    DR("a_id") = 9
                    DR("a_adi") = "Protesto Edildi"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 3
                    DR("a_adi") = "Borç Senedimiz"
                    TABLO2.Rows.Add(DR)

                    DR = TABLO2.NewRow
                    DR("a_id") = 11
                    DR("a_adi") = "Tahsil Edilemiyor"
                    TABLO2.Rows.Add(DR)
            End Select

            ' Display and value members are set before DataSource, so the change event raised by
            ' binding already reads a_id through SelectedValue. Any FTUR.Tag outside 1 to 4 leaves
            ' TABLO2 empty, and selecting index 0 of an empty list then fails.
            ComboBox1.DisplayMember = "a_adi"
            ComboBox1.ValueMember = "a_id"
            ComboBox1.DataSource = TABLO2
            ComboBox1.SelectedIndex = 0

            ' Each Yukle2 call names the control after it and the one before it. Vade date, issue
            ' date, portfolio number, payment place, serial number, debtor, rate, foreign amount
            ' and TL amount therefore form one ordered chain that hands on to T_Carisi. Date
            ' fields get TTAR.TARIH and amount fields "0" as their value argument.
            Call TB_VTAR.Yukle2("VTAR", TB_TTAR, TB_VTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, eyazdll4.TTAR.TARIH, Me)
            Call TB_TTAR.Yukle2("TTAR", TM_PNOSU, TB_VTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, eyazdll4.TTAR.TARIH, Me)
            Call TM_PNOSU.Yukle2("PNOSU", TM_ODEYER, TB_TTAR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 10, "", Me)
            Call TM_ODEYER.Yukle2("ODEYER", TM_SERINO, TM_PNOSU, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
            ' The payment place field is read-only. It is filled only by the ODEME_YERI dialog
            ' behind SimpleButton1 or F3, or when a stored card is loaded.
            TM_ODEYER.Metin.BackColor = Color.Gainsboro
            TM_ODEYER.Metin.ReadOnly = True

            Call TM_SERINO.Yukle2("SERINO", TM_BORCLU, TM_ODEYER, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 50, "", Me)
            Call TM_BORCLU.Yukle2("BORCLU", TN_DOVKUR, TM_SERINO, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
            Call TN_DOVKUR.Yukle2("DOVKUR", TN_DOVTUT, TM_BORCLU, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
            Call TN_DOVTUT.Yukle2("DOVTUT", TN_TUTAR, TN_DOVKUR, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
            Call TN_TUTAR.Yukle2("TUTAR", T_Carisi, TN_DOVTUT, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 12, "0", Me)
            ' Bank and branch are chained only to each other, outside the main entry chain. Their
            ' text is also overwritten whenever a bank account is resolved in TB_BANKID.
            Call TM_BANKA.Yukle2("BANKA", TM_SUBESI, TM_BANKA, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)
            Call TM_SUBESI.Yukle2("SUBESI", TM_SUBESI, TM_BANKA, Color.Blue, Color.LightSteelBlue, Color.Black, Color.White, 100, "", Me)

            'Döviz Cinsi Yükleniyor
            TABLO = New DataTable
            CB_DOVID.ValueMember = "a_id"
            CB_DOVID.DisplayMember = "a_adi"
            ' The currency list is bound with a_id as its value. A SelectedValue of 0 is treated
            ' by CB_DOVID_SelectedIndexChanged and HESAPLA as TL with a fixed rate of 1.
            SQL_METIN = "SELECT a_id, a_adi"
            SQL_METIN += " FROM tbl_doviz"
            ' The longer token is replaced first because tbl_001_ is the start of tbl_001_01_. In
            ' the other order, tbl_001_01_x would become the firm prefix followed by 01_x. The
            ' same pair of replaces follows every query below that is built with these tokens.
            SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
            SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
            TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T", False, False, False, False)
            CB_DOVID.DataSource = TABLO


            ' A KKON.Tag of 0 is a new card, so there is nothing to delete. Otherwise the stored
            ' card is read and shown for changing, and saving will replace it as a whole.
            If Val(KKON.Tag) = 0 Then
                B_SIL.Enabled = False
            Else
                Dim TABLO_SIL As New DataTable
                B_SIL.Enabled = True

                SQL_METIN = "SELECT     a_id, a_tur, a_grpid, a_vadetar, a_tanzimtar, a_portno, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil1, a_kefil2, a_tutar, a_banka, a_sube, a_hesap, a_puladet, "
                SQL_METIN += " a_bankaid, a_did, a_dkur, a_dtut, a_vnosu, a_vdairesi, a_tcnosu, a_iban, a_durum, a_cuser, a_cdate, a_muser, a_mdate, a_cid, a_refid, a_partah, a_devir, a_cirocari,"
                SQL_METIN += " a_tahtembanka, a_devdurum"
                SQL_METIN += " FROM " & eyazdll4.KUL.tper & "cskart"
                ' Val turns the Tag into a number before it is joined into the query, so only a
                ' numeric id reaches the WHERE clause. Every field below reads row 0 of the
                ' result.
                SQL_METIN += " WHERE a_id = " & Val(KKON.Tag) & ""
                TABLO_SIL = eyazdll4.SQL_TABLO(SQL_METIN, "T")

                TB_VTAR.TextBox1.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_vadetar")
                TB_TTAR.TextBox1.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_tanzimtar")
                TM_PNOSU.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_portno")
                TM_ODEYER.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_odyeri")
                TM_SERINO.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_serino")
                TM_BORCLU.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_borclu")
                ' The currency is set before the rate and amounts because setting it raises
                ' CB_DOVID_SelectedIndexChanged, which fetches a current rate and recomputes the
                ' TL amount. The stored rate, foreign amount and TL amount written on the next
                ' lines overwrite those computed values.
                CB_DOVID.SelectedValue = eyazdll4.NULN(TABLO_SIL, 0, "a_did")
                TN_DOVKUR.TextBox1.Text = eyazdll4.NULD(TABLO_SIL, 0, "a_dkur")
                TN_DOVTUT.TextBox1.Text = eyazdll4.NULD(TABLO_SIL, 0, "a_dtut")
                TN_TUTAR.TextBox1.Text = eyazdll4.NULD(TABLO_SIL, 0, "a_tutar")
                ' Setting the stored state raises ComboBox1_SelectedIndexChanged, so the panels
                ' match the stored state before the user edits anything.
                ComboBox1.SelectedValue = eyazdll4.NULN(TABLO_SIL, 0, "a_devdurum")

                ' One Cari_Kartlar object serves both lookups, so its id, code and name are copied
                ' to the form before the next Kayit_Bul_ID replaces them. a_cid fills the card's
                ' own account, and a_cirocari fills the endorsement account.
                Dim Cari As New eyaz.XCari.Cari_Kartlar
                Cari.Kayit_Bul_ID(eyazdll4.NULN(TABLO_SIL, 0, "a_cid"))
                T_Carisi.Metin.Tag = Cari.ID
                T_Carisi.Metin.Text = Cari.Cari_Hesap_Kodu
                L_Carisi.Text = Cari.Cari_Hesap_Adi

                Cari.Kayit_Bul_ID(eyazdll4.NULN(TABLO_SIL, 0, "a_cirocari"))
                T_CARI.Metin.Tag = Cari.ID
                T_CARI.Metin.Text = Cari.Cari_Hesap_Kodu
                L_CARI.Text = Cari.Cari_Hesap_Adi

                ' The bank account is read from the column the save wrote it to. State 2, which
                ' only kind 3 offers, stores it in a_bankaid, while states 5 and 6 store it in
                ' a_tahtembanka. Other states carry no bank account and leave TB_BANKID as it is.
                Select Case eyazdll4.NULN(TABLO_SIL, 0, "a_devdurum")
                    Case 2
                        'Banka Bilgileri
                        SQL_METIN = ""
                        SQL_METIN = "SELECT   a_id, a_kod, a_adi"
                        SQL_METIN += " FROM " & eyazdll4.KUL.tfrm & "banka "
                        SQL_METIN += " WHERE a_id = " & eyazdll4.NULN(TABLO_SIL, 0, "a_bankaid") & ""
                        TABLO = eyazdll4.SQL_TABLO(SQL_METIN, "T")
                        TB_BANKID.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
                        TB_BANKID.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
                        LB_BANKID.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
                    Case 5, 6
                        'Banka Bilgileri
                        SQL_METIN = ""
                        SQL_METIN = "SELECT   a_id, a_kod, a_adi"
                        SQL_METIN += " FROM " & eyazdll4.KUL.tfrm & "banka "
                        SQL_METIN += " WHERE a_id = " & eyazdll4.NULN(TABLO_SIL, 0, "a_tahtembanka") & ""
                        TABLO = eyazdll4.SQL_TABLO(SQL_METIN, "T")

                        TB_BANKID.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
                        TB_BANKID.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
                        LB_BANKID.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
                End Select



                ' Bank and branch names come from the card's own text columns, not from the bank
                ' account read above.
                TM_BANKA.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_banka")
                TM_SUBESI.Metin.Text = eyazdll4.NULA(TABLO_SIL, 0, "a_sube")


            End If

        Else
            ' History view: the columns are declared before X_Tasarim_Yukle and before the data is
            ' bound. Each column's data name (a_id, Islemi, Durumu and so on) must match an alias
            ' in the query below, or that column stays empty.
            Dim KolonFont As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
            Call XGrid1.X_Kolon_Ekle("T", 0, "@a_id", "a_id", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 1, "İşlem Adı", "Islemi", 100, 10, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 2, "Durumu", "Durumu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 3, "Bordro No", "BrdNosu", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 4, "Bordro Türü", "BrdAdi", 100, 50, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 5, "Bordro Açıklaması", "BrdAcik", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 6, "Cari Kodu", "CarKod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 7, "Cari Adı", "CarAdi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 8, "Ekleyen Kullanıcı", "UsrAdi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 9, "Ekleme Tarihi", "KayTar", 100, 100, "", "dd.MM.yyyy HH:mm:ss", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 10, "@Bordro Id", "BrdId", 20, 10, "", "", 0, True, False, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)

            Call XGrid1.X_Kolon_Ekle("T", 11, "Banka Kodu", "Bnk_Kod", 100, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 12, "Banka Adı", "Bnk_Adi", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)
            Call XGrid1.X_Kolon_Ekle("T", 13, "İşlem Açıklaması", "a_ack", 200, 100, "", "", 0, True, True, Color.White, Color.Black, DataGridViewColumnSortMode.Automatic, KolonFont)


            Call XGrid1.X_Tasarim_Yukle()
            ' Lists every operation row recorded for the card in KKON.Tag, newest first by
            ' operation id. Type, state, master, bordro type and user are inner joins, so an
            ' operation missing a row in any of those tables is not listed. Bank and account are
            ' left joins and may come back empty.
            Dim SQL_METIN As String = ""
            Dim TABLO As New DataTable
            SQL_METIN = ""
            SQL_METIN = "SELECT     "
            SQL_METIN += " islem.a_id, "
            SQL_METIN += " istur.a_adi AS Islemi, "
            SQL_METIN += " durum.a_adi AS Durumu, "
            SQL_METIN += " ana.a_kod AS BrdNosu, "
            SQL_METIN += " maxid.a_adi AS BrdAdi, "
            SQL_METIN += " ana.a_aciklama AS BrdAcik, "
            SQL_METIN += " cari.a_kod AS CarKod, "
            SQL_METIN += " cari.a_adi AS CarAdi, "
            SQL_METIN += " tbl_user.a_adi AS UsrAdi, "
            SQL_METIN += " islem.a_cdate AS KayTar,"
            SQL_METIN += " ana.a_id AS BrdId , "
            SQL_METIN += " banka.a_kod AS Bnk_Kod , "
            SQL_METIN += " banka.a_adi AS Bnk_Adi ,"
            SQL_METIN += " islem.a_ack "
            SQL_METIN += " FROM  "
            SQL_METIN += " " & eyazdll4.KUL.tper & "csislem AS islem INNER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tper & "csistur AS istur ON islem.a_isturid = istur.a_id INNER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tper & "csdurum AS durum ON islem.a_durum = durum.a_id INNER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tper & "csbmas AS ana ON islem.a_masid = ana.a_id INNER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tper & "maxid AS maxid ON ana.a_tur = maxid.a_id INNER JOIN"
            SQL_METIN += " tbl_user ON islem.a_cuser = tbl_user.a_id LEFT OUTER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tfrm & "banka AS banka ON ana.a_bid = banka.a_id LEFT OUTER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tfrm & "cari AS cari ON ana.a_cid = cari.a_id"
            SQL_METIN += " WHERE     (islem.a_kartid = " & Val(KKON.Tag) & ")"
            SQL_METIN += " ORDER BY islem.a_id DESC"
            TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
            Me.XGrid1.DataSource = TABLO
            XtraTabControl1.SelectedTabPageIndex = 1
        End If
        Call eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub B_CIKIS_Click(sender As Object, e As EventArgs) Handles B_CIKIS.Click
        ' Closes the form by disposing it; nothing is written.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the panels the selected state needs. State 4, endorsed, shows the endorsement account
    ''' panel. States 5 and 6 show the bank account panel for kinds 1 and 2, kind 3 always shows
    ''' bank and branch, and kind 4 never does. B_KAYDET_Click requires a bank account only while
    ''' P_Banka is visible and an endorsement account only while P_Ciro is visible, so these rules
    ''' also decide what a save demands.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Select Case Val(FTUR.Tag)
            Case 1  ''Çek Devir
                If Val(ComboBox1.SelectedValue) = 4 Then
                    P_Ciro.Visible = True
                Else
                    P_Ciro.Visible = False
                End If
                If Val(ComboBox1.SelectedValue) = 5 Or Val(ComboBox1.SelectedValue) = 6 Then
                    P_Banka.Visible = True
                Else
                    P_Banka.Visible = False
                End If
                ' For kind 1 the branch panel stays visible in every state; for kind 2 it is
                ' hidden in every state.
                P_Sube.Visible = True
            Case 2 'senet devir
                If Val(ComboBox1.SelectedValue) = 4 Then
                    P_Ciro.Visible = True
                Else
                    P_Ciro.Visible = False
                End If
                If Val(ComboBox1.SelectedValue) = 5 Or Val(ComboBox1.SelectedValue) = 6 Then
                    P_Banka.Visible = True
                Else
                    P_Banka.Visible = False
                End If
                P_Sube.Visible = False
            Case 3   'Çek Devir
                ' Kind 3 lists only state 2, and kind 4 lists 9, 3 and 11, so in these two kinds
                ' the state-4 test never shows P_Ciro.
                If Val(ComboBox1.SelectedValue) = 4 Then
                    P_Ciro.Visible = True
                Else
                    P_Ciro.Visible = False
                End If
                P_Banka.Visible = True
                P_Sube.Visible = True
            Case 4  'Senet Devir
                If Val(ComboBox1.SelectedValue) = 4 Then
                    P_Ciro.Visible = True
                Else
                    P_Ciro.Visible = False
                End If
                P_Banka.Visible = False
                P_Sube.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Picks a bank account through the A_YARDIM dialog. When a code comes back, the account is
    ''' read by id together with its bank card and branch names, and those names overwrite the bank
    ''' and branch text fields. A dialog closed without a code changes nothing, and the dialog is
    ''' disposed on both paths.
    ''' </summary>
    Private Sub BT_BANKID_Click(sender As Object, e As EventArgs) Handles BT_BANKID.Click
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        Dim YARDIM As New A_YARDIM
        YARDIM.YUKLE("BANKA_Y")
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then
            TB_BANKID.Metin.Tag = YARDIM.ID
            ' The bank-account table is aliased bhesap, and its a_bnkid and a_subid lead to the
            ' bank card and branch. Both are left joins, so an account without them still returns
            ' a row, with those names null.
            SQL_METIN = "SELECT     bhesap.a_id, bhesap.a_kod, bhesap.a_adi, banka.a_adi AS Bnk_Adi, bsube.a_adi AS BSub_Adi, bhesap.a_skod, bhesap.a_sadi, bhesap.a_iban"
            SQL_METIN += " FROM "
            SQL_METIN += " " & eyazdll4.KUL.tfrm & "banka AS bhesap LEFT OUTER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tfrm & "bankasube AS bsube ON bhesap.a_subid = bsube.a_id LEFT OUTER JOIN"
            SQL_METIN += " " & eyazdll4.KUL.tfrm & "bankakart AS banka ON bhesap.a_bnkid = banka.a_id"
            SQL_METIN += " WHERE    (bhesap.a_id = " & Val(TB_BANKID.Metin.Tag) & ")"
            TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

            TB_BANKID.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
            TB_BANKID.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
            LB_BANKID.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
            TM_BANKA.Metin.Text = eyazdll4.NULA(TABLO, 0, "Bnk_Adi")
            TM_SUBESI.Metin.Text = eyazdll4.NULA(TABLO, 0, "BSub_Adi")
        End If
        YARDIM.Dispose()
    End Sub
    Public Sub TB_BANKID_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TB_BANKID.xEYAZ_KeyDown
        ' F3 opens the same dialog as the button and then puts focus back on the field so entry
        ' continues there.
        If e.KeyCode = Keys.F3 Then
            BT_BANKID.PerformClick()
            TB_BANKID.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a typed account code. Apostrophes are doubled so the code stays inside its N''
    ''' literal; for example, AB'C becomes AB''C. Tag, code, account name, bank and branch are all
    ''' rewritten from row 0 of the result, so the Tag that save checks always comes from the last
    ''' lookup. With no match, they take what NULN and NULA give for an empty table.
    ''' </summary>
    Public Sub TB_BANKID_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TB_BANKID.xEYAZ_LostFocus
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        SQL_METIN = "SELECT     bhesap.a_id, bhesap.a_kod, bhesap.a_adi, banka.a_adi AS Bnk_Adi, bsube.a_adi AS BSub_Adi, bhesap.a_skod, bhesap.a_sadi, bhesap.a_iban"
        SQL_METIN += " FROM "
        SQL_METIN += " " & eyazdll4.KUL.tfrm & "banka AS bhesap LEFT OUTER JOIN"
        SQL_METIN += " " & eyazdll4.KUL.tfrm & "bankasube AS bsube ON bhesap.a_subid = bsube.a_id LEFT OUTER JOIN"
        SQL_METIN += " " & eyazdll4.KUL.tfrm & "bankakart AS banka ON bhesap.a_bnkid = banka.a_id"
        SQL_METIN += " WHERE    (bhesap.a_kod =  N'" & Replace(TB_BANKID.Metin.Text, "'", "''") & "')"
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        TB_BANKID.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
        TB_BANKID.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
        LB_BANKID.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
        TM_BANKA.Metin.Text = eyazdll4.NULA(TABLO, 0, "Bnk_Adi")
        TM_SUBESI.Metin.Text = eyazdll4.NULA(TABLO, 0, "BSub_Adi")
    End Sub

    ''' <summary>
    ''' Chooses the card's own account, saved as a_cid, through CARI_Y. An empty KOD means the
    ''' dialog was left without a choice, and the field is kept. Otherwise the chosen id is read
    ''' back, so the shown code and name come from the account table rather than the dialog.
    ''' </summary>
    Private Sub B_Carisi_Click(sender As Object, e As EventArgs) Handles B_Carisi.Click
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        Dim YARDIM As New CARI_Y
        YARDIM.ShowDialog()
        If YARDIM.KOD = "" Then Exit Sub
        T_Carisi.Metin.Tag = YARDIM.ID

        SQL_METIN = ""
        SQL_METIN = "SELECT a_id, a_kod, a_adi"
        SQL_METIN += " FROM tbl_001_cari"
        SQL_METIN += " WHERE a_id = " & Val(T_Carisi.Metin.Tag) & ""
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

        T_Carisi.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
        T_Carisi.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
        L_Carisi.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
    End Sub
    ''' <summary>
    ''' F3 works like the button and returns focus to the account field.
    ''' </summary>
    Private Sub T_Carisi_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles T_Carisi.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            B_Carisi.PerformClick()
            T_Carisi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Looks the account up by the typed code, doubling apostrophes as in the bank lookup. The Tag
    ''' that save tests for 0 is replaced from this result each time the field is left.
    ''' </summary>
    Private Sub T_Carisi_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles T_Carisi.xEYAZ_LostFocus
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        SQL_METIN = ""
        SQL_METIN = "SELECT a_id, a_kod, a_adi"
        SQL_METIN += " FROM tbl_001_cari"
        SQL_METIN += " WHERE a_kod = N'" & Replace(T_Carisi.Metin.Text, "'", "''") & "'"
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

        T_Carisi.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
        T_Carisi.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
        L_Carisi.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
    End Sub


    Private Sub T_Carisi_Load(sender As Object, e As EventArgs) Handles T_Carisi.Load

    End Sub
    ''' <summary>
    ''' Same as B_Carisi_Click, but for the endorsement account saved as a_cirocari. Save requires
    ''' it only while P_Ciro is visible, which is in state 4.
    ''' </summary>
    Private Sub B_CARI_Click(sender As Object, e As EventArgs) Handles B_CARI.Click
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        Dim YARDIM As New CARI_Y
        YARDIM.ShowDialog()
        If YARDIM.KOD = "" Then Exit Sub
        T_CARI.Metin.Tag = YARDIM.ID

        SQL_METIN = ""
        SQL_METIN = "SELECT a_id, a_kod, a_adi"
        SQL_METIN += " FROM tbl_001_cari"
        SQL_METIN += " WHERE a_id = " & Val(T_CARI.Metin.Tag) & ""
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

        T_CARI.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
        T_CARI.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
        L_CARI.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
    End Sub
    Private Sub T_CARI_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles T_CARI.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            B_CARI.PerformClick()
            T_CARI.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed endorsement account code the same way T_Carisi's lookup does, replacing
    ''' Tag, code and name from the result.
    ''' </summary>
    Private Sub T_CARI_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles T_CARI.xEYAZ_LostFocus
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        SQL_METIN = ""
        SQL_METIN = "SELECT a_id, a_kod, a_adi"
        SQL_METIN += " FROM tbl_001_cari"
        SQL_METIN += " WHERE a_kod = N'" & Replace(T_CARI.Metin.Text, "'", "''") & "'"
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

        T_CARI.Metin.Tag = eyazdll4.NULN(TABLO, 0, "a_id")
        T_CARI.Metin.Text = eyazdll4.NULA(TABLO, 0, "a_kod")
        L_CARI.Text = eyazdll4.NULA(TABLO, 0, "a_adi")
    End Sub

    ''' <summary>
    ''' KOD is cleared before the dialog, so an empty KOD afterwards means no choice was made and
    ''' the read-only field keeps its text.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim YARDIM As New ODEME_YERI
        YARDIM.KOD = ""
        YARDIM.ShowDialog()
        If YARDIM.KOD <> "" Then TM_ODEYER.Metin.Text = YARDIM.KOD
        YARDIM.Dispose()
        TM_ODEYER.Focus()
    End Sub

    Private Sub TM_ODEYER_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_ODEYER.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            SimpleButton1.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Proposes a portfolio number one above the highest card id; for example, a highest a_id of 57
    ''' gives 58. The number is built from a_id, not from existing a_portno values, so save still
    ''' refuses it if some card already carries that number.
    ''' </summary>
    Private Sub B_F5_Click(sender As Object, e As EventArgs) Handles B_F5.Click
        TM_PNOSU.Metin.Text = eyazdll4.NULN(eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & eyazdll4.KUL.tper & "cskart", "T"), 0, "EB") + 1
    End Sub

    Private Sub TM_PNOSU_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TM_PNOSU.xEYAZ_KeyDown
        ' F5 repeats the B_F5 proposal. F6 fills in an EAN13 barcode from BARKOD_URET. F7 passes
        ' the current text to Kod_URET_2005 together with the card table and its a_portno column.
        If e.KeyCode = Keys.F5 Then TM_PNOSU.Metin.Text = eyazdll4.NULN(eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, "SELECT MAX(a_id) AS EB  FROM  " & eyazdll4.KUL.tper & "cskart", "T"), 0, "EB") + 1
        If e.KeyCode = Keys.F6 Then TM_PNOSU.Metin.Text = eyazdll4.BARKOD_URET("EAN13")
        If e.KeyCode = Keys.F7 Then TM_PNOSU.Metin.Text = eyazdll4.Kod_URET_2005(eyazdll4.B_SQL, TM_PNOSU.Metin.Text, eyazdll4.KUL.tper & "cskart", "a_portno")
    End Sub

    ''' <summary>
    ''' Validates the form, removes the old card when editing, then writes the card and its bordro
    ''' rows for the kind in FTUR.Tag and the state in ComboBox1. Every branch first calls
    ''' Bordro_Kart_Kaydet, and only a nonzero card id goes on. It then writes an entry master (100,
    ''' 101, 102 or 103 for kinds 1 to 4) with its detail, plus one or two more master and detail
    ''' pairs for states past the entry.
    ''' </summary>
    Private Sub B_KAYDET_Click(sender As Object, e As EventArgs) Handles B_KAYDET.Click
        'Cdurum için id lere bakınız
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable

        Dim KAYKOD As Int64 = 0
        Dim KAYKOD_D As Int64 = 0

        Dim X_bordro_AS As Int64 = 0
        Dim X_bordro_AS_BORC As Int64 = 0
        Dim X_bordro_CZ As Int64 = 0
        Dim X_bordro_CZ_BORC As Int64 = 0

        If Val(T_Carisi.Metin.Tag) = 0 Or Trim(T_Carisi.Metin.Text) = "" Then
            eyazdll4.MKUTU("Cari Hesap Seçilmelidir.", "T", "Uyarı")
            T_Carisi.Focus()
            Exit Sub
        End If
        ' The date box shows its empty mask as __.__.____, so that exact text means no maturity
        ' date was entered.
        If TB_VTAR.TextBox1.Text = "__.__.____" Then
            eyazdll4.MKUTU("Vade Tarihi Boş Olamaz.", "T", "Uyarı")
            TB_VTAR.Focus()
            Exit Sub
        End If
        If TM_PNOSU.Metin.Text = "" Then
            eyazdll4.MKUTU("Pörtföy No Boş Olamaz.", "T", "Uyarı")
            TM_PNOSU.Focus()
            Exit Sub
        End If
        ' A zero TL amount or zero rate stops the save. The rate passed on to Bordro_Kart_Kaydet
        ' is therefore nonzero, so its fallback to 1 is not used from this form.
        If TN_TUTAR.D_Deger = 0 Then
            eyazdll4.MKUTU("Tutar Sıfır Olamaz.", "T", "Uyarı")
            TN_TUTAR.Focus()
            Exit Sub
        End If
        If TN_DOVKUR.D_Deger = 0 Then
            eyazdll4.MKUTU("Döviz Kuru Sıfır Olamaz.", "T", "Uyarı")
            TN_DOVKUR.Focus()
            Exit Sub
        End If
        ' Bank account and endorsement account are required only while their panels are visible,
        ' following ComboBox1_SelectedIndexChanged. That means a bank account for states 5 and 6
        ' of kinds 1 and 2 and for every kind 3 card, and an endorsement account for state 4.
        If P_Banka.Visible = True Then
            If Val(TB_BANKID.Metin.Tag) = 0 Then
                eyazdll4.MKUTU("Banka Hesabı Seçilmeden Kayda Devam Edilemez.", "T", "Uyarı")
                TB_BANKID.Focus()
                Exit Sub
            End If
        End If

        If P_Ciro.Visible = True Then
            If Val(T_CARI.Metin.Tag) = 0 Or Trim(T_CARI.Metin.Text) = "" Then
                eyazdll4.MKUTU("Cari Hesap Seçilmelidir.", "T", "Uyarı")
                T_CARI.Focus()
                Exit Sub
            End If
        End If
        ' For kind 1 only, when parameter 103 reads 1, the bank and branch text must both be
        ' filled.
        If Val(FTUR.Tag) = 1 Then
            If Val(eyazdll4.Parametre(-1, "103")) = 1 Then
                If TM_BANKA.Metin.Text = "" Then
                    eyazdll4.MKUTU("Banka Bilgisi Boş Geçilemez", "T", "Uyarı")
                    TM_BANKA.Focus()
                    Exit Sub
                End If
                If TM_SUBESI.Metin.Text = "" Then
                    eyazdll4.MKUTU("Banka Şube Bilgisi Boş Geçilemez", "T", "Uyarı")
                    TM_SUBESI.Focus()
                    Exit Sub
                End If
            End If
        End If


        ' A new card goes straight to writing. An edit must first clear the checks below before
        ' the old card is removed.
        If Val(KKON.Tag) = 0 Then
            'Yeni Kayıt
        Else
            '''''Önceki Kaydı Sil 

            'taksitte kullanılmış mı ?
            SQL_METIN = ""
            ' A card referenced by a row in takdetodecs has been used for an instalment collection
            ' and cannot be changed. B_SIL_Click applies the same check before deleting.
            SQL_METIN = "SELECT a_cskartid, a_cid"
            SQL_METIN += " FROM " & eyazdll4.KUL.tper & "takdetodecs"
            SQL_METIN += " WHERE(a_cskartid = " & Val(KKON.Tag) & ")"
            TABLO = eyazdll4.SQL_TABLO(SQL_METIN, "T")
            If TABLO.Rows.Count <> 0 Then
                eyazdll4.MKUTU("Taksit tahsilatı için kullanılan kayıt değiştirilemez.", "T", "Uyarı")
                Exit Sub
            End If


            ' An edit deletes the old card with all its bordro rows, then writes a new card with a
            ' new a_id. Because the delete comes first, the portfolio number check in
            ' Bordro_Kart_Kaydet does not find the card's own unchanged number, so a number held by
            ' another card is refused here, before the old card is deleted.
            If Global.SqlServer.Veritabani.Tablo(eyazdll4.B_SQL, "SELECT a_id FROM " & eyazdll4.KUL.tper & "cskart WHERE a_portno = @PNO AND a_id <> @ID", "@PNO", TM_PNOSU.Metin.Text, "@ID", Val(KKON.Tag)).Rows.Count <> 0 Then
                eyazdll4.MKUTU("Portföy Nosu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
                Exit Sub
            End If
            ' Karti_Sil removes the card along with every master, detail and operation row linked
            ' to it, so everything written below gets new ids.
            Call Karti_Sil(Val(KKON.Tag))

        End If


        ' The first Bordro_Kart_Kaydet argument is C for kinds 1 and 3 and S for kinds 2 and 4,
        ' and the group is the kind itself. Each branch passes its state number, which the card
        ' stores as both a_durum and a_devdurum.
        Select Case Val(FTUR.Tag)
            Case 1  'Çek Giriş
                Select Case Val(ComboBox1.SelectedValue)
                    Case 1  ''''Pörtföyde Devir
                        ' State 1 is only the portfolio entry. It writes one card, one 100 master
                        ' for the card's account, and one detail with operation 1 and state 1.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 1)
                        If X_bordro_CZ <> 0 Then '''''Böyle Bir Portföy Numarası Yoksa Kayda Devam Ediyoruz.
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")
                        End If
                    Case 4      ''''Ciro Edilerek Devir
                        ' Endorsed: the card carries the endorsement account as a_cirocari. After
                        ' the entry pair, a 108 master is written for that account, not the card's
                        ' own, with a detail of operation 5 and state 4.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), Val(T_CARI.Metin.Tag), 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 4)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(108, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_CARI.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 5, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 4, "Devir Çek Ciro.")
                        End If
                    Case 5      ''''Tahsile Devir
                        ' Given to collection: the bank account id goes to the card as
                        ' a_tahtembanka (the TTBid argument). It also goes to a 104 master as its
                        ' bank, whose detail records operation 7 and state 5.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, Val(TB_BANKID.Metin.Tag), TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 5)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(104, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), Val(TB_BANKID.Metin.Tag), TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 7, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 5, "Devir Tahsile Verildi.")
                        End If
                    Case 6      ''''Teminata Verildi
                        ' Given as collateral: same pattern as state 5, but with a 106 master,
                        ' operation 9 and state 6.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, Val(TB_BANKID.Metin.Tag), TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 6)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(106, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), Val(TB_BANKID.Metin.Tag), TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 9, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 6, "Devir Teminata Verildi.")
                        End If
                    Case 8      ''''Karşılıksız Çek Girildi
                        ' Bounced: the second pair is a 108 master for the card's own account,
                        ' with operation 14 and state 8.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 8)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(108, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 14, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 8, "Devir Pörtföyde Karşılıksız.")
                        End If

                    Case 11      ''''Tahsil Edilemiyor
                        ' Uncollectable records two steps after the entry, each under its own 108
                        ' master. The first is operation 14 with state 8, and the second is
                        ' operation 20 with state 11, while the card itself stores 11.
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 1, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 11)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(100, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 1, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Çek Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(108, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 14, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 8, "Devir Pörtföyde Karşılıksız.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(108, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_CZ, 20, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 11, "Devir Tahsil Edilemiyor.")
                        End If
                End Select
            ' Notes of kind 2 follow the cheque pattern with S as the card type and 101 entry
            ' masters with operation 2. Each state has its own master and operation numbers: 109
            ' with 6 for endorsement, 105 with 8 for collection, 107 with 10 for collateral and
            ' 109 with 24 for protest.
            Case 2 'senet devir
                Select Case Val(ComboBox1.SelectedValue)
                    Case 1
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 1)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")
                        End If
                    Case 4
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), Val(T_CARI.Metin.Tag), 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 4)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(109, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_CARI.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 6, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 4, "Devir Senet Cirosu.")
                        End If
                    Case 5
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, Val(TB_BANKID.Metin.Tag), TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 5)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(105, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), Val(TB_BANKID.Metin.Tag), TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 8, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 5, "Devir Senet Tahsile Veridi.")
                        End If
                    Case 6
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, Val(TB_BANKID.Metin.Tag), TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 6)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(107, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), Val(TB_BANKID.Metin.Tag), TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 10, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 6, "Devir Senet Teminata Veridi.")
                        End If
                    Case 9
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 9)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(109, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 24, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 9, "Devir Senet Protesto.")
                        End If
                    ' Uncollectable notes record protest first (operation 24, state 9), then
                    ' operation 30 with state 11, each under a separate 109 master.
                    Case 11
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 2, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 11)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(101, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 2, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 1, "Devir Senet Girişi.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(109, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 24, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 9, "Devir Senet Protesto.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(109, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 30, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 11, "Devir Senet Tahsil Edilemiyor.")
                        End If
                End Select
            ' Kind 3 puts the bank account on the card as a_bankaid (the Bid argument, where kinds
            ' 1 and 2 use TTBid) and on a single 102 master. The detail records operation 3 with
            ' state 2, and any other state value writes nothing.
            Case 3   'Çek Devir
                Select Case Val(ComboBox1.SelectedValue)
                    Case 2
                        X_bordro_CZ = Bordro_Kart_Kaydet("C", 3, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, Val(TB_BANKID.Metin.Tag), TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 2)
                        If X_bordro_CZ <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(102, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), Val(TB_BANKID.Metin.Tag), TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_CZ, 3, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 2, "Devir Çek Çıkışımız.")
                        End If
                End Select
            ' Kind 4 always writes a 103 entry pair with operation 4 and state 3, whatever the
            ' card's state. State 9 adds a 111 master with operation 35, and state 11 adds that
            ' plus a second 111 master with operation 36 and state 11.
            Case 4 'senet devir
                Select Case Val(ComboBox1.SelectedValue)
                    Case 9
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 4, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 9)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(103, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 4, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 3, "Devir Senet Çıkışı.")

                            X_bordro_CZ_BORC = Bordro_Master_Kaydet(111, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_CZ_BORC, X_bordro_AS, 35, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 9, "Devir Senet Protesto.")
                        End If
                    Case 3
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 4, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 3)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(103, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 4, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 3, "Devir Senet Çıkışı.")
                        End If
                    Case 11
                        X_bordro_AS = Bordro_Kart_Kaydet("S", 4, TM_PNOSU.Metin.Text, Val(T_Carisi.Metin.Tag), 0, 0, TM_BANKA.Metin.Text, TM_SUBESI.Metin.Text, 0, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, TM_BORCLU.Metin.Text, TM_ODEYER.Metin.Text, TM_SERINO.Metin.Text, Val(CB_DOVID.SelectedValue), TN_DOVKUR.D_Deger, TN_TUTAR.D_Deger, 11)
                        If X_bordro_AS <> 0 Then
                            KAYKOD = Bordro_Master_Kaydet(103, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(KAYKOD, X_bordro_AS, 4, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 3, "Devir Senet Çıkışı.")

                            X_bordro_AS_BORC = Bordro_Master_Kaydet(111, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_AS_BORC, X_bordro_AS, 35, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 9, "Devir Senet Protesto.")
                            X_bordro_AS_BORC = Bordro_Master_Kaydet(111, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, Val(T_Carisi.Metin.Tag), 0, TN_TUTAR.D_Deger)
                            KAYKOD_D = Bordro_Detay_Kaydet(X_bordro_AS_BORC, X_bordro_AS, 36, TB_VTAR.TextBox1.Text, TB_TTAR.TextBox1.Text, 11, "Devir Tahsil Edilemiyor.")

                        End If
                End Select
        End Select

        ' Disposing here closes the form on every path that reaches this line, including one where
        ' Bordro_Kart_Kaydet showed its portfolio-number message and returned 0.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Currency 0 is TL, so the rate is fixed at 1 and locked. Any other currency unlocks the rate
    ''' and fills it from Kur_Getir for that currency and the date in the maturity field. HESAPLA
    ''' then recomputes the TL amount from foreign amount times rate.
    ''' </summary>
    Private Sub CB_DOVID_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_DOVID.SelectedIndexChanged
        If Val(CB_DOVID.SelectedValue) = 0 Then
            TN_DOVKUR.Enabled = False
            TN_DOVKUR.TextBox1.Text = "1"
        Else
            TN_DOVKUR.Enabled = True
            TN_DOVKUR.TextBox1.Text = eyazdll4.Kur_Getir(Val(CB_DOVID.SelectedValue), TB_VTAR.TextBox1.Text, "S")
        End If
        HESAPLA("KUR")
    End Sub
    ''' <summary>
    ''' Keeps TL amount, foreign amount and rate in step, with Yer naming the field that just
    ''' changed. For TL (currency 0) it first copies one amount into the other, preferring the TL
    ''' amount when it is nonzero, so both hold the same figure at rate 1. A changed rate or foreign
    ''' amount then recomputes the TL amount, so 100 at 32.5 gives 3250.00, and a changed TL amount
    ''' recomputes the foreign amount.
    ''' </summary>
    Public Sub HESAPLA(Yer As String)
        If Val(CB_DOVID.SelectedValue) = 0 Then '' TL DEĞER GİRİLİYSE
            TN_DOVKUR.TextBox1.Text = "1"
            If TN_TUTAR.D_Deger <> 0 Then
                TN_DOVTUT.TextBox1.Text = TN_TUTAR.TextBox1.Text
            Else
                TN_TUTAR.TextBox1.Text = TN_DOVTUT.TextBox1.Text
            End If
        End If
        Select Case Yer
            Case "KUR" '''KUR DEĞERİ DEĞİŞİRSE
                TN_TUTAR.TextBox1.Text = eyazdll4.kurus(TN_DOVTUT.D_Deger * TN_DOVKUR.D_Deger, 2)
            Case "DOV" '''DÖVİZ DEĞERİ DEĞİŞİRSE
                TN_TUTAR.TextBox1.Text = eyazdll4.kurus(TN_DOVTUT.D_Deger * TN_DOVKUR.D_Deger, 2)
            Case "TL" '''TL TUTARA GİRİLİRSE
                ' A changed TL amount recomputes the foreign amount, e.g. 3250 / 32.5 = 100.00. A
                ' zero rate leaves the foreign amount as it is, and saving refuses a zero rate.
                If TN_DOVKUR.D_Deger <> 0 Then TN_DOVTUT.TextBox1.Text = eyazdll4.kurus(TN_TUTAR.D_Deger / TN_DOVKUR.D_Deger, 2)
        End Select
    End Sub

    ''' <summary>
    ''' Each amount field recomputes when it is left, naming itself as the changed field.
    ''' </summary>
    Private Sub TN_DOVKUR_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TN_DOVKUR.xEYAZ_LostFocus
        HESAPLA("KUR")
    End Sub
    Private Sub TN_DOVTUT_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TN_DOVTUT.xEYAZ_LostFocus
        HESAPLA("DOV")
    End Sub
    Private Sub TN_TUTAR_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles TN_TUTAR.xEYAZ_LostFocus
        HESAPLA("TL")
    End Sub

    ''' <summary>
    ''' Writes one bordro master row and returns its id, or 0 when the insert returns no row. The
    ''' row is first inserted with only a_key DEVIR so SCOPE_IDENTITY yields its id, which the
    ''' update needs for the code: id 412 becomes D-412. The update clears a_key and stamps both
    ''' a_tarih and a_istar from Tantar. It marks the row with a_devir E and a_kesin 1, and records
    ''' the current user and time as creator and modifier.
    ''' </summary>
    Public Function Bordro_Master_Kaydet(Tur As Int64, Vtar As String, Tantar As String, Cid As Int64, Bid As Int64, Tutar As Double) As Int64

        Dim SQL_METIN As String = ""
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim TABLO As New DataTable

        SQL_METIN = ""
        ''''''KAYIT AÇALIM KODU ALALIM
        SQL_METIN = ""
        SQL_METIN = "INSERT INTO tbl_001_01_csbmas "
        SQL_METIN += " ("
        SQL_METIN += " a_key "
        SQL_METIN += " )"
        SQL_METIN += " VALUES "
        SQL_METIN += " ("
        SQL_METIN += " N'DEVIR' "
        SQL_METIN += " )"
        SQL_METIN += " SELECT SCOPE_IDENTITY() AS DEGER "
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        If TABLO.Rows.Count = 0 Then Return 0

        SQL_METIN = ""
        SQL_METIN = "UPDATE tbl_001_01_csbmas"
        SQL_METIN += " SET "
        SQL_METIN += "  a_key   = N'' "
        SQL_METIN += " ,a_kod                      = N'D-" & eyazdll4.NULN(TABLO, 0, "DEGER") & "'  "
        SQL_METIN += " ,a_aciklama                 = N'DEVİR BORDROSU'  "
        SQL_METIN += " ,a_tarih                    = N'" & eyazdll4.TTAR.TR2UK(Tantar) & "'  "
        SQL_METIN += " ,a_istar                    = N'" & eyazdll4.TTAR.TR2UK(Tantar) & "'  "
        SQL_METIN += " ,a_tutar                    = " & Tutar & "  "
        SQL_METIN += " ,a_tur                      = " & Tur & "  "
        SQL_METIN += " ,a_cid                      = " & Cid & "  "
        SQL_METIN += " ,a_bid                      = " & Bid & "  "
        SQL_METIN += " ,a_subeid                   = " & 0 & "  "
        SQL_METIN += " ,a_muhent                   = " & 0 & "  "
        SQL_METIN += " ,a_muhtur                   = " & 0 & "  "
        SQL_METIN += " ,a_muhid                    = " & 0 & "  "
        SQL_METIN += " ,a_devir                    = N'E'  "
        SQL_METIN += " ,a_cuser                    = " & Val(eyazdll4.KUL.KOD) & "  "
        SQL_METIN += " ,a_cdate                    = N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT() & "'  "
        SQL_METIN += " ,a_muser                    = " & Val(eyazdll4.KUL.KOD) & "  "
        SQL_METIN += " ,a_mdate                    = N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT() & "'  "
        SQL_METIN += " ,a_bloke                    = " & 0 & "  "
        SQL_METIN += " ,a_kesin                    = " & 1 & "  "
        SQL_METIN += " WHERE (a_id = " & eyazdll4.NULN(TABLO, 0, "DEGER") & ")"
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        eyazdll4.SQL_KOS(SQL_METIN, False)
        Return eyazdll4.NULN(TABLO, 0, "DEGER")
    End Function


    ''' <summary>
    ''' Writes the portfolio card and returns its id, or 0 when any card already has the portfolio
    ''' number or the insert returns no row. A zero rate is treated as 1 so the foreign amount can
    ''' be derived. The card is inserted empty to get its id, then filled by one update that stores
    ''' durum in both a_durum and a_devdurum. That update derives a_dtut as tutar / dovkur, so 3250
    ''' / 32.5 = 100, rather than taking the foreign amount typed on the form.
    ''' </summary>
    Public Function Bordro_Kart_Kaydet(CStur As String, grup As Int64, pno As String, Cid As Int64, CiroCid As Int64, Bid As Int64, bankadi As String, subesi As String, TTBid As Int64, VTar As String, TanTar As String, Brcl As String, Odeyer As String, Serino As String, dovid As Int64, dovkur As Double, tutar As Double, durum As Int64) As Int64

        Dim SQL_METIN As String = ""
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim TABLO As New DataTable
        Dim TABLO2 As New DataTable
        If dovkur = 0 Then dovkur = 1

        ''''Portföy Nosu için kontrol yapılıyor
        SQL_METIN = "SELECT a_id, a_key"
        SQL_METIN += " FROM tbl_001_01_cskart"
        SQL_METIN += " WHERE (a_portno = N'" & Replace(pno, "'", "''") & "')"
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        ' The check covers every card, including one being edited. B_KAYDET_Click deletes that
        ' card first and runs its own check that excludes it.
        If TABLO.Rows.Count <> 0 Then
            eyazdll4.MKUTU("Portföy Nosu Başka Bir Kayıtta Kullanılmış.", "T", "Uyarı")
            Return 0
        End If

        SQL_METIN = ""
        ''''''KAYIT AÇALIM KODU ALALIM
        SQL_METIN = ""
        ' The card row is inserted with an empty a_key only to obtain its id from SCOPE_IDENTITY
        ' in the same batch; the update below fills every other column.
        SQL_METIN = "INSERT INTO tbl_001_01_cskart "
        SQL_METIN += " ("
        SQL_METIN += " a_key "
        SQL_METIN += " )"
        SQL_METIN += " VALUES "
        SQL_METIN += " ("
        SQL_METIN += " N'" & "" & "' "
        SQL_METIN += " )"
        SQL_METIN += " SELECT SCOPE_IDENTITY() AS DEGER "
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        TABLO2 = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        If TABLO2.Rows.Count = 0 Then Return 0

        SQL_METIN = ""
        SQL_METIN = "UPDATE tbl_001_01_cskart"
        SQL_METIN += " SET "
        SQL_METIN += "  a_key   = N'' "
        SQL_METIN += " ,a_tur                      = N'" & Replace(CStur, "'", "''") & "'  "
        SQL_METIN += " ,a_grpid                    = " & grup & " "
        SQL_METIN += " ,a_cid                      = " & Cid & " "
        SQL_METIN += " ,a_vadetar                  = N'" & eyazdll4.TTAR.TR2UK(VTar) & "'  "
        SQL_METIN += " ,a_tanzimtar                = N'" & eyazdll4.TTAR.TR2UK(TanTar) & "'  "
        SQL_METIN += " ,a_portno                   = N'" & Replace(pno, "'", "''") & "'  "
        SQL_METIN += " ,a_ilsube                   = N''  "
        SQL_METIN += " ,a_odyeri                   = N'" & Replace(Odeyer, "'", "''") & "'  "
        SQL_METIN += " ,a_serino                   = N'" & Replace(Serino, "'", "''") & "'  "
        SQL_METIN += " ,a_borclu                   = N'" & Replace(Brcl, "'", "''") & "'  "
        SQL_METIN += " ,a_kefil1                   = N''  "
        SQL_METIN += " ,a_kefil2                   = N''  "
        SQL_METIN += " ,a_tutar                    = " & tutar & "  "
        SQL_METIN += " ,a_banka                    = N'" & Replace(bankadi, "'", "''") & "'  "
        SQL_METIN += " ,a_sube                     = N'" & Replace(subesi, "'", "''") & "'  "
        SQL_METIN += " ,a_hesap                    = N''  "
        SQL_METIN += " ,a_puladet                  = " & 0 & "  "
        SQL_METIN += " ,a_bankaid                  = " & Bid & "  "
        SQL_METIN += " ,a_did                      = " & dovid & "  "
        SQL_METIN += " ,a_dkur                     = " & dovkur & "  "
        SQL_METIN += " ,a_dtut                     = " & tutar / dovkur & "  "
        SQL_METIN += " ,a_vnosu                    = N''  "
        SQL_METIN += " ,a_vdairesi                 = N''  "
        SQL_METIN += " ,a_tcnosu                   = N''  "
        SQL_METIN += " ,a_iban                     = N''  "
        SQL_METIN += " ,a_durum                    = " & durum & "  "
        SQL_METIN += " ,a_cuser                    = " & Val(eyazdll4.KUL.KOD) & "  "
        SQL_METIN += " ,a_cdate                    = N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT() & "'  "
        SQL_METIN += " ,a_muser                    = " & Val(eyazdll4.KUL.KOD) & "  "
        SQL_METIN += " ,a_mdate                    = N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & eyazdll4.TTAR.SAAT() & "'  "
        SQL_METIN += " ,a_devir                    = N'E'  "
        SQL_METIN += " ,a_cirocari                 = " & CiroCid & "  "
        SQL_METIN += " ,a_tahtembanka              = " & TTBid & "  "
        ' a_devdurum is what the load handler reads back into ComboBox1 and uses to choose the
        ' bank column, so it holds the same state the panels were chosen from.
        SQL_METIN += " ,a_devdurum                 = " & durum & "  "
        SQL_METIN += " WHERE (a_id = " & eyazdll4.NULN(TABLO2, 0, "DEGER") & ")"
        SQL_METIN = SQL_METIN.Replace("tbl_001_01_", eyazdll4.KUL.tper)
        SQL_METIN = SQL_METIN.Replace("tbl_001_", eyazdll4.KUL.tfrm)
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, True)
        Return eyazdll4.NULN(TABLO2, 0, "DEGER")
    End Function

    ''' <summary>
    ''' Writes one detail row under a master plus the matching operation row, and returns the detail
    ''' id. The detail is inserted empty to get its id, and the operation row is then inserted with
    ''' that detail id, the master, card, operation type and state. The detail is updated last with
    ''' the operation id, so each detail and operation point at each other. The history grid lists
    ''' these operation rows, and Karti_Sil finds masters through the details' a_masid.
    ''' </summary>
    Public Function Bordro_Detay_Kaydet(bordro_id As Int64, kart_id As Int64, islemtur_id As Int64, Vtar As String, Tantar As String, durum As Int64, ack As String) As Int64
        Dim SQL_METIN As String = ""
        Dim TABLO As New DataTable
        Dim TABLO2 As New DataTable
        Dim x_islemid As Int64 = 0

        SQL_METIN = ""
        SQL_METIN = "INSERT INTO " & eyazdll4.KUL.tper & "csbdet "
        SQL_METIN += " ("
        SQL_METIN += " a_key "
        SQL_METIN += " )"
        SQL_METIN += " VALUES "
        SQL_METIN += " ("
        SQL_METIN += " N'" & "" & "' "
        SQL_METIN += " )"
        SQL_METIN += " SELECT SCOPE_IDENTITY() AS DEGER "
        TABLO2 = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")

        'bordro_islemlerine kayıt atalım evrensel olması açısından
        SQL_METIN = ""
        SQL_METIN = "INSERT INTO " & eyazdll4.KUL.tper & "csislem (a_key, a_masid, a_bdetid, a_kartid, a_isturid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_ack, a_ngc_tur, a_ngc_id)"
        SQL_METIN += " VALUES "
        SQL_METIN += " ("
        SQL_METIN += " N'', "
        SQL_METIN += " " & bordro_id & ", "
        SQL_METIN += " " & eyazdll4.NULN(TABLO2, 0, "DEGER") & ", "
        SQL_METIN += " " & kart_id & ", "
        SQL_METIN += " " & islemtur_id & ", "
        SQL_METIN += " " & durum & ", "
        SQL_METIN += " N'" & eyazdll4.TTAR.TR2UK(Vtar) & "', "
        SQL_METIN += " N'" & eyazdll4.TTAR.TR2UK(Tantar) & "', "
        SQL_METIN += " " & Val(eyazdll4.KUL.KOD) & ", "
        SQL_METIN += " N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & " " & Now.ToShortTimeString & "', "
        SQL_METIN += " N'" & Replace(ack, "'", "''") & "', "
        SQL_METIN += " " & 0 & ", "
        SQL_METIN += " " & 0 & " "
        SQL_METIN += " )"
        SQL_METIN += " SELECT SCOPE_IDENTITY() AS DEGER "
        TABLO = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        x_islemid = eyazdll4.NULN(TABLO, 0, "DEGER")

        SQL_METIN = ""
        SQL_METIN = "UPDATE " & eyazdll4.KUL.tper & "csbdet "
        SQL_METIN += " SET "
        SQL_METIN += " a_key = '', "
        SQL_METIN += " a_masid    = " & bordro_id & " ,  "
        SQL_METIN += " a_islemid  = " & x_islemid & " ,  "
        SQL_METIN += " a_isturid  = " & islemtur_id & " ,  "
        SQL_METIN += " a_kartid   = " & kart_id & "   "
        SQL_METIN += " WHERE a_id = " & eyazdll4.NULN(TABLO2, 0, "DEGER") & ""
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, False)
        Return eyazdll4.NULN(TABLO2, 0, "DEGER")
    End Function

    ''' <summary>
    ''' Removes a card and everything this form wrote for it. Masters are found through the card's
    ''' detail rows, so they are deleted first, while those rows still exist; then come the details,
    ''' the operation rows and finally the card. For example, card 57 with details under masters 300
    ''' and 301 loses both masters, both details, its operation rows and the card row. A card with
    ''' no detail rows still has its operation rows and card removed.
    ''' </summary>
    Public Sub Karti_Sil(KID As Int64)
        Dim SQL_METIN As String = ""
        Dim TABLO_SIL As New DataTable
        Dim sayac As Int64 = 0
        SQL_METIN = ""
        SQL_METIN = "SELECT  a_masid, a_kartid"
        SQL_METIN += " FROM " & eyazdll4.KUL.tper & "csbdet AS csbdet"
        SQL_METIN += " WHERE(a_kartid = " & KID & ")"
        TABLO_SIL = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL_METIN, "T")
        For sayac = 0 To TABLO_SIL.Rows.Count - 1
            SQL_METIN = ""
            SQL_METIN = "DELETE "
            SQL_METIN += " FROM " & eyazdll4.KUL.tper & "csbmas "
            SQL_METIN += " WHERE a_id = " & eyazdll4.NULN(TABLO_SIL, sayac, "a_masid") & ""
            eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, False)
        Next

        SQL_METIN = ""
        SQL_METIN = "DELETE "
        SQL_METIN += " FROM " & eyazdll4.KUL.tper & "csbdet "
        SQL_METIN += " WHERE a_kartid = " & KID & ""
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, False)

        SQL_METIN = ""
        SQL_METIN = "DELETE "
        SQL_METIN += " FROM " & eyazdll4.KUL.tper & "csislem "
        SQL_METIN += " WHERE a_kartid = " & KID & ""
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, False)

        SQL_METIN = ""
        SQL_METIN = "DELETE "
        SQL_METIN += " FROM " & eyazdll4.KUL.tper & "cskart "
        SQL_METIN += " WHERE a_id = " & KID & ""
        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL_METIN, False)
    End Sub

    ''' <summary>
    ''' Deletes the loaded card after the same instalment check an edit uses and a yes/no question.
    ''' Answering no keeps everything and leaves the form open.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        Dim SQL_METIN As String = ""
        Dim TABLO_SIL As New DataTable

        SQL_METIN = ""
        SQL_METIN = "SELECT a_cskartid, a_cid"
        SQL_METIN += " FROM " & eyazdll4.KUL.tper & "takdetodecs"
        SQL_METIN += " WHERE(a_cskartid = " & Val(KKON.Tag) & ")"
        TABLO_SIL = eyazdll4.SQL_TABLO(SQL_METIN, "T")
        If TABLO_SIL.Rows.Count <> 0 Then
            eyazdll4.MKUTU("Taksit tahsilatı için kullanılan kayıt silinemez.", "T", "Uyarı")
            Exit Sub
        End If

        If eyazdll4.MKUTU("Devir Çek/Senet Kartını Silmek İstiyor musunuz?", "HE", "Uyarı") = eyazdll4.XL_Hayir Then Exit Sub

        Call Karti_Sil(Val(KKON.Tag))
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the form without saving, like B_CIKIS.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub
End Class

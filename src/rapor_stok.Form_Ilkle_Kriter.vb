' Builds the filter screen for the stock reports and turns its inputs into SQL WHERE fragments. On
' load, the form fills its lists from the database and from fixed items. It also restores the
' report-type choices saved for the current user, which it writes back when the form is disposed.
' kriter then reads every input and stores one string per filter in the public fields. Each of
' those strings is either empty or starts with AND, so report code can append them straight into a
' query's WHERE clause.
Imports eyaz.eyazdll4

Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' kriter fills these fields. Each one holds either an empty string or an SQL condition that
    ''' begins with AND. tar and tar_stkhdet always get a value, so callers must run kriter before
    ''' reading the fields.
    ''' </summary>
    Public tar, tar_stkhdet, depo,
           stok, stokadi, stokaadi, ykkisim, grup, grup2, grup3, grup4, grup5, grup6,
           durum, sturu, sbirimi, depo1, depo_har, hareket, hareketdepo As String

    ''' <summary>
    ''' Fills cb with the id and name of every ambar row, sorted by name. Unlike grup_doldur, it
    ''' passes 0 and XL_Tumu to LCD_doldur as extra arguments.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)

        Dim dsg As New DataTable
        Dim sorgu As String = ""

        sorgu = ""
        sorgu = "SELECT a_id AS id, a_adi AS adi"
        sorgu += " FROM " + KUL.tfrm + "ambar"
        sorgu += " ORDER BY a_adi"

        dsg = SQL_TABLO(sorgu, "T", False, False, False)

        LCD_doldur(dsg, "id", "adi", cb, 0, XL_Tumu)


    End Sub

    ''' <summary>
    ''' Fills cb with the stoktur rows whose a_akpas is 1, ordered by id rather than by name.
    ''' </summary>
    Public Sub grup_doldur(ByRef cb As ComboBox)

        Dim dsg As New DataTable
        Dim sorgu As String = ""

        sorgu = ""
        sorgu = "SELECT a_id, a_adi"
        sorgu += " FROM " + KUL.tfrm + "stoktur"
        sorgu += " WHERE a_akpas= 1"
        sorgu += " ORDER BY a_id"

        dsg = SQL_TABLO(sorgu, "T", False, False, False)

        LCD_doldur(dsg, "a_id", "a_adi", cb)


    End Sub

    ''' <summary>
    ''' Saves the IDs currently chosen in CbMs1 under the user's "StokRapTip" parameter.
    ''' rapor_stok_Load reads that parameter back, so the choice carries over to the next time the
    ''' form opens.
    ''' </summary>
    Private Sub rapor_stok_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        Dim Kay As New Kul_Param
        Kay.Ekle_Guncelle(Val(KUL.KOD), "StokRapTip", "rapor_stok", CbMs1.X_Secilenler("ID"), 0L, 0, "")
    End Sub

    Private Sub rapor_stok_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Links YAYINCI to YAZAR and YAZAR to TextBox1 through T_ENT_GIT, which chains these three
        ' inputs together.
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()
        YAYINCI.T_BASLIK.Text = Sozlukde_Bul("Satıcı Yayıncı", L_LISAN)
        YAYINCI.T_BASLIK.Tag = "YAYIN_EVI_Y"
        YAYINCI.T_ENT_GIT = YAZAR
        YAZAR.T_BASLIK.Text = Sozlukde_Bul("Eser Sahibi", L_LISAN)
        YAZAR.T_BASLIK.Tag = "YAZAR_Y"
        YAZAR.T_ENT_GIT = TextBox1

        genel.CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        Dim L_Durum As New DataTable

        L_Durum.Columns.Add("a_id", GetType(Int32))
        L_Durum.Columns.Add("a_adi", GetType(String))

        ' CbMs1 gets three fixed entries with ids 1 to 3; these ids are what the disposed handler
        ' saves.
        L_Durum.Rows.Add(1, "S")
        L_Durum.Rows.Add(2, "A")
        L_Durum.Rows.Add(3, "T")
        CbMs1.Ekle_Data(L_Durum, "a_id", "a_adi", False)

        ' form_ilkle fills every other list and sets the default dates before the saved choices
        ' are restored below.
        form_ilkle()
        Location = New Point(0, 0)


        Dim sb_L_Param As New Kul_Param
        Dim Se() As String
        Dim i As Integer
        ' The saved value is a comma-separated list of IDs. For example, "1,3" selects entries 1
        ' and 3 in CbMs1. This only works because CbMs1 was filled above, before X_Sec is called.
        If sb_L_Param.Bul(Val(KUL.KOD), "StokRapTip") Then
            Se = sb_L_Param.Veri.a_4sdeger.Split(",")
            For i = 0 To Se.Length - 1 Step 1
                CbMs1.X_Sec(Val(Se(i)), True)
            Next


        End If

        ' The author/publisher panel is shown only when the user's activity parameter matches the
        ' dictionary text for "Kitap Kırtasiye".
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If


        Dim L_Uretim As New DataTable
        L_Uretim.Columns.Add("a_id", GetType(Int32))
        L_Uretim.Columns.Add("a_adi", GetType(String))
        ' CB_Uretim offers Yes as 1 and No as 0, in that order, so Yes is shown first.
        L_Uretim.Rows.Add(1, XL_Evet)
        L_Uretim.Rows.Add(0, XL_Hayir)

        CB_Uretim.ValueMember = "a_id"
        CB_Uretim.DisplayMember = "a_adi"
        CB_Uretim.DataSource = L_Uretim

        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Clears every fragment first, so a filter left over from an earlier run cannot survive. Then
    ''' it rebuilds each fragment from the current inputs. User text is quoted as N'...' with each
    ''' single quote doubled, so the text stays inside the literal.
    ''' </summary>
    Public Sub kriter()
        ykkisim = ""
        tar = ""
        stok = ""
        stokadi = ""
        stokaadi = ""
        depo = ""
        grup = ""
        grup2 = ""
        grup3 = ""
        grup4 = ""
        grup5 = ""
        grup6 = ""
        depo1 = ""
        hareket = ""
        hareketdepo = ""
        depo_har = ""
        tar_stkhdet = ""
        sturu = ""
        sbirimi = ""
        durum = ""

        If TextBox12.Text = "" Then
            ykkisim = ""
        Else
            ykkisim = " AND (dbo." + KUL.tfrm + "stok.a_ykasa = N'" + Replace(TextBox12.Text, "'", "''") + "')"
        End If

        ' Both date fragments use the same range, one on stkhmas and one on stkhdet. BETWEEN
        ' includes both end dates. The displayed dates are passed through TTAR.TR2UK before they
        ' go into the query.
        tar = " AND dbo." + KUL.tper + "stkhmas.a_tarih BETWEEN N'" + TTAR.TR2UK(TbTarih1.TextBox1.Text) + "' AND N'" + TTAR.TR2UK(TbTarih2.TextBox1.Text) + "'"
        tar_stkhdet = " AND dbo." + KUL.tper + "stkhdet.a_tarih BETWEEN N'" + TTAR.TR2UK(TbTarih1.TextBox1.Text) + "' AND N'" + TTAR.TR2UK(TbTarih2.TextBox1.Text) + "'"
        If ComboBox6.Text = XL_Tumu Then
            sturu = ""
        Else
            sturu = " AND (dbo." + KUL.tfrm + "stok.a_tur = N'" + Replace(ComboBox6.Text, "'", "''") + "')"
        End If

        If cmbStkBrm.Text = XL_Tumu Then
            sbirimi = ""
        Else
            sbirimi = " AND (dbo." + KUL.tfrm + "stok.a_birim = N'" + Replace(cmbStkBrm.Text, "'", "''") + "')"
        End If


        ' dep_Soz is the list of depot IDs chosen in CBM_Depo, and it goes into the IN() lists
        ' without quotes. When it is empty, the code adds no depot filter at all. If "Hiçbiri" is
        ' chosen, id 0 is added to the list.
        Dim dep_Soz As String = CBM_Depo.X_Secilenler("ID")
        If dep_Soz <> "" Then
            depo = " AND dbo." + KUL.tper + "stkhmas.a_ambar_id IN( " + dep_Soz + ")"
            depo1 = " AND dbo." + KUL.tfrm + "ambar.a_id IN( " + dep_Soz + ")"
            depo_har = " AND dbo." + KUL.tper + "stkhdet.a_ambar_id IN( " + dep_Soz + ")"
        Else
            depo = ""
            depo1 = ""
            depo_har = ""
        End If

        ' The two code boxes work as a range. If both are filled, the code uses BETWEEN. If only
        ' one is filled, it matches that code exactly: TextBox2 "A10" with TextBox3 empty gives
        ' a_kod = N'A10'. If both are empty, stok stays empty.
        If TextBox2.Text <> "" And TextBox3.Text <> "" Then
            stok = "  AND dbo." + KUL.tfrm + "stok.a_kod BETWEEN N'" + Replace(TextBox2.Text, "'", "''") + "' AND N'" + Replace(TextBox3.Text, "'", "''") + "'"
        End If

        If TextBox2.Text = "" And TextBox3.Text <> "" Then
            stok = "  AND dbo." + KUL.tfrm + "stok.a_kod = N'" + Replace(TextBox3.Text, "'", "''") + "'"
        End If

        If TextBox2.Text <> "" And TextBox3.Text = "" Then
            stok = "  AND dbo." + KUL.tfrm + "stok.a_kod = N'" + Replace(TextBox2.Text, "'", "''") + "'"
        End If

        ' The text is used as a LIKE pattern just as typed, with no wildcards added. Without a %
        ' in the text, this behaves like an exact name match.
        If TextBox1.Text <> "" Then
            stokadi = "  AND (dbo." + KUL.tfrm + "stok.a_adi LIKE N'" + Replace(TextBox1.Text, "'", "''") + "')"
        End If


        If TextBox11.Text <> "" Then
            stokaadi = "  AND (dbo." + KUL.tfrm + "stok.a_aadi LIKE N'" + Replace(TextBox11.Text, "'", "''") + "')"
        End If

        ' a_akpas is compared against the display text XL_Aktif or XL_Pasif itself. When the
        ' choice is "all", durum stays empty.
        If CB_Durum.Text <> XL_Tumu Then
            durum = ""
            If CB_Durum.Text = XL_Aktif Then
                durum = "AND " + KUL.tfrm + "stok.a_akpas = '" + XL_Aktif + "' "
            End If

            If CB_Durum.Text = XL_Pasif Then
                durum = "AND " + KUL.tfrm + "stok.a_akpas = '" + XL_Pasif + "' "
            End If
        End If


        ' Group filters 1 to 4 are skipped when their box shows XL_Tumu or is empty, and their
        ' text is trimmed. Groups 5 and 6 below come from plain text boxes and are used without
        ' trimming.
        If SGruplar1.G1.Text = XL_Tumu Or SGruplar1.G1.Text = "" Then
            grup = ""
        Else
            grup = " AND (" + KUL.tfrm + "stok.a_grup1 =N'" + Replace(Trim(SGruplar1.G1.Text), "'", "''") + "')"
        End If

        If SGruplar1.G2.Text = XL_Tumu Or SGruplar1.G2.Text = "" Then
            grup2 = ""
        Else
            grup2 = " AND (" + KUL.tfrm + "stok.a_grup2 =N'" + Replace(Trim(SGruplar1.G2.Text), "'", "''") + "')"
        End If

        If SGruplar1.G3.Text = XL_Tumu Or SGruplar1.G3.Text = "" Then
            grup3 = ""
        Else
            grup3 = " AND (" + KUL.tfrm + "stok.a_grup3 =N'" + Replace(Trim(SGruplar1.G3.Text), "'", "''") + "')"
        End If

        If SGruplar1.G4.Text = XL_Tumu Or SGruplar1.G4.Text = "" Then
            grup4 = ""
        Else
            grup4 = " AND (" + KUL.tfrm + "stok.a_grup4 =N'" + Replace(Trim(SGruplar1.G4.Text), "'", "''") + "')"
        End If

        If TextBox8.Text <> "" Then
            grup5 = " AND (" + KUL.tfrm + "stok.a_grup5 =N'" + Replace(TextBox8.Text, "'", "''") + "')"
        Else
            grup5 = ""
        End If

        If TextBox9.Text <> "" Then
            grup6 = " AND (" + KUL.tfrm + "stok.a_grup6 =N'" + Replace(TextBox9.Text, "'", "''") + "')"
        Else
            grup6 = ""
        End If


        ' hareket keeps only stocks whose total in or out quantity is not zero. hareketdepo
        ' applies the same test to the per-depot stokdeg figures.
        If CheckBox2.Checked = True Then
            hareket = " AND ((dbo." + KUL.tfrm + "stok.a_giren <> 0) or (dbo." + KUL.tfrm + "stok.a_cikan <> 0))"
            hareketdepo = " AND ((dbo." + KUL.tfrm + "stokdeg.a_giren <> 0) OR (dbo." + KUL.tfrm + "stokdeg.a_cikan <> 0))"
        Else
            hareket = ""
        End If

    End Sub

    Public Sub form_ilkle()
        Dim dsm, dst, sor As String
        Dim ds, ds1, ds2 As New DataTable
        ' Loads the maxid entries for the listed document types into CbMs2.
        dsm = "Select a_id, a_adi"
        dsm = dsm + " From " + KUL.tper + "maxid"
        dsm = dsm + " Where  a_tur IN('SCFAT','SGFAT','SGIRS','SCIRS','DEPO', 'DEPO1')"
        dsm = dsm + " Order By a_adi"
        ds = SQL_TABLO(dsm, "T", False, False, False)
        CbMs2.Ekle_Data(ds, "a_id", "a_adi", True)

        sor = ""
        sor = "SELECT  a_id, a_kod"
        ' The currency list leaves out id 0. Unlike the other tables, tbl_doviz is read without
        ' the KUL prefix.
        sor += " FROM tbl_doviz"
        sor += " WHERE a_id<>0"
        sor += " ORDER BY a_id"

        ds1 = SQL_TABLO(sor, "T", False, False, False)
        LCD_doldur(ds1, "a_id", "a_kod", CB_Doviz)

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Hareketleri", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Toplamları", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Toplamları Depolu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Toplamları Depolu Geniş", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Detayları", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Envanter", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Envanter İki Tarih Arası", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Envanter Depolu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Envanter Gruplu Depolu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Envanter Depolu Geniş", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Değer Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Çıkışı Kar/Zarar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Fiyat Listesi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Fiyat Etiketi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Kart Listesi", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Kart Listesi Özel", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Minimum  Altındaki Stoklar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Maksimum Üstündeki Stoklar", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Değeri Ağırlıklı Ortalama", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Giriş/Çıkış Miktarları", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Durum Raporu (Günlük)", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Durum Raporu (Aylık)", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Maliyet Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Toplamı KDVsiz", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Maliyetlendirme Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Brüt Karlılık Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Miktarları İki Tarih Arası", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Yeterlilik", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Ekstra Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Satış Kar/Zarar Raporu", L_LISAN))
        ComboBox4.Items.Add(Sozlukde_Bul("Stok Sayım Raporu", L_LISAN))
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Koduna Göre", L_LISAN))
        ComboBox2.Items.Add(Sozlukde_Bul("Stok Adına Göre", L_LISAN))
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add(Sozlukde_Bul("İlk Giren İlk Çıkar", L_LISAN))
        ComboBox7.Items.Add(Sozlukde_Bul("Ağırlıklı Ortalama", L_LISAN))
        ComboBox7.Items.Add(Sozlukde_Bul("Yürüyen Ağırlıklı Ortalama", L_LISAN))
        ' The default date range runs from 1 January of the current year to today. kriter later
        ' converts these texts with TR2UK.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = Now.ToShortDateString
        ComboBox4.Text = Sozlukde_Bul("Stok Hareketleri", L_LISAN)
        ComboBox2.Text = Sozlukde_Bul("Stok Koduna Göre", L_LISAN)
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        ComboBox3.Items.Add(Sozlukde_Bul("Eşit", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Küçük", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Büyük", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Küçük Eşit", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Büyük Eşit", L_LISAN))
        ComboBox3.Items.Add(Sozlukde_Bul("Eşit Değil", L_LISAN))


        ' Lists only the depots tied to the branches the current user belongs to. GROUP BY removes
        ' the duplicate rows that appear when one depot is linked through several branches.
        dst = "SELECT  AMB.a_id,   AMB.a_adi"
        dst += " FROM "
        dst += " " + KUL.tfrm + "sube_kul AS SBK INNER JOIN"
        dst += " " + KUL.tfrm + "sube AS SB ON SBK.a_subeid = SB.a_id INNER JOIN"
        dst += " " + KUL.tfrm + "sube_depo AS SBD ON SB.a_id = SBD.a_subeid INNER JOIN"
        dst += " " + KUL.tfrm + "ambar AS AMB ON SBD.a_depoid = AMB.a_id"
        dst += " WHERE(SBK.a_userid = " + KUL.KOD + ")"
        dst += " GROUP BY  AMB.a_id,   AMB.a_adi"

        ds2 = SQL_TABLO_2005(B_SQL, dst, "T", True, True, True, True)
        ' Adds a "Hiçbiri" row with id 0 after the query, so the user can choose it alongside the
        ' real depots.
        ds2.Rows.Add(0, "Hiçbiri")
        CBM_Depo.Ekle_Data(ds2, "a_id", "a_adi", True)


        ComboBox6.Items.Clear()
        ComboBox6.Items.Add(XL_Tumu)
        ComboBox6.Items.Add(XL_MALZEME)
        ComboBox6.Items.Add(XL_HIZMET)
        ComboBox6.Items.Add(XL_DEMIRBAS)
        ComboBox6.Items.Add(XL_ESER)
        ComboBox6.Items.Add(XL_MAMUL)
        ComboBox6.Items.Add(XL_Y_MAMUL)
        ComboBox6.Items.Add(XL_MASRAF)
        ComboBox6.Items.Add(XL_INDIRIM)
        ComboBox6.Items.Add(XL_PAKET)
        ' Index 0 is XL_Tumu, so by default kriter leaves sturu empty.
        ComboBox6.SelectedIndex = 0
        Dim dm, BirimlerSql As String
        ' Collects every distinct unit found on stock cards. An XL_Tumu row is inserted at the top
        ' so it is shown first and matches the "all" check in kriter.
        BirimlerSql = String.Format("select distinct (a_birim) as BrAd from {0}stok", KUL.tfrm)
        dm = BirimlerSql
        Dim dm1 As DataTable = SQL_TABLO_2005(dm)
        Dim drm As DataRow = dm1.NewRow()
        drm.Item("BrAd") = XL_Tumu
        dm1.Rows.InsertAt(drm, 0)

        cmbStkBrm.DisplayMember = "BrAd"
        cmbStkBrm.ValueMember = "BrAd"
        cmbStkBrm.DataSource = dm1

        ComboBox10.Items.Clear()
        ComboBox10.Items.Add(Sozlukde_Bul("Alış Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Satış Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat1", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat2", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat3", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat4", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat5", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ö.Fiyat6", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("İlk Giren İlk Çıkar Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Son Giren İlk Çıkar Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Ortalama Maliyet", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Üretim Maliyet Fiyatı", L_LISAN))
        ComboBox10.Items.Add(Sozlukde_Bul("Yürüyen Ağırlıklı Ortalama Maliyet Fiyatı", L_LISAN))
        ComboBox10.SelectedIndex = 0


        CB_Durum.Items.Clear()
        CB_Durum.Items.Add(XL_Tumu)
        CB_Durum.Items.Add(XL_Aktif)
        CB_Durum.Items.Add(XL_Pasif)

        ' Parameter 064 picks the default status: 0 for all, 1 for active, 2 for passive. Any
        ' value outside 0 to 2 falls back to 0; for example, "5" gives 0.
        Dim k As Integer = Val(Parametre(-1, "064"))
        If k > 2 Or k < 0 Then k = 0
        CB_Durum.SelectedIndex = k

    End Sub

End Class

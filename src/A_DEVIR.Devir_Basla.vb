' Copies one firm's data into another firm, where the source and target connections are chosen
' independently. Button1_Click reads the source and target connections and table prefixes from the
' combo boxes into shared fields. It refuses to go on when the target firm already holds cari,
' depot or other checked records, asks for confirmation, then starts Devir_Basla on a worker
' thread. Devir_Basla calls the per-table copy routines in a fixed order, then the balance and
' module carry-over procedures, and turns zero branch and reference values into NULL after some of
' them. The connection and prefix fields are set once per run, and the copy routines read them
' instead of taking them as arguments.
Imports eyaz
Imports Bilgi_D = GALBEREX.transfer.Bilgi_Deger

Partial Public Class A_DEVIR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reset to 9999 at the start of every run by Button1_Click.
    ''' </summary>
    Public LNum As Long
    ''' <summary>
    ''' Connection table. This code reads column 2 of row SelectedIndex + 1, so combo index 0 maps
    ''' to row 1 and row 0 is never read here.
    ''' </summary>
    Public BAG_LISTE(,) As String
    ''' <summary>
    ''' Set when a pre-check finds records in the target firm. While it is True, Button1_Click stops
    ''' before asking for confirmation.
    ''' </summary>
    Dim ANAHTAR As Boolean
    ''' <summary>
    ''' Copies of the ComboBox4 and ComboBox3 selections, taken on the UI thread just before the
    ''' worker starts.
    ''' </summary>
    Public Gfiyatindex, Cfiyatindex As Integer

    Friend WithEvents Ttextbox1 As eyaz.TbTarih
    Friend WithEvents Button2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Empties the target table YFd &amp; tablo, then copies every row of the same-named source
    ''' table EFd &amp; tablo into it one INSERT at a time. metin only labels the progress and log
    ''' messages.
    ''' </summary>
    Public Sub AktarimMD(ByVal tablo As String, ByVal metin As String)
        Dim sorgu As String = ""
        Dim ComA As String = ""
        Dim Dsay As Integer = 0
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        SetText2(metin & " Kartları Temizleniyor.")
        ' Runs before the column lookup below, so the target rows are deleted even when the method
        ' then stops because the table is not found.
        sorgu = "DELETE FROM " & YFd & tablo
        SQL_KOS(YBAG, sorgu, False)
        SetText2(metin & " Kartları Aktarılıyor.")
        ComA = Alan_Adlari(YBAG, YFd & tablo)
        ' An empty column list is treated as the target table being absent. The copy stops here
        ' and only the log line records it.
        If ComA = "" Then
            SetText(SatNo() & " " & metin & " " & YFd & tablo & " tablosu bulunamıyor.")
            Exit Sub
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        '++++++++++++++++++++++++++++++
        Dim DefAdi As String = ""
        Dim Tablo2 As New DataTable
        Dim k2 As Integer = 0
        ComA = ""
        ' The column list comes from the target table, so only columns the target has are selected
        ' from the source. A column that exists only in the source is not copied.
        ComA = Alan_Adlari(YBAG, YFd & tablo)
        sorgu = ""
        sorgu = "SELECT "
        sorgu &= " " & ComA
        sorgu &= " FROM " & EFd & tablo
        ' Source rows are read over EBAG with the old period prefix EFd; the inserts below go over
        ' YBAG to YFd.
        Tablo2 = SQL_TABLO(EBAG, sorgu, "VERI", False, False, False)
        For Dsay = 0 To Tablo2.Rows.Count - 1
            ' One Bilgi_D slot per column, rebuilt and cleared for each row, so no value carries
            ' over from the previous row.
            Dim DA_1(Tablo2.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(DA_1)
            '+++++++++++++++++++++++++++++++++++++++++++++++++
            For k2 = 0 To Tablo2.Columns.Count - 1
                DA_1(k2).S_1Adi = Tablo2.Columns(k2).ColumnName
                DA_1(k2).S_2Tip = Tablo2.Columns(k2).DataType.Name
                ' The name, the .NET type name and the value are kept together so Tip_Don can
                ' format each value by its column type.
                DA_1(k2).S_3Veri = NULA(Tablo2, Dsay, Tablo2.Columns(k2).ColumnName)
            Next k2
            '++++++++++++++++++++++++++++++++++++++++++++++++
            DefAdi = ""
            ComA = ""
            ' Builds the column list and the value list in the same order. The first column starts
            ' both strings and each later one is prefixed with a comma. For example, columns a_id
            ' and a_adi give "a_id, a_adi" plus the two Tip_Don results joined the same way.
            For k2 = 0 To Tablo2.Columns.Count - 1
                If ComA = "" Then
                    ComA = DA_1(k2).S_1Adi
                    DefAdi = transfer.Tip_Don(DA_1(k2).S_3Veri, DA_1(k2).S_2Tip)
                Else
                    ComA = ComA & ", " & DA_1(k2).S_1Adi
                    DefAdi = DefAdi & ", " & transfer.Tip_Don(DA_1(k2).S_3Veri, DA_1(k2).S_2Tip)
                End If
            Next k2
            sorgu = ""
            sorgu = "INSERT INTO " & YFd & tablo & " ( "
            sorgu &= " " & ComA
            sorgu &= " )"
            sorgu &= " Values ( "
            sorgu &= " " & DefAdi
            sorgu &= " )"
            ' One INSERT per source row. The If body is empty, so a failed insert does not stop
            ' the loop and the next row is tried.
            If SQL_KOS(YBAG, sorgu, False) Then

            End If
        Next Dsay
    End Sub
    ''' <summary>
    ''' Validates the selections, checks that the target firm is empty enough, asks for confirmation
    ''' and then hands the work to a background thread.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sorgu As String = ""
        Dim RSec As New DataTable

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++

        EBAG = BAG_LISTE(ComboBox5.SelectedIndex + 1, 2)
        YBAG = BAG_LISTE(ComboBox6.SelectedIndex + 1, 2)
        ' sql_con_Text gets the database kind SQL_TUR and the raw entry, and its result replaces
        ' the value held in EBAG and YBAG.
        EBAG = sql_con_Text(SQL_TUR, EBAG)
        YBAG = sql_con_Text(SQL_TUR, YBAG)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        EF = Trim(Mid(ComboBox1.Text, 91, 10))
        YF = Trim(Mid(ComboBox2.Text, 91, 10))
        If EF = "" Then
            SORU("Uyarı", "Devir Yapılacak Eski Firma Seçilmemiş.", "T")
            ComboBox1.Focus()
            Exit Sub
        ElseIf YF = "" Then
            SORU("Uyarı", "Devir Yapılacak Yeni Firma Seçilmemiş.", "T")
            ComboBox2.Focus()
            Exit Sub
        ElseIf YF = EF Then
            If ComboBox5.SelectedIndex = ComboBox6.SelectedIndex Then
                SORU("Uyarı", "Firma kendi üzerine devir yapılamaz.", "T")
                ComboBox1.Focus()
                Exit Sub
            End If
        End If
        ' Left-pads to three digits: "7" becomes "007", and the lines below then give EF
        ' "tbl_007_" and EFd "tbl_007_01_". Ids of three or more digits are kept as they are.
        If EF.Length < 3 Then
            EF = New String("0"c, 3 - EF.Length) & EF
        End If
        If YF.Length < 3 Then
            YF = New String("0"c, 3 - YF.Length) & YF
        End If
        EF = "tbl_" & EF & "_"
        YF = "tbl_" & YF & "_"

        ' EF and YF address firm-level tables. EFd and YFd add the "01_" segment, and each copy
        ' routine picks one of the two per table.
        EFd = EF & "01_"
        YFd = YF & "01_"
        ListBox1.Items.Clear()
        ListBox1.Sorted = True
        LNum = 9999
        ANAHTAR = False
        '+++++++++++++++++++++++++
        sorgu = "SELECT COUNT(a_id) AS ADET "
        sorgu &= " FROM " & YF & "cari WHERE (a_id > 1)"
        RSec = SQL_TABLO(YBAG, sorgu, "veri", False, False, False)
        If NULN(RSec, 0, "ADET") > 0 Then
            ANAHTAR = True
            SetText(SatNo() & " Devrin Yapılacağı Yeni Firmada Tanımlı Cari Kayıtları Var")
        End If
        '+++++++++++++++++++++++++
        sorgu = "SELECT COUNT(a_id) AS ADET "
        ' Depot rows other than id 1 are counted the same way. Both checks always run, so both
        ' messages can be logged before the run is refused.
        sorgu &= " FROM " & YF & "ambar WHERE (a_id <> 1)"
        RSec = SQL_TABLO(YBAG, sorgu, "veri", False, False, False)
        If NULN(RSec, 0, "ADET") > 0 Then
            ANAHTAR = True
            SetText(SatNo() & " Devrin Yapılacağı Yeni Firmada Tanımlı Depo Kayıtları Var")
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Kontrol("stok", "Stok")
        Kontrol("avukat", "Avukat")
        Kontrol("banka", "Banka")
        Kontrol("bolum", "Bölüm")
        Kontrol("bordro", "Çek Senet Bordro")
        Kontrol("kasa", "Kasa")
        Kontrol("muhpln", "Musasebe")
        Kontrol("personel", "Personel")
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If ANAHTAR = True Then
            SORU("Uyarı", "Devir Yapmak için seçilen yeni şirket uygun değil. Devir Raporunu inceleyiniz.", "T")
            Ttextbox1.Focus()
            Exit Sub
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If SORU("Uyarı", "Devir İşlemine Başlanacaktır. Onaylıyormusunuz ? " & vbNewLine & "YENİ ŞİRKET ÜZERİNDE OLUNUZ.", "HE") = XL_Hayir Then
            Ttextbox1.Focus()
            Exit Sub
        End If

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Label11.Text = TTAR.TAR & " " & TTAR.SAAT
        Label12.Text = ""
        Label15.Text = ""
        ' Called with numeric firm ids taken by Val from the same id slice of the item text,
        ' without the three-digit padding. It runs on the UI thread before the worker starts.
        Aktarim_F_Yetki("tbl_userfrm", CInt(Val(Trim(Mid(ComboBox1.Text, 91, 10)))), CInt(Val(Trim(Mid(ComboBox2.Text, 91, 10)))))
        FARE(Me, 1)
        ' Dev_Tar and the two price indexes are copied from the controls here, so the worker reads
        ' these fields rather than the date box and combos.
        Dev_Tar = Ttextbox1.TextBox1.Text
        Gfiyatindex = ComboBox4.SelectedIndex
        Cfiyatindex = ComboBox3.SelectedIndex
        Dim iplikac As System.Threading.Thread
        ' Devir_Basla runs on its own thread, so this handler returns at once. The worker
        ' re-enables the buttons when it finishes.
        iplikac = New System.Threading.Thread(AddressOf Devir_Basla)
        iplikac.Start()

    End Sub
    ''' <summary>
    ''' Fills the source firm list from tbl_firma on the connection picked in ComboBox5. Choosing
    ''' another server clears and reloads ComboBox1, so the previous firm choice is lost.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim sorgu, f1, f2, f3 As String
        Dim RSec As DataTable
        Dim IND As Long = 0
        sorgu = ""
        sorgu = "SELECT a_kod, a_adi, a_id"
        sorgu &= " FROM tbl_firma"
        RSec = SQL_TABLO(BAG_LISTE(ComboBox5.SelectedIndex + 1, 2), sorgu, "firma", False, False, False)
        ComboBox1.Items.Clear()
        f1 = ""                             'kod
        f2 = ""                             'ad
        f3 = ""
        For IND = 0 To RSec.Rows.Count - 1
            f1 = NULA(RSec, IND, "a_kod")       'kod
            f2 = NULA(RSec, IND, "a_adi")       'ad
            f3 = NULA(RSec, IND, "a_id")
            ' Widths 10, 80 and 10 place the id at character 91, which Button1_Click reads with
            ' Mid(..., 91, 10). Changing a width here breaks that offset.
            f1 = Yasla(f1, 10, "SOL")
            f2 = Yasla(f2, 80, "SOL")
            f3 = Yasla(f3, 10, "SOL")
            ComboBox1.Items.Add(f1 & f2 & f3)
        Next IND
    End Sub

    ''' <summary>
    ''' Same as the ComboBox5 handler, but for the target connection and ComboBox2.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        Dim sorgu, f1, f2, f3 As String
        Dim RSec As DataTable
        Dim IND As Long = 0
        sorgu = ""
        sorgu = "SELECT a_kod, a_adi, a_id"
        sorgu &= " FROM tbl_firma"
        RSec = SQL_TABLO(BAG_LISTE(ComboBox6.SelectedIndex + 1, 2), sorgu, "firma", False, False, False)
        ComboBox2.Items.Clear()
        f1 = ""                             'kod
        f2 = ""                             'ad
        f3 = ""
        For IND = 0 To RSec.Rows.Count - 1
            f1 = NULA(RSec, IND, "a_kod")       'kod
            f2 = NULA(RSec, IND, "a_adi")       'ad
            f3 = NULA(RSec, IND, "a_id")
            f1 = Yasla(f1, 10, "SOL")
            f2 = Yasla(f2, 80, "SOL")
            f3 = Yasla(f3, 10, "SOL")
            ComboBox2.Items.Add(f1 & f2 & f3)
        Next IND
    End Sub

    ''' <summary>
    ''' Runs on the worker thread started by Button1_Click and reads the connection and prefix
    ''' fields set there. It locks the form, copies tables in a fixed sequence, runs the balance and
    ''' module carry-overs, then unlocks the form and reports elapsed hours. None of the calls here
    ''' has its return value checked, so the sequence always runs to the end.
    ''' </summary>
    Public Sub Devir_Basla()
        Dim sorgu As String = ""

        ' The buttons and the settings panel stay disabled for the whole run, so a second run
        ' cannot be started while this thread works.
        N_Enabled(Button1, False)
        N_Enabled(Button2, False)
        N_Visibled(PictureBox3, True)
        N_Enabled(Panel1, False)
        '++++++++++++++++++++++++++++++++++++
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        Aktarim("ambar", " Depo ")
        Aktarim("avukat", " Avukat ")
        Aktarim_Ident("bankakart", " Banka Kartları ")
        Aktarim_Ident("bankasube", " Banka Şube Kartları ")
        Aktarim("banka", " Banka Hesapları ")
        Aktarim("bankageriodeme", " Banka Geri Ödeme Oranları ")
        Aktarim("bankatakor", " Banka Komisyon ")
        Aktarim("bnk_kredimas", " Banka Kredi Master ")
        Aktarim("bnk_kredidet", " Banka Kredi Detay ")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        Aktarim("bnkbordro", " Banka Bordroları ")
        Aktarim("bnkbordrodetay", " Banka Bordro Satırları ")
        Aktarim("bolum", " Bölümler ")
        Aktarim("calisan", " Cari->Personel ")
        Aktarim("carbanka", " Cari->Banka ")
        Aktarim("cari_adres", " Cari->Adres ")
        Aktarim("cari", " Cari ")
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        SetText2("Cari Görüşmeler Devri ")
        SetText(SatNo() & " Cari Görüşmeler Devri Başlıyor...")
        CariTelefon_Aktar()
        SetText(SatNo() & " Cari Görüşmeler Devri Tamamlandı.")
        '+++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("İş Ajandası Devri ")
        SetText(SatNo() & " İş Ajandası Devri Başlıyor...")
        IsAjandasi_Aktar()
        SetText(SatNo() & " İş Ajandası Devri Tamamlandı.")
        '+++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Cari Puan Devri ")
        SetText(SatNo() & " Cari Puan Devri Başlıyor...")
        CariPuan_Aktar()
        SetText(SatNo() & " Cari Puan Devri Tamamlandı.")
        '+++++++++++++++++++++++++++++++++++++++++++++++++

        Aktarim("cari_grp1", " Cari Grup 1 ")
        Aktarim("cari_grp2", " Cari Grup 2 ")
        Aktarim("cari_grp3", " Cari Grup 3 ")
        Aktarim("cari_grp4", " Cari Grup 4 ")
        Aktarim("cari_g1", " Cari Hiyerarşik Grup 1 ")
        Aktarim("cari_g2", " Cari Hiyerarşik Grup 2 ")
        Aktarim("cari_g3", " Cari Hiyerarşik Grup 3 ")
        Aktarim("cari_g4", " Cari Hiyerarşik Grup 4 ")
        Aktarim("cari_g0", " Cari Kart Hiyerarşik Grup Bilgi ")
        Aktarim("carihg", " Cari Hesap Grup ")
        Aktarim("cariht", " Cari Hesap Tür ")
        Aktarim("crm1", " Cari CRM Tanım ")
        Aktarim("faturatur", " Fatura Tür ")
        Aktarim("fisdiz", " Evrak Tasarım ")
        Aktarim("flisted", " Fiyat Listesi Detay ")
        Aktarim("flistem", " Fiyat Listesi Ana ")
        Aktarim("fiyatrota", " Fiyat Rota Tanımları")
        Aktarim("gorev", " Personel Görev ")
        Aktarim("harekettur", " Fatura Hareket Tür ")
        Aktarim("IS_AMBSEK", " Ambalaj Şekli ")
        Aktarim("IS_NAKSEK", " Nakliye Şekli ")
        Aktarim("IS_ODESEKIL", " Ödeme Şekli ")
        Aktarim("IS_SEVTES", " Sevk Teslim ")

        Aktarim("icra", " İcra Kartları ")
        Aktarim("iddep", " İşletme Defteri  Departman ")
        Aktarim("idsinif", "  İşletme Sınıf  ")
        Aktarim("KARTOTEKS", " Kartotek ")
        Aktarim("kasa", " Kasa ")
        Aktarim("kdvbeyan", " Kdv Beyanname ")
        Aktarim("kimlik", "  Cari->Kimlik  ")

        Aktarim("maliformul", " Mali Formül ")
        Aktarim("maliformulbil", " Mali Formül Bilgisi ")
        Aktarim("malitablo", " Mali Tablo ")
        Aktarim("malitablobil", " Mali Tablo Bilgisi ")

        Aktarim("malitablomas", " Mali Tablo Ana ")
        Aktarim("malitablomasbil", " Mali Tablo Ana Bilgisi ")
        Aktarim("marka", " Marka Tanımları ")
        Aktarim("model", " Model Tanımları ")
        Aktarim("masmer", " Masraf Merkezleri ")

        Aktarim("masyer", " Masraf Yerleri ")
        Aktarim("maxid", " Kart Sayaçları ")
        Aktarim("mesajsablon", " Mesaj Şablonu ")
        Aktarim("mesajtip", " Mesaj Tipi ")
        Aktarim("meslek", " Personel Meslek ")
        Aktarim("muhkdv", " Muhasebe Kdv Tanımları ")
        Aktarim("muhpln", " Muhasebe Hesap Planı ")
        Aktarim("odepln", " Ödeme Planı ")
        Aktarim("odeplnsat", " Ödeme Planı Satırları ")
        Aktarim("odetur", " Ödeme Türleri ")
        Aktarim("ondeger", " Öndeğer Tanımları ")
        Aktarim("otv", " Ötv Tanımları ")
        Aktarim("ozelgun", "  Özel Gün ")
        Aktarim("ozelguntan", "  Özel Gün Tanımları ")

        Aktarim("personel", " Personel ")
        Aktarim("psablon", " Puantaj Şablonu ")
        Aktarim("PuantajGrup", " Personel Grup ")
        Aktarim("PuantajVardiya", " Çalışma Süre ")

        Aktarim("stok", " Stok ")
        Aktarim("stok_adlari", " Stok Adları ")
        Aktarim("stokbrm", " Stok Birim ")
        Aktarim("stokdeg", " Stok Depo Miktar ")
        Aktarim("stoklot", " Stok Barkod ")
        Aktarim("stokparti", "  Stok Lot/Barkodlar ")
        Aktarim("stoksoru", " Sorulan Ürünler ")
        Aktarim("stoktur", "  Stok Tür ")
        Aktarim("stoktur1", "  Stok Tür 1 ")
        Aktarim("stoktur2", "  Stok Tür 2 ")
        Aktarim("stoktur3", "  Stok Tür 3 ")
        Aktarim("Alternatifstok", " Alternatif Stok  ")

        ' This block of stock definition tables is copied with AktarimIDD instead of Aktarim.
        AktarimIDD("stokfiypro", " Stok Fiyat Protokol ")

        AktarimIDD("stokrenk", " Renk Tanım ")
        AktarimIDD("stokbeden", " Benden Tanım ")
        AktarimIDD("stokkavala", " Kavala Tanım ")
        AktarimIDD("stok_asortimas", " Asorti Tanım ")
        AktarimIDD("stok_asortidet", " Asorti Detay ")
        Aktarim("stokrenkler", " Stok Renk ")
        '+++++++++++++++++++++++++++++++++++++++++++++++++

        Aktarim("stokgrup5", "  Stok Grup 5 ")
        Aktarim("stokgrup6", "  Stok Grup 6 ")
        Aktarim("fisdizmas", "  Matbu Evrak Tasarımları ")
        Aktarim("fisdizdet", "  Matbu Evrak Tasarım Detayları ")

        AktarimIDD("muhentsabl", " Muhasebe Entegrasyon Şablonları  ")
        AktarimIDD("ZorunluAlanlar", "  Cari / Stok Zorunlu Alanlar ")

        Aktarim("hk_adlar", " Haraket Özel Kod Adları   ")
        Aktarim("hk_ad1", " 1. Haraket Ozel Kodları ")
        Aktarim("hk_ad2", " 2. Haraket Ozel Kodları  ")
        Aktarim("hk_ad3", " 3. Haraket Ozel Kodları  ")
        Aktarim("hk_ad4", " 4. Haraket Ozel Kodları  ")
        Aktarim("hk_ad5", " 5. Haraket Ozel Kodları  ")
        Aktarim("hk_ad6", " 6. Haraket Ozel Kodları  ")
        Aktarim("sube", " İşletme Şubeleri ")
        Aktarim("sube_kasa", " Şube Kasa Bağlantıları ")
        Aktarim("sube_banka", " Şube Banka Bağlantıları ")
        Aktarim("sube_depo", " Şube Depo Bağlantıları ")
        Aktarim("sube_kul", " Şube Kullanıcı Bağlantıları ")
        Aktarim("sube_per", " Şube Personel Bağlantıları ")
        Aktarim("subeozel", " Şube Özellik ")
        Aktarim("Tekdur", " Teklif Durum ")

        Aktarim("ODEME_YERI", " Çek/Senet Ödeme Yer  ")

        Aktarim("Tekozdet", " Teklif Özellik Detayı ")
        Aktarim("Tekozmas", " Teklif Özellik Ana ")
        Aktarim("urdal", " Üretim Ağacı ")
        ' AktarimMD, defined above, empties each of these target tables and copies every row from
        ' the period-prefixed source table.
        AktarimMD("uagacdet", " Üretim Ağaç Dalları ")
        AktarimMD("uagacmas", " Üretim Ağaçları ")

        Aktarim("yayinevi", " Yayın Evi ")
        Aktarim("yazar", " Yazar ")

        ' The module and balance carry-overs start here, after all the card and definition tables
        ' have been copied.
        SetText2("E-Fatura Devri")
        SetText(SatNo() & " E-Fatura Devri Başlıyor...")
        EFatura_Devri()
        SetText(SatNo() & "E-Fatura Devri Tamamlandı.")

        ' Progress checkboxes are ticked through N_Checked as each stage ends; CheckBox8 and
        ' CheckBox10 are ticked by more than one stage.
        N_Checked(CheckBox1, True)

        SetText2(" Personel HakEdiş ve Ödeme Devri")
        SetText(SatNo() & " Personel HakEdiş ve Ödeme Devri Başlıyor...")
        Personel_HakOdeme_Devri()
        SetText(SatNo() & "  Personel HakEdiş ve Ödeme Devri Tamamlandı.")
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Stok Miktar Devri")
        SetText(SatNo() & " Stok Miktar Devri Başlıyor...")
        Stok_Devir_Fisi()
        SetText(SatNo() & " Stok Miktar Devri Tamamlandı.")
        N_Checked(CheckBox2, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Kasa Bakiye Devri ")
        SetText(SatNo() & " Kasa Bakiye Devri Başlıyor...")
        Kasa_Devir_Fisi()
        SetText(SatNo() & " Kasa Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox3, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Banka Bakiye Devri")
        SetText(SatNo() & " Banka Bakiye Devri Başlıyor...")
        Banka_Devir_Fisi()
        SetText(SatNo() & " Banka Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox4, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Cari Bakiye Devri")
        SetText(SatNo() & " Cari Bakiye Devri Başlıyor...")
        Cari_Devir_Fisi()
        SetText(SatNo() & " Cari Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox5, True)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        sorgu = ""
        ' Branch ids of 0 in the target nakitgc table become NULL. This runs after Cari_Devir_Fisi
        ' and before Fatura_Devir.
        sorgu = "UPDATE " & YFd & "nakitgc  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Fatura/İrsaliye Bakiye Devri")
        SetText(SatNo() & " Fatura/İrsaliye Bakiye Devri Başlıyor...")
        Fatura_Devir()
        SetText(SatNo() & " Fatura/İrsaliye Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox6, True)

        sorgu = ""
        ' After Fatura_Devir, zero a_sube_id values in the three stock movement detail tables
        ' become NULL.
        sorgu = "UPDATE " & YFd & "stkhdet  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        sorgu = ""
        sorgu = "UPDATE " & YFd & "stkcdet  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        sorgu = ""
        sorgu = "UPDATE " & YFd & "stkgdet  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        sorgu = ""
        ' The same zero-to-NULL step for a_refsira in the same three tables.
        sorgu = "UPDATE " & YFd & "stkhdet  "
        sorgu &= " SET "
        sorgu &= " a_refsira  = NULL  "
        sorgu &= " WHERE a_refsira=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        sorgu = ""
        sorgu = "UPDATE " & YFd & "stkcdet  "
        sorgu &= " SET "
        sorgu &= " a_refsira  =NULL  "
        sorgu &= " WHERE a_refsira=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        sorgu = ""
        sorgu = "UPDATE " & YFd & "stkgdet  "
        sorgu &= " SET "
        sorgu &= " a_refsira  =NULL  "
        sorgu &= " WHERE a_refsira=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If


        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        SetText2("Fatura Kapat")
        SetText(SatNo() & " Fatura Kapat Devri Başlıyor...")
        FaturaKapat_Devir()
        SetText(SatNo() & " Fatura Kapat Devri Tamamlandı.")

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Muhasebe Bakiye")
        SetText(SatNo() & " Muhasebe Bakiye Devri Başlıyor...")
        Muhasebe_Devir()
        SetText(SatNo() & " Muhasebe Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox7, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Çek/Senet Bakiye Devri")
        SetText(SatNo() & " Çek/Senet Bakiye Devri Başlıyor...")
        CekSenet_Devir()
        SetText(SatNo() & " Çek/Senet Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox8, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Yeni Çek/Senet Bakiye Devri")
        SetText(SatNo() & " Yeni Çek/Senet Bakiye Devri Başlıyor...")
        Yeni_CekSenet_DevirX()
        SetText(SatNo() & " Yeni Çek/Senet Bakiye Devri Tamamlandı.")
        N_Checked(CheckBox8, True)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Kredi / Taksit Modül Devri")
        SetText(SatNo() & " Kredi / Taksit Modül Devri Başlıyor...")
        Cari_Devir_Kredi()
        SetText(SatNo() & " Kredi / Taksit Modül Devri Tamamlandı.")
        N_Checked(CheckBox9, True)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Sipariş Modül Devri")
        SetText(SatNo() & " Sipariş Modül Devri Başlıyor...")
        Siparis_Devir()
        SetText(SatNo() & " Sipariş Modül Devri Tamamlandı.")
        N_Checked(CheckBox10, True)

        sorgu = ""
        ' After Siparis_Devir, zero branch ids and zero a_refsira values in sipdet become NULL.
        sorgu = "UPDATE " & YFd & "sipdet  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If


        sorgu = ""
        sorgu = "UPDATE " & YFd & "sipdet  "
        sorgu &= " SET "
        sorgu &= " a_refsira  = NULL  "
        sorgu &= " WHERE a_refsira=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Teklif Modül Devri")
        SetText(SatNo() & " Teklif Modül Devri Başlıyor...")
        Teklif_Devir()
        SetText(SatNo() & " Teklif Modül Devri Tamamlandı.")
        N_Checked(CheckBox10, True)

        sorgu = ""
        ' Teklifdet is addressed with the firm prefix YF, not the period prefix YFd used for
        ' sipdet above.
        sorgu = "UPDATE " & YF & "Teklifdet  "
        sorgu &= " SET "
        sorgu &= " a_sube_id  =NULL  "
        sorgu &= " WHERE a_sube_id=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If


        sorgu = ""
        sorgu = "UPDATE " & YF & "Teklifdet  "
        sorgu &= " SET "
        sorgu &= " a_refsira  = NULL  "
        sorgu &= " WHERE a_refsira=0"
        If SQL_KOS(YBAG, sorgu, False) Then
            '++++++++++++++++++++++++++++++++++++
        End If

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Çok Amaçlı Virman Modül Devri")
        SetText(SatNo() & " Çok Amaçlı Virman Modül Devri Başlıyor...")
        Cok_Amacli_Virman()
        SetText(SatNo() & " Çok Amaçlı Virman Modül Devri Tamamlandı.")
        N_Checked(CheckBox11, True)

        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        SetText2("Ek Notlar Devri")
        SetText(SatNo() & " Ek Notlar Devri Başlıyor...")
        EkNotlar_Devir()
        SetText(SatNo() & " Ek Notlar Devri Tamamlandı.")
        N_Checked(CheckBox10, True)

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        N_Enabled(Panel1, True)


        ' The end time is written as text in the same form as the start time, so CDate can parse
        ' both.
        N_Text(Label12, TTAR.TAR & " " & TTAR.SAAT)
        ' DateDiff with DateInterval.Hour counts hour boundaries crossed, not full hours. A run
        ' from 09:50 to 10:10 shows 1, and one from 09:05 to 09:55 shows 0.
        N_Text(Label15, DateDiff(DateInterval.Hour, CDate(Label11.Text), CDate(Label12.Text)).ToString())
        N_Enabled(Button1, True)
        N_Enabled(Button2, True)
        N_Visibled(PictureBox3, False)
        FARE(Me, 0)
        SetText2("Devir İşlemi Tamamlandı")
        SORU("Bilgi", "Devir İşlemi Tamamlandı Yeni Firmada Toplamları Hesaplatınız.", "T")
    End Sub
    ''' <summary>
    ''' Copies e-invoice rows dated on or after Dev_Tar from the old firm's efaturalar table to the
    ''' new one, using the firm prefixes EF and YF. Unlike AktarimMD, it does not empty the target
    ''' table first.
    ''' </summary>
    Public Sub EFatura_Devri()
        Dim sorgu As String = ""
        Dim det_satsay As Long = 0
        Dim DefAdi As String = ""
        Dim Tablo2 As New DataTable
        Dim k As Integer = 0
        Dim I_EFATURA_KODU As String
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        I_EFATURA_KODU = ""
        ' Column names are read from the target table, and only those columns are selected from
        ' the source.
        I_EFATURA_KODU = Alan_Adlari(YBAG, YF & "efaturalar")
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        sorgu = ""
        sorgu = "SELECT "
        sorgu &= " " & I_EFATURA_KODU
        sorgu &= " FROM " & EF & "efaturalar"
        ' Dev_Tar is passed through TTAR.TR2UK before the comparison, so rows dated before the
        ' transfer date are left in the old firm.
        sorgu &= " WHERE (a_tarih >= N'" & TTAR.TR2UK(Dev_Tar) & "')"
        Tablo2 = SQL_TABLO(EBAG, sorgu, "VERI", False, False, False)
        '+++++++++++++++++++++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        For det_satsay = 0 To Tablo2.Rows.Count - 1
            ' The counter is zero-based: with 25 rows it shows 0/25 on the first row and 24/25 on
            ' the last.
            SetText2("E-Fatura Devir  :" & det_satsay & "/" & Tablo2.Rows.Count)
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim DA_1(Tablo2.Columns.Count - 1) As Bilgi_D
            transfer.Temizle(DA_1)
            '+++++++++++++++++++++++++++++++++++++++++++++++++
            For k = 0 To Tablo2.Columns.Count - 1
                DA_1(k).S_1Adi = Tablo2.Columns(k).ColumnName
                DA_1(k).S_2Tip = Tablo2.Columns(k).DataType.Name
                DA_1(k).S_3Veri = NULA(Tablo2, det_satsay, Tablo2.Columns(k).ColumnName)
            Next k
            '++++++++++++++++++++++++++++++++++++++++++++++++
            DefAdi = ""
            I_EFATURA_KODU = ""
            For k = 0 To Tablo2.Columns.Count - 1
                If I_EFATURA_KODU = "" Then
                    I_EFATURA_KODU = DA_1(k).S_1Adi
                    DefAdi = transfer.Tip_Don(DA_1(k).S_3Veri, DA_1(k).S_2Tip)
                Else
                    I_EFATURA_KODU = I_EFATURA_KODU & ", " & DA_1(k).S_1Adi
                    DefAdi = DefAdi & ", " & transfer.Tip_Don(DA_1(k).S_3Veri, DA_1(k).S_2Tip)
                End If
            Next k
            sorgu = ""
            sorgu = "INSERT INTO " & YF & "efaturalar ( "
            sorgu &= " " & I_EFATURA_KODU
            sorgu &= " )"
            sorgu &= " Values ( "
            sorgu &= " " & DefAdi
            sorgu &= " )"
            ' The If body is empty, so a failed insert leaves the loop running with the next row.
            If SQL_KOS(YBAG, sorgu, False) Then
                '++++++++++++++++++++++++++++++++++++
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Next det_satsay
        '................................................

    End Sub
End Class

''' <summary>
''' A form for viewing and editing program-wide parameters kept in tbl_parametre, where every row is
''' keyed by a_userid and a_prmid and global rows use user id -1. On load it first normalizes stored
''' yes/no values and refreshes one label. It then sets up the grid columns and calls prm_yukle,
''' which runs parametre_ver to drop a fixed set of retired codes and insert any missing defaults
''' before reading the -1 rows into the grid. Saving replaces every -1 row with the grid contents
''' and then calls Eyaz_Prm_Init(-1) again, so the stored table is the only state shared between
''' loading, seeding and saving.
''' </summary>
Public Class A_PRM

    ''' <summary>
    ''' Inserts a row only when no row with this UserId and Kod exists, so an existing parameter
    ''' keeps its current name and value and the call can be repeated safely on every load.
    ''' </summary>
    Public Function Prm_Ekle(ByVal UserId As Long, ByVal Kod As String, ByVal Adi As String, ByVal Deger As String) As Boolean
        Dim ssql As String = ""
        Dim TBL As New DataTable
        ssql = "SELECT a_userid, a_prmid  "
        ssql += " FROM tbl_parametre"
        ' Kod is escaped by doubling single quotes, so a code A'B is sent as N'A''B'. UserId is a
        ' Long and goes into the text as a plain number, and the N prefix keeps Turkish characters
        ' such as ı intact.
        ssql += " WHERE a_userid = " & UserId & " AND a_prmid = N'" & Replace(Kod, "'", "''") & "'"
        TBL = eyaz.SQL_TABLO(ssql, "T", False, False, False)
        ' A zero row count is the only case that inserts, so two calls with the same pair leave a
        ' single row.
        If TBL.Rows.Count = 0 Then
            ssql = ""
            ssql = "INSERT INTO tbl_parametre (a_userid, a_prmid, a_prmadi, a_deger)"
            ' Name and value get the same quote doubling as the code, because translated labels
            ' and defaults may contain apostrophes or non-ASCII letters.
            ssql += " VALUES (" & UserId & ", N'" & Replace(Kod, "'", "''") & "', N'" & Replace(Adi, "'", "''") & "', N'" & Replace(Deger, "'", "''") & "')"
            eyaz.SQL_KOS(ssql, False)
        End If
    End Function

    ''' <summary>
    ''' Seeds the global (-1) parameter set. prm_yukle calls it on every grid load, so any deletions
    ''' and missing defaults are applied before the grid is filled.
    ''' </summary>
    Public Sub parametre_ver()
        Dim ssql As String = ""
        ' These codes are deleted unconditionally and never re-inserted here. A value saved for
        ' any of them by the save button is removed again the next time the grid loads.
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'001'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'002'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'003'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'007'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'010'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'011'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'012'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'015'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'016'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'017'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'019'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'025'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'028'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'029'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'030'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'031'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'032'", False)
        eyaz.SQL_KOS("DELETE FROM tbl_parametre WHERE a_userid = -1 AND a_prmid = N'033'", False)

        ' Labels and Evet/Hayır values pass through Sozlukde_Bul with L_LISAN, so a row stores the
        ' text of whatever language is active when it is first inserted. Rows that already exist
        ' are not updated when the language changes, because Prm_Ekle skips them.
        Prm_Ekle(-1, "004", eyaz.Sozlukde_Bul("Fatura Yazdırma Uyarısı", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        Prm_Ekle(-1, "005", eyaz.Sozlukde_Bul("İrsaliye Yazdırma Uyarısı", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        ' Numeric defaults are stored as text, so 006 starts as the string "1000" and readers must
        ' convert it themselves.
        Prm_Ekle(-1, "006", eyaz.Sozlukde_Bul("Stok Miktar Denetimi (0) Pasif", eyaz.L_LISAN), "1000")
        Prm_Ekle(-1, "008", eyaz.Sozlukde_Bul("Çek/Senet Açıklama 0=Standart 1=Özet", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "009", eyaz.Sozlukde_Bul("Mesaj Panosu Açılışta Gösterilsin", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        Prm_Ekle(-1, "013", eyaz.Sozlukde_Bul("Alış Faturaları Ürün Tekrarı Kontrolü", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "014", eyaz.Sozlukde_Bul("Satış Faturaları Ürün Tekrarı Kontrolü", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "018", eyaz.Sozlukde_Bul("Detay Bilgilerinde Ürün kontrolü yapılacak mı?(Evet,Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        Prm_Ekle(-1, "020", eyaz.Sozlukde_Bul("Barkodlu Hızlı Satış Ekranında İmleç Nerde Dursun? Müşteri Kodu=0,Belge No=1, Stok Barkodu=2", eyaz.L_LISAN), "0")
        ' Prm_Ekle leaves an existing 020 row alone, so this UPDATE rewrites its label to the
        ' current translation on every load. The WHERE clause tests only a_prmid, so rows with
        ' code 020 under any user id are renamed, not just -1.
        ssql = "UPDATE tbl_parametre "
        ssql += " SET "
        ssql += " a_prmadi = N'" & Replace(eyaz.Sozlukde_Bul("Barkodlu Hızlı Satış Ekranında İmleç Nerde Dursun? Müşteri Kodu=0,Belge No=1, Stok Barkodu=2", eyaz.L_LISAN), "'", "''") & "'"
        ssql += " Where a_prmid = N'020'"
        eyaz.SQL_KOS(ssql, False)
        Prm_Ekle(-1, "021", eyaz.Sozlukde_Bul("Kart Arama Öndeğeri İçinde Ara = 1 ,  Baştan Ara = 0", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "022", eyaz.Sozlukde_Bul("Alış Faturası Açıklama Yansıtması  Standart = 0 , Açıklama = 1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "023", eyaz.Sozlukde_Bul("Satış Faturası Açıklama Yansıtması  Standart = 0 , Açıklama = 1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "024", eyaz.Sozlukde_Bul("Alış Satış İrsaliyeleri Yedeklenebilir mi ?  Hayır = 0 , Evet = 1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "026", eyaz.Sozlukde_Bul("Fatura Yazdırılacak Ürün Seçimi 0 = Tümü 1 = Seçilenler", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "027", eyaz.Sozlukde_Bul("KDV Yuvarlama Hesabını Devre Dışı Bırak  0 = Devrede 1 = Devredışı", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "034", eyaz.Sozlukde_Bul("Yedeklenecek Geçerli Veri Tabanı  ", eyaz.L_LISAN), "eyaz")
        Prm_Ekle(-1, "035", eyaz.Sozlukde_Bul("Barkodlu Hızlı Satışda Sürekli Giriş 1=Evet 0=Hayır  ", eyaz.L_LISAN), "1")
        Prm_Ekle(-1, "036", eyaz.Sozlukde_Bul("Stok Yardım Ekranında Grup Göster 1=Evet 0=Hayır  ", eyaz.L_LISAN), "0")
        ' The path default is a literal with a trailing backslash. It is written only when 037
        ' does not yet exist, after which the stored value wins.
        Prm_Ekle(-1, "037", eyaz.Sozlukde_Bul("Döküman Takibi Dosya Klasör Yolu", eyaz.L_LISAN), "C:\T-SET\EVRAK\")
        ' Refreshes the 037 label the same way as 020: on every load, by code only, across all
        ' user ids.
        ssql = "UPDATE tbl_parametre "
        ssql += " SET "
        ssql += " a_prmadi = N'" & Replace(eyaz.Sozlukde_Bul("Döküman Takibi Dosya Klasör Yolu", eyaz.L_LISAN), "'", "''") & "'"
        ssql += " Where a_prmid = N'037'"
        eyaz.SQL_KOS(ssql, False)
        Prm_Ekle(-1, "038", eyaz.Sozlukde_Bul("Telefon Araması Yakalanacak mı (Evet,Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "039", eyaz.Sozlukde_Bul("Veri Yedeklemesi Hatırlatma Peryodu   (0)=Pasif (Gün Sayısı)=Aktif ", eyaz.L_LISAN), "7")
        Prm_Ekle(-1, "040", eyaz.Sozlukde_Bul("İş Ajandası Açılışda Gösterilsin mi? (Evet , Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "041", eyaz.Sozlukde_Bul("Cari Hesap Listesi Risk Limit Renkli (Evet , Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "042", eyaz.Sozlukde_Bul("Stok Listesi Negatif Miktar Renkli (Evet , Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "043", eyaz.Sozlukde_Bul("Takvim Ajandası Kaç Gün İleriyi Gösterecek", eyaz.L_LISAN), "0")
        ' Each template is 13 characters long, made of 2 X, 5 Y, 5 Z and 1 C, matching the letter
        ' legend in the label. The same default is seeded for codes 044 to 047 and 049.
        Prm_Ekle(-1, "044", eyaz.Sozlukde_Bul("25 Terazi Barkodu X=Tur  Y=Barkod  Z=Miktar C=Kontrol", eyaz.L_LISAN), "XXYYYYYZZZZZC")
        Prm_Ekle(-1, "045", eyaz.Sozlukde_Bul("26 Terazi Barkodu X=Tur  Y=Barkod  Z=Miktar C=Kontrol", eyaz.L_LISAN), "XXYYYYYZZZZZC")
        Prm_Ekle(-1, "046", eyaz.Sozlukde_Bul("27 Terazi Barkodu X=Tur  Y=Barkod  Z=Miktar C=Kontrol", eyaz.L_LISAN), "XXYYYYYZZZZZC")
        Prm_Ekle(-1, "047", eyaz.Sozlukde_Bul("28 Terazi Barkodu X=Tur  Y=Barkod  Z=Miktar C=Kontrol", eyaz.L_LISAN), "XXYYYYYZZZZZC")
        Prm_Ekle(-1, "049", eyaz.Sozlukde_Bul("29 Terazi Barkodu X=Tur  Y=Barkod  Z=Miktar C=Kontrol", eyaz.L_LISAN), "XXYYYYYZZZZZC")
        Prm_Ekle(-1, "050", eyaz.Sozlukde_Bul("Satış Faturası Belge No Tekrar Kontrolü (Evet , Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        Prm_Ekle(-1, "051", eyaz.Sozlukde_Bul("Satış İrsaliyesi Belge No Tekrar Kontrolü (Evet , Hayır)", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        ' Country and city defaults are plain strings that are not passed through Sozlukde_Bul, so
        ' they are stored untranslated.
        Prm_Ekle(-1, "052", eyaz.Sozlukde_Bul("Geçerli Ülke Seçimi", eyaz.L_LISAN), "Türkiye")
        Prm_Ekle(-1, "053", eyaz.Sozlukde_Bul("Cari Yardım Ekranında Grup Göster 1=Evet 0=Hayır  ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "054", eyaz.Sozlukde_Bul("Pencere Açılışı Ekranı Kaplasın mı 1=Evet 0=Hayır  ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "055", eyaz.Sozlukde_Bul("Yedekleme Klasörü", eyaz.L_LISAN), "C:\")
        Prm_Ekle(-1, "056", eyaz.Sozlukde_Bul("Geçerli Şehir Seçimi", eyaz.L_LISAN), "Eskişehir")
        Prm_Ekle(-1, "057", eyaz.Sozlukde_Bul("Cari Risk Limitine Portföydeki Çek/Senet Dahil mi?", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Evet", eyaz.L_LISAN))
        Prm_Ekle(-1, "058", eyaz.Sozlukde_Bul("E-ticaret Modülü Aktif mi ", eyaz.L_LISAN), eyaz.Sozlukde_Bul("Hayır", eyaz.L_LISAN))
        Prm_Ekle(-1, "059", eyaz.Sozlukde_Bul("Fişlerde Birim Fiyat Kuruş Hassasiyeti", eyaz.L_LISAN), "")
        Prm_Ekle(-1, "060", eyaz.Sozlukde_Bul("Alış Faturası Onayda Maliyet Çalıştır. 1 Evet 0 Hayır", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "061", eyaz.Sozlukde_Bul("Alış Faturası Satış Fiyatı Güncelleme. 1 Evet 0 Hayır", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "062", eyaz.Sozlukde_Bul("Alış Faturası Alış Fiyatı Güncelleme. 1 Evet-İskDahil 2 Evet-İskHariç 0 Hayır", eyaz.L_LISAN), "0")
        ' The exchange-rate name default is stored verbatim and is not translated.
        Prm_Ekle(-1, "063", eyaz.Sozlukde_Bul("Kullanılacak Döviz Kur Adı", eyaz.L_LISAN), "ForexSelling")
        Prm_Ekle(-1, "064", eyaz.Sozlukde_Bul("Sorgulama Ekranındaki Durum Bilgisi. 0 Tümü , 1 Aktif , 2 Pasif", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "065", eyaz.Sozlukde_Bul("Banka Bloke Kayıtlarını Otomatik Kontrol Et , 1 Aktif , 0 Pasif", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "066", eyaz.Sozlukde_Bul("Otomatik Tevkifat Uygula , 1 Aktif , 0 Pasif", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "067", eyaz.Sozlukde_Bul("Otomatik Tevkifat Oranı % ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "068", eyaz.Sozlukde_Bul("Tevkifat Tutarını Göster/Gizle , 1 Göster , 0 Gizle", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "069", eyaz.Sozlukde_Bul("Tevkifat Alt Sınırı TL Tutar ", eyaz.L_LISAN), "700")
        Prm_Ekle(-1, "070", eyaz.Sozlukde_Bul("Çek/Senet Ciro Kontrolü   1 Aktif , 0 Pasif", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "071", eyaz.Sozlukde_Bul("Stok Yardım Ekranında En,Boy,Yükseklik Göster 1=Evet 0=Hayır  ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "075", eyaz.Sozlukde_Bul("Stok Renk / Beden / Kavala Kod-Ad Ayracı. ", eyaz.L_LISAN), "/")
        Prm_Ekle(-1, "076", eyaz.Sozlukde_Bul("Stok Renk / Beden / Kavala Barkod Üretme. 0 = Koddan  1 = Oto EAN13", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "077", eyaz.Sozlukde_Bul("Stok Yardım Penceresi Açılışta  0 = En Son Bırakılan  1 = Boş", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "078", eyaz.Sozlukde_Bul("Şube Seçim Şartı  0 = Şart Değildir. 1 = Zorunludur.", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "079", eyaz.Sozlukde_Bul("Boyutlu Stok kullanımı (En,Boy,Yük)  0 = Kullanım Dışı. 1 = Kullanımda.", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "080", eyaz.Sozlukde_Bul("Stok Renk / Beden / Kavala Barkod Ayracı. ", eyaz.L_LISAN), "")
        Prm_Ekle(-1, "081", eyaz.Sozlukde_Bul("Stok Renk / Beden / Kavala Stok Adında Rengk Kullanımı (KOD, AD) ", eyaz.L_LISAN), "KOD")
        Prm_Ekle(-1, "082", eyaz.Sozlukde_Bul("Bankalar Haftasonu Çalışır mı? (0 = Hayır , 1 =Evet ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "083", eyaz.Sozlukde_Bul("Alış Fat. Belge No Kontrolü (0=Hayır , 1=Cari, 2=Genel ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "084", eyaz.Sozlukde_Bul("Stok Barkod Kontrolü ? (0 = Hayır , 1 =Evet ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "085", eyaz.Sozlukde_Bul("Siparişin Cariye Default Yansıması ? (0 = Hayır , 1 =Evet ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "086", eyaz.Sozlukde_Bul("İrsaliye Satırı Faturadan Değiştirilsin mi ? (0 = Evet , 1 = Hayır ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "087", eyaz.Sozlukde_Bul("Web Sipariş Uyarısı ? (0 = Hayır , 1 = Evet ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "088", eyaz.Sozlukde_Bul("Çıkışta Belge Onay Kontrolü ? (0 = Evet , 1 = Hayır ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "089", eyaz.Sozlukde_Bul("Belge Numarası Takibi  (0 = Kullanıcı , 1 = Şube ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "090", eyaz.Sozlukde_Bul("Evrak Bağlantıları Tarih Kontrolü  (0 = Yapılmayacak , 1 = Yapılacak ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "091", eyaz.Sozlukde_Bul("Evrak Bağlantıları Cari Kontrolü  (0 = Yapılmayacak , 1 = Yapılacak ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "092", eyaz.Sozlukde_Bul("Otomatik Bakiye Toplamı Güncelle (CARİ)  (0 = Yapılmayacak , 1 = Yapılacak ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "093", eyaz.Sozlukde_Bul("Alınan Siparişin Sevkiyatında Stok Kontrolü (0=Yapılmayacak , 1=Uyarı, 2=Durdur ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "094", eyaz.Sozlukde_Bul("Sipariş Satırlarında Personel Seçme Zorunluluğu (0=Hayır , 1=Evet) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "095", eyaz.Sozlukde_Bul("Taksitli Satış Aylık Gecikme Faiz Oranı (0=Uygulama , 0<>Uygula) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "096", eyaz.Sozlukde_Bul("Satış Dip Fiyat Kontrolü (0=Hayır , 0<>Evet) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "097", eyaz.Sozlukde_Bul("Sipariş Onayında Miktar Kontrolü [Gün] (0=Hayır , 0<>Evet) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "098", eyaz.Sozlukde_Bul("Cari İşlem Kontrol Aktif = 1 Pasif = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "099", eyaz.Sozlukde_Bul("Otomatik Cari İstihbarat Bilgisi Aktif = 1 Pasif = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "100", eyaz.Sozlukde_Bul("Fatura Vade Tarih Hesaplaması Cari= 0 Stok = 1 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "101", eyaz.Sozlukde_Bul("Evrak Yedeklemesinde Muhasebe Kodları Aktarılması Hayır = 0 Evet = 1 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "102", eyaz.Sozlukde_Bul("Faiz Vade Fark  Stok Kodu  ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "103", eyaz.Sozlukde_Bul("Çek Girişi Banka Bilgisi Zorunluluğu Hayır=0, Evet=1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "104", eyaz.Sozlukde_Bul("Kullanıcı Stok Yetki Grup Aktif Mi? Hayır=0, Evet=1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "105", eyaz.Sozlukde_Bul("İşlem Negatif Fiyat Kontrolü ? Hayır=0, Evet=1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "106", eyaz.Sozlukde_Bul("İşlem Negatif Miktar Kontrolü ? Hayır=0, Evet=1", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "107", eyaz.Sozlukde_Bul("Evrak Yedeklemesinde Stok Fiyatlarının Aktarılması Evet = 0 Hayır = 1 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "108", eyaz.Sozlukde_Bul("Çıkışta Muhasebeye Entegre Edilsin Mi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "109", eyaz.Sozlukde_Bul("İşlem Satırlarında Stok Bilgisi Gösteri Mi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "110", eyaz.Sozlukde_Bul("Stok Satış Fiyatı Güncellenirse Ek Barkod Fiyatlarını Güncelle? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "111", eyaz.Sozlukde_Bul("Stok Yardım Ekranında Muhasebe Kodu Görüntülen mesi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "112", eyaz.Sozlukde_Bul("Hızlı Fiyat Bilgi Ekranında Muhasebe Kodu Görüntülen mesi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "113", eyaz.Sozlukde_Bul("Cari Yardım Ekranında Muhasebe Kodu Görüntülen mesi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "114", eyaz.Sozlukde_Bul("Cari/Stok Ek Alan Yetkilendir mesi? Evet = 1 Hayır = 0 ) ", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "115", eyaz.Sozlukde_Bul("Muhasebe Hesap Planı Kullanımı 0 = Standart  1 = Yapısal", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "116", eyaz.Sozlukde_Bul("Fatura İskonto Tutar Muhasebeleştirilmesi 0 = Hayır  1 = Evet", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "117", eyaz.Sozlukde_Bul("Mali Dönem Kontrolü 0 = Hayır  1 = Evet", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "118", eyaz.Sozlukde_Bul("Satış Fat/Irs Miktar Kontrolü 0 = Mümkün  1 = Durdur 2 = Uyar", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "119", eyaz.Sozlukde_Bul("Son Alış Fiyat Kontrolü 0 = Hayır  1 = Evet", eyaz.L_LISAN), "0")
        Prm_Ekle(-1, "120", eyaz.Sozlukde_Bul("Satış Faturası Birim Fiyat 0 (Sıfır) Kontrolü 0 = Hayır  1 = Evet", eyaz.L_LISAN), "0")
        ' The default comes from RAP_YOL as it stands when 121 is first inserted. Later saves of
        ' 121 are also passed to genel.RaporYoluRaServerKaydet by the save button.
        Prm_Ekle(-1, "121", eyaz.Sozlukde_Bul("Rapor Yolu", eyaz.L_LISAN), RAP_YOL)
        Prm_Ekle(-1, "122", eyaz.Sozlukde_Bul("Alınan Siparişlerde kurları otomatik güncelle öndeğeri seçili gelsin 0 = Hayır  1 = Evet", eyaz.L_LISAN), "0")
        ' Ends the seeding. Codes absent from both this list and the delete list are neither
        ' created nor removed, so they keep whatever the table already holds.
        Prm_Ekle(-1, "123", eyaz.Sozlukde_Bul("Cari Hesap T.C. Kimlik Numarası Kontrol 0 = Evet  1 = Hayır 2= Uyar", eyaz.L_LISAN), "0")
    End Sub

    ''' <summary>
    ''' Runs three direct updates before the grid is built, so the seeding and the SELECT in
    ''' prm_yukle already see the normalized values and labels.
    ''' </summary>
    Private Sub A_PRM_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ssql As String = ""

        ' Uppercase EVET is rewritten to Evet for every user id, so later text comparisons against
        ' the mixed-case form match. The literal has no N prefix because both words are plain
        ' ASCII.
        ssql = "UPDATE tbl_parametre"
        ssql += " SET a_deger = 'Evet'"
        ssql += " WHERE a_deger = 'EVET'"
        eyaz.SQL_KOS(ssql, False)
        ' HAYIR/Hayır needs the N prefix because the dotless ı is not ASCII. Like the line above,
        ' this update covers all user ids.
        ssql = "UPDATE tbl_parametre"
        ssql += " SET a_deger = N'Hayır'"
        ssql += " WHERE a_deger = N'HAYIR'"
        eyaz.SQL_KOS(ssql, False)
        ' Refreshes the label of 062 on every load, so its wording follows the current language
        ' even though Prm_Ekle will not touch the existing row.
        ssql = "UPDATE tbl_parametre"
        ssql += " SET a_prmadi = N'" & Replace(eyaz.Sozlukde_Bul("Alış Faturası Alış Fiyatı Güncelleme. 1 Evet-İskDahil 2 Evet-İskHariç 0 Hayır", eyaz.L_LISAN), "'", "''") & "'"
        ssql += " WHERE a_prmid = N'062'"
        eyaz.SQL_KOS(ssql, False)

        ' Columns are defined with field names a_prmid, a_prmadi and a_deger, which match the
        ' SELECT in prm_yukle, before that method assigns the DataSource.
        dg1_init()
        prm_yukle()
        ' Called after prm_yukle has seeded and loaded the -1 rows, with the same user id that the
        ' rest of this form uses.
        eyaz.Eyaz_Prm_Init(-1)
        eyaz.Lisan_Yukle("T-SET", Me)
        XGrid1.GridView1.ViewCaption = eyaz.Sozlukde_Bul("Program Parametre Listesi", eyaz.L_LISAN)
    End Sub

    ''' <summary>
    ''' Reloads the grid. It seeds first through parametre_ver, so calling this method alone always
    ''' applies the deletions and inserts the defaults.
    ''' </summary>
    Public Sub prm_yukle()
        Dim SSQL As String = ""
        Dim TBL As DataTable
        parametre_ver()
        SSQL = ""
        SSQL = "SELECT a_prmid, a_prmadi, a_deger"
        SSQL += " FROM tbl_parametre "
        SSQL += " WHERE(a_userid = -1)"
        ' Codes are zero-padded three-digit strings, so text ordering matches numeric ordering:
        ' "099" sorts before "100".
        SSQL += " ORDER BY a_prmid"
        eyaz.FARE(Me, 1)
        ' The returned table becomes the grid source directly, so edits made in the grid are read
        ' back by the save button row by row.
        TBL = eyaz.SQL_TABLO(SSQL, "parametre", False, True, False)
        XGrid1.DataSource = TBL
        eyaz.FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Builds three bold Arial 10 columns. They differ only in index, caption, bound field, width
    ''' and the tenth argument, which is False only for the a_deger column.
    ''' </summary>
    Public Sub dg1_init()
        Dim XOzl As Font = New Font("Arial", 10, FontStyle.Bold)
        XGrid1.X_Kolon_Ekle("T", 0, "Kodu", "a_prmid", 100, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, XOzl)
        XGrid1.X_Kolon_Ekle("T", 1, "Adı", "a_prmadi", 500, 20, "", "", 0, True, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, XOzl)
        XGrid1.X_Kolon_Ekle("T", 2, "Değeri", "a_deger", 200, 20, "", "", 0, False, True, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.DimGray, DataGridViewColumnSortMode.NotSortable, XOzl)
        XGrid1.X_Tasarim_Yukle()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Tag is set to "1" before the form is disposed. Nothing in this class reads it
        ' afterwards.
        Button2.Tag = "1"
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Saves by full replacement: every -1 row is deleted, then each grid row with a non-blank code
    ''' is inserted again.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim ssql As String = ""
        Dim TBL As New DataTable
        Dim I As Long = 0
        ' The column filter is cleared first so that RowCount covers every row. Rows hidden by a
        ' filter would otherwise be deleted below and never re-inserted.
        XGrid1.GridView1.ClearColumnsFilter()
        ssql = ""
        ' Removes all global rows, including ones not present in the grid. After the loop, the
        ' table holds exactly the grid rows that have a code.
        ssql = "DELETE FROM tbl_parametre"
        ssql += " WHERE(a_userid = -1)"
        eyaz.SQL_KOS(ssql, False)
        For I = 0 To XGrid1.RowCount - 1
            ' Rows whose code cell is blank, such as an untouched new row, are skipped, so they
            ' are not stored.
            If eyaz.NULA(XGrid1, I, "a_prmid") <> "" Then
                ssql = ""
                ssql = "INSERT INTO tbl_parametre (a_userid, a_prmid, a_prmadi, a_deger)"
                ' The user id is fixed at -1, and all three cell values are quote-escaped the same
                ' way as in Prm_Ekle.
                ssql += " VALUES (-1, N'" & Replace(eyaz.NULA(XGrid1, I, "a_prmid"), "'", "''") & "', N'" & Replace(eyaz.NULA(XGrid1, I, "a_prmadi"), "'", "''") & "', N'" & Replace(eyaz.NULA(XGrid1, I, "a_deger"), "'", "''") & "')"
                eyaz.SQL_KOS(ssql, False)
            End If
            'OZEL RAPOR YOLU EŞİTLEME
            If eyaz.NULA(XGrid1, I, "a_prmid") = "121" Then
                genel.RaporYoluRaServerKaydet(eyaz.NULA(XGrid1, I, "a_deger"))
            End If
        Next
        ' Re-run after the table has been rewritten, so it reads the values just saved rather than
        ' those present when the form loaded.
        eyaz.Eyaz_Prm_Init(-1)
        eyaz.SORU("Bilgi", "Kayıt başarıyla saklandı", "T")
    End Sub
End Class

Imports eyaz
Imports eyaz.eyazdll4
Partial Public Class rapor_karzar
    Inherits Form

    ''' <summary>
    ''' Seeds the income-statement layout with a default template. It writes group headers, account
    ''' rows, subtotal formulas with their term rows, and footnote text into malitablo and
    ''' maliformul. Then it hides the editing area and redraws the screen. It runs only when no
    ''' type-1 row with a_id 0 exists.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim Sorgu As String = ""
        ' Both values are concatenated straight into the SQL text as numbers. Their string form is
        ' what lands in a_id and a_sira.
        Dim TID As Double = 0, AID As Double = 0
        Dim DT As New DataTable

        'OZEL TBM'YE GORE FORMATTA ILAVE TANIMLARI BASLATILIYOR.
        Sorgu = ""
        ' Only the existence check reads data. Everything after it only inserts rows.
        Sorgu = "SELECT a_tur, a_id"
        ' All statements put KUL.tfrm in front of the table name, so the template goes into the
        ' tables for whichever prefix is current.
        Sorgu += " FROM " & KUL.tfrm & "malitablo"
        ' An existing template is detected only by a type-1 row whose a_id is 0. Every row below
        ' is written with a_tur 1 and an a_id taken from TSAY.MAX_malitablo(1), so this check only
        ' blocks a second run if some of those rows gets a_id 0.
        Sorgu += " WHERE a_tur = 1 AND a_id = 0"
        DT = SQL_TABLO(Sorgu, "T", False, False, False)
        ' Any matching row, even one, stops the whole routine before anything is written. The user
        ' only sees the message, and the screen is not refreshed.
        If DT.Rows.Count <> 0 Then
            SORU("Dikkat", "Kayıt Bulundu.!!", "T")
            Exit Sub
        End If
        ' The return value of SORU is ignored here, so seeding goes ahead whatever this message
        ' shows.
        SORU("Dikkat", "Varsayılan Değerler Sadece Ön Bilgi İçin Verilir.Resmi bir Geçerliliği Yoktur.", "T")
        ' FARE(Me, 1) is paired with FARE(Me, 0) after the last insert. Nothing here is inside
        ' Try/Finally, so an exception in between skips the second call.
        FARE(Me, 1)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP
        Sorgu = ""
        ' Every malitablo row in this routine is written with a_tur 1, whatever the TUR note above
        ' it says. The level of a row shows only in a_kod ('01' group, '01.1' child, '02.9'
        ' subtotal, 'z..' footnote) and in a_hestur ('Grup', 'Hesap', 'Formül', 'Açıklama'). The
        ' label's leading spaces give the indent: two for groups, five for accounts, a long run
        ' for subtotals.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '01', '  A- BRÜT SATIŞLAR', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
        ' Each SQL_KOS sends one statement on its own. The next TSAY.MAX_malitablo(1) call is made
        ' only after this insert.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' Account rows name the account to read in a_hesid. Income accounts use 'Alacak', while
        ' deduction and expense accounts below use 'Bakiye'.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '01.1', '     1. Yurtiçi Satışlar', 0, 0, 'Hesap', 'Alacak', 600, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '01.2', '     2. Yurtdışı Satışlar', 0, 0, 'Hesap', 'Alacak', 601, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '01.3', '     3. Diğer Gelirler', 0, 0, 'Hesap', 'Alacak', 602, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '02', '  B- SATIŞ İNDİRİMLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' The '(-)' in the label is text only. The subtraction happens through the '-P02' terms in
        ' the formulas, so this row stores the account the same way as any other 'Bakiye' row.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '02.1', '     1. Satıştan İadeler (-)', 0, 0, 'Hesap', 'Bakiye', 610, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '02.2', '     2. Satış İskontoları (-)', 0, 0, 'Hesap', 'Bakiye', 611, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '02.3', '     3. Diğer İndirimler (-)', 0, 0, 'Hesap', 'Bakiye', 612, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        ' Net sales is coded '02.9', under group 02, and no group uses '03'. Example: P01 = 1000
        ' and P02 = 100 give 900.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        'A- BRUT SATISLAR
        'B- SATIS INDIRIMLERI
        'C- NET SATIS
        Sorgu += " VALUES (0, " & TID & ", 1, '02.9', '                           C- NET SATIŞLAR', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02')"
        SQL_KOS(Sorgu)
        ' AID is read after the formula row is inserted and again before every term. If one value
        ' were reused, all terms of a formula would share one a_sira.
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        ' Each formula is stored twice. It is kept as text in a_formul ('P01-P02') and as one
        ' maliformul row per term, with a_islid holding the group code and a_isltur the sign. The
        ' terms are written in the same order as the text. When editing a formula, change both
        ' forms together so they stay identical.
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' TID is not read again between the terms of one formula. Every maliformul row for the net
        ' sales line must carry the a_id of that formula row, so TID may only be refreshed after
        ' the last term is written.
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '02', '-')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '04', '  D- SATIŞLARIN MALİYETİ (-)', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '04.1', '     1. Satılan Mamuller Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 620, ' ')"
        ' Cost-of-sales accounts are read as 'Bakiye' and subtracted through P04. Leave the sign
        ' out of the row itself, or the amount would be subtracted twice.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '04.2', '     2. Satılan Ticari Mallar Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 621, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '04.3', '     3. Satılan Hizmet Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 622, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '04.4', '     4. Diğer Satışların Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 623, ' ')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        'A- BRUT SATISLAR
        'B- SATIS INDIRIMLERI
        'C- NET SATIS
        'D- SATISLARIN MALIYETI
        'BRUT SATIS KARI VEYA ZARARI
        Sorgu += " VALUES (0, " & TID & ", 1, '04.9', '                           BRÜT SATIŞ KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04')"
        SQL_KOS(Sorgu)
        ' Gross profit is rebuilt from the groups (P01-P02-P04), not taken from the net sales row.
        ' Example: 1000 - 100 - 500 = 400.
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '02', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '04', '-')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '05', '  E- FAALİYET GİDERLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Groups 05 through 10 write an empty a_formul, while the earlier rows write a single
        ' space.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '05.1', '     1. Araştırma ve Geliştirme Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 630, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '05.2', '     2. Pazarlama, Satış ve Dağıtım Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 631, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '05.3', '     3. Genel Yönetim Giderleri (-) ', 0, 0, 'Hesap', 'Bakiye', 632, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP GRUP SIRASI
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06', '  F- DİĞER FAALİYETLERDEN OLAĞAN GELİR VEYA KARLAR', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Group 06 has no subtotal of its own. Its amount only enters through the '+P06' terms of
        ' the '08.9', '10.9' and '12.' formulas.
        SQL_KOS(Sorgu)

        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        ' This formula is inserted after the '06' group header, but its code '05.9' files it under
        ' group 05. TID is fetched fresh just above, so its four terms link to this row and not to
        ' the '06' header. Example: 400 - 150 = 250.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        'A- BRUT SATISLAR
        'B- SATIS INDIRIMLERI
        'C- NET SATIS
        'D- SATISLARIN MALIYETI
        'BRUT SATIS KARI VEYA ZARARI
        'E-FAALIYET GIDERLERI
        'FAALIYET KARI YA DA ZARARI
        Sorgu += " VALUES (0, " & TID & ", 1, '05.9', '                           FAALİYET KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04-P05')"
        SQL_KOS(Sorgu)
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ",  1,'02', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ",  1,'04', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ",  1,'05', '-')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.1', '     1. İştiraklerden Temettü Gelirleri', 0, 0, 'Hesap', 'Alacak', 640, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.2', '     2. Bağlı Ortaklıklardan Temettü Gelirleri', 0, 0, 'Hesap', 'Alacak', 641, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.3', '     3. Faiz Gelirleri', 0, 0, 'Hesap', 'Alacak', 642, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.4', '     4. Komisyon Gelirleri', 0, 0, 'Hesap', 'Alacak', 643, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.5', '     5. Konusu Kalmayan Karşılıklar', 0, 0, 'Hesap', 'Alacak', 644, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.6', '     6. Menkul Kıymet Satış Karları', 0, 0, 'Hesap', 'Alacak', 645, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.7', '     7. Kambiyo Karları ', 0, 0, 'Hesap', 'Alacak', 646, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.8', '     8. Reeskont Faiz Gelirleri', 0, 0, 'Hesap', 'Alacak', 647, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '06.9', '     9. Faaliyetle İlgili Diğer Gelir ve Karlar', 0, 0, 'Hesap', 'Alacak', 649, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP GRUP SIRASI
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07', '  G- DİĞER FAALİYETLERDEN GİDER VE ZARARLAR (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Group 07 enters every later subtotal with '-'.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.1', '     1. Komisyon Giderleri', 0, 0, 'Hesap', 'Bakiye', 653, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.2', '     2. Karşılık Giderleri', 0, 0, 'Hesap', 'Bakiye', 654, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.3', '     3. Menkul Kıymet Satış Zararları', 0, 0, 'Hesap', 'Bakiye', 655, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.4', '     4. Kambiyo Zararları', 0, 0, 'Hesap', 'Bakiye', 656, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.5', '     5. Reeskont Faiz Giderleri', 0, 0, 'Hesap', 'Bakiye', 657, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '07.6', '     6. Diğer Olağan Gider ve Zararlar', 0, 0, 'Hesap', 'Bakiye', 659, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP GRUP SIRASI
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '08', '  H- FİNANSMAN GİDERLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Group 08 is the last group counted in the '08.9' ordinary result.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '08.1', '     1. Kısa Vadeli Borçlanma Giderleri (-) ', 0, 0, 'Hesap', 'Bakiye', 660, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '08.2', '     2. Uzun Vadeli Borçlanma Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 661, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        ' Each later subtotal repeats every earlier term instead of pointing at the previous
        ' subtotal. A new group therefore has to be added to every formula below it, in both the
        ' text and the maliformul rows. Example: 1000 - 100 - 500 - 150 + 50 - 30 - 20 = 250.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        'A- BRUT SATISLAR
        'B- SATIS INDIRIMLERI
        'C- NET SATIS
        'D- SATISLARIN MALIYETI
        'BRUT SATIS KARI VEYA ZARARI
        'E-FAALIYET GIDERLERI
        'FAALIYET KARI YA DA ZARARI
        Sorgu += " VALUES (0, " & TID & ", 1, '08.9', '                           OLAĞAN KAR VEYA ZARAR', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04-P05+P06-P07-P08')"
        SQL_KOS(Sorgu)
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '02', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '04', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '05', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' Groups 06 and 09 hold income, so they enter with '+'. Every other group after 01 is
        ' subtracted.
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '06', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '07', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '08', '-')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP GRUP SIRASI
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '09', '  I- OLAĞANDIŞI GELİR VE KARLAR', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Group 09 first appears in the '10.9' formula.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '09.1', '     1. Önceki Dönem Gelir ve Karları', 0, 0, 'Hesap', 'Alacak', 671, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '09.2', '     2. Diğer Olağandışı Gelir ve Karlar', 0, 0, 'Hesap', 'Alacak', 679, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =1 ANA GRUP GRUP SIRASI
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '10', '  J- OLAĞANDIŞI GİDER VE ZARARLAR (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
        ' Group 10 is subtracted in the '10.9' and '12.' formulas.
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '10.1', '     1. Çalışmayan Kısım Gider ve Zararları (-)', 0, 0, 'Hesap', 'Bakiye', 680, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '10.2', '     2. Önceki Dönem Gider ve Zararlar (-)', 0, 0, 'Hesap', 'Bakiye', 681, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '10.3', '     3. Diğer Olağandışı Gider ve Zararlar (-)', 0, 0, 'Hesap', 'Bakiye', 689, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        ' Extends the ordinary result with P09 added and P10 subtracted. Example: 250 + 40 - 10 =
        ' 280.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        'A- BRUT SATISLAR
        'B- SATIS INDIRIMLERI
        'C- NET SATIS
        'D- SATISLARIN MALIYETI
        'BRUT SATIS KARI VEYA ZARARI
        'E-FAALIYET GIDERLERI
        'FAALIYET KARI YA DA ZARARI
        Sorgu += " VALUES (0, " & TID & ", 1, '10.9', '                           DÖNEM KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02-P04-P05+P06-P07-P08+P09-P10')"
        SQL_KOS(Sorgu)
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '02', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '04', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '05', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '06', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '07', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '08', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' The '+' for group 09 matches the '+P09' in this row's a_formul text.
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '09', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '10', '-')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' K is written as a single 'Hesap' row coded '11' that reads one account directly, with no
        ' group header or child rows. The final formula's P11 term and its maliformul '11' row
        ' point at this code.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, '11', '  K- DÖNEM KARI VERGİ VE DİĞER YASAL YÜKÜMLÜLÜK KARŞILIKLARI (-)', 0, 0, 'Hesap', 'Bakiye', 691, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =4 FORMUL
        Sorgu = ""
        ' The code is '12.', with a trailing dot, and no row with code '12' exists. Example: 280 -
        ' 70 = 210.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        'KENDI'NE AIT DON TUTARI
        Sorgu += " VALUES (0, " & TID & ", 1, '12.', '                           DÖNEM NET KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02-P04-P05+P06-P07-P08+P09-P10-P11')"
        SQL_KOS(Sorgu)
        AID = TSAY.MAX_malitablo_for(1)
        'ILK SATIR TANIMLAMASI
        'FORMUL TUR=4 DEGER TUR=1 ANA GRUP
        'MID>SIRA NO
        'MALITABLO DAKI TID NUMARASI
        'TID>ONLENDI IKINCI FORMUL TABLOSU MALITABLO
        'ID>ORADAKI TANIMLI VERI (FORMUL TABLOSU'NDA OLUSTURDUGU ID)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        'maliformul OZEL FORMULDE KULLANACAGIMIZ ALANLAR
        'KENDI SIRA NO
        'TABLODAKI KENDI ID
        'ONCEKI TABLO ID (ISLEM YAPILACAK KENDI TABLOSUNUN ISLEM YAPILACAK KENDI SIRA NUMARASI)
        'ISLEM BILGISI 1.ALAN
        'ISLEM BILGISI 2 .ALAN
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '01', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '02', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '04', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '05', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '06', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '07', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '08', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '09', '+')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '10', '-')"
        SQL_KOS(Sorgu)
        '
        AID = TSAY.MAX_malitablo_for(1)
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "maliformul"
        Sorgu += " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
        ' This is the only term that points at a 'Hesap' row instead of a 'Grup' header.
        Sorgu += " VALUES (" & AID & ", 0, " & TID & ", 1, '11', '-')"
        SQL_KOS(Sorgu)
        '

        TID = TSAY.MAX_malitablo(1)
        'ACIKLAMALAR
        'TUR =1 ANA GRUP
        Sorgu = ""
        ' Footnote rows use 'Açıklama' with a_hestip '0' and a_hesid 0, so they carry text only.
        ' The 'z' prefix keeps their codes apart from the numeric statement codes, and they follow
        ' those codes in text order.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'KENDI KODU
        Sorgu += " VALUES (0, " & TID & ", 1, 'z00', 'GELİR TABLOSU DİPNOTLARI', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' Each footnote label is one printed line. Long notes are split across consecutive codes,
        ' and continuation lines start with three spaces.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z01', '1. Dönemin bütün amortisman giderleri ile itfa ve tükenme payları', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z02', 'a) Amortisman giderleri :         ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' The 'TL' after the colon is a placeholder where the amount is meant to be written in. No
        ' account or formula fills it.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z03', '    aa) Normal amortisman giderleri                     :      TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z04', '    bb) Yeniden değerlemeden doğan amortisman giderleri :      TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z05', 'b) İtfa ve tükenme payları                              :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' A single-space label makes an empty spacer line between numbered notes. Removing it
        ' changes only the layout, not any figure.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z06', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z07', '2. Dönemin karşılık giderleri                           :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z08', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z09', '3. Dönemin tüm finansman giderleri                      :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z10', 'a) Üretim maliyetine verilenler                         :      TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z11', 'b) Sabit varlıkların maliyetine verilenler              :      TL       ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z12', 'c) Doğrudan gider yazılanlar                            :      TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z13', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' This sentence continues through 'z15' to 'z17'. Their codes must stay consecutive for
        ' the text to read in order.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z14', '4. Dönemin  finansman giderlerinden ana kuruluş, ana ortaklık,', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z15', '   müessese, bağlı ortaklık ve iştiraklerle ilgili kısmın tutarı', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z16', '   (Toplam tutar içindeki payları %20 yi aşanlar ayrıca ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z17', '   gösterilecektir ) :                                         TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z18', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z19', '5. Ana kuruluş, ana ortaklık, müessese, bağlı ortaklık ve iştiraklerle', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z20', '   yapılan satışlar (Toplam tutar içindeki payları %20 yi  aşanlar', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z21', '   ayrıca gösterilecektir) :                                   TL', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z22', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z23', '6. Ana kuruluş, ana ortaklık, müessese, bağlı ortaklık ve iştiraklerden', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z24', '   alınan ve bunlara ödenen faiz, kira ve benzerleri (Toplam tutar', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z25', '   içindeki payları %20 yi aşanlar ayrıca gösterilecektir ) :  TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z26', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z27', '7. Yönetim kurulu başkan ve üyeleriyle genel müdür, genel koordinator,', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z28', '   genel müdür yardımcıları gibi üst yöneticilere cari dönemde sağlanan ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z29', '   ücret ve benzeri menfaatlerin toplam tutarı :               TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z30', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z31', '8. Amortisman hesaplama yöntemleri ile bu yöntemlerde yapılan', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z32', '   değişikliklerin dönemin amortisman giderlerinde meydana getirdiği', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z33', '   artış (+) veya azalış (-) :                                 TL ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z34', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z35', '9. Maliyet hesaplama sistemleri (safha veya sipariş) ve stok değerleme', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z36', '   yöntemleri (ağırlıklı ortalama maliyet, ilk giren ilk çıkar,  ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z37', '   hareketli ortalama maliyet vs. gibi)', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        ' A bare colon line leaves space for a free-text answer to the note above.
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z38', '   :', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z39', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z40', '10.Varsa, tamamen veya kısmen fiili stok sayımı yapılamamasının ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z41', '   gerekçeleri', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z42', '   :', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z43', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z44', '11.Yurt içi ve yurt dışı satışlar hesap kalemi içinde yer alan yan', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z45', '   ürün, hurda, döküntü gibi maddelerin satışları ile hizmet ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z46', '   satışlarının ayrı ayrı toplamlarının brüt satışların yüzde yirmisini', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z47', '   aşması halinde bu madde ve hizmetlere ilişkin tutarları :   TL  ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z48', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z49', '12.Önceki döneme ilişkin gelir ve giderler ile önceki döneme ait gider', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z50', '   ve zararların tutarlarını ve kaynaklarını gösteren açıklayıcı not', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z51', '   :', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z52', ' ', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z53', '13.Adi ve imtiyazlı hisse senetleri için ayrı ayrı gösterilmek koşuluyla,', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z54', '   hisse başına kar ve kar payı oranları', 0, 0, 'Açıklama', '0', 0, '')"
        SQL_KOS(Sorgu)
        '
        TID = TSAY.MAX_malitablo(1)
        'TUR =2 ALT GRUP 1.SEVIYE
        Sorgu = ""
        Sorgu = "INSERT INTO " & KUL.tfrm & "malitablo"
        Sorgu += " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
        'malitablo
        'ANA KODA EKLENEN KENDI SIRASI
        Sorgu += " VALUES (0, " & TID & ", 1, 'z55', '   :', 0, 0, 'Açıklama', '0', 0, '')"
        ' Last footnote row. Every insert above runs without a surrounding transaction, so if one
        ' step throws, the rows already written stay.
        SQL_KOS(Sorgu)
        '
        '
        SORU("İşlem Tamamlandı.", "Varsayılan Değerler Oluşturuldu..!!!", "T")
        ' Runs only when every insert above has completed.
        FARE(Me, 0)
        ' The position is set before hiding, so the group box comes back at 364, 64 when it is
        ' shown again.
        GroupBox2.Top = 64
        GroupBox2.Left = 364
        ' The editing buttons stay disabled after seeding, until other code enables them.
        B_KAYIT.Enabled = False
        B_YENI.Enabled = False
        Button10.Enabled = False
        Button3.Enabled = False
        GroupBox2.Visible = False

        ' MID and MAD are cleared before goster() runs, so it does not work from a row that was
        ' picked before seeding.
        MID = 0 : MAD = ""
        ' Redraws the screen so the new template rows appear.
        goster()

    End Sub


End Class

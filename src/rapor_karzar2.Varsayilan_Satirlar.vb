' Seeds a chosen income-statement definition with a fixed default layout of group, account,
' formula and footnote rows, all under the a_mid key taken from KKON.Tag. The handler first checks
' that the target has no a_tur=1 rows and asks for confirmation, then runs a long fixed sequence
' of INSERT statements through eyazdll4.SQL_KOS. Each malitablo row gets its a_id from
' eyazdll4.TSAY.MAX_malitablo(1), read again just before that row is written, and each maliformul
' row gets its a_sira from MAX_malitablo_for(1) in the same way. A formula is stored as one
' malitablo row whose a_formul text spells out the expression, followed by one maliformul row per
' operand; each of those rows carries the formula row's a_id, a group code and a '+' or '-' sign.
' The order of the statements therefore matters, and the run ends with goster() followed by
' FARE(Me, 0), matching the FARE(Me, 1) call made before the first insert.
Imports eyaz

Partial Public Class rapor_karzar2
    Inherits Form

    ''' <summary>
    ''' Click handler that does all of the seeding in one pass. Its only inputs are KKON.Tag and the
    ''' answer to the confirmation box. Rows are written only when the target has no a_tur=1 rows
    ''' yet, so a second click on a table that is already seeded stops at the warning and adds no
    ''' duplicates.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button12.Click
        ' sorgu is reset and rebuilt for every statement. No text carries over from one INSERT to
        ' the next, so each block below can be read, moved or edited on its own.
        Dim sorgu As String = ""
        ' say holds the a_id of the malitablo row most recently written. For formula rows, the
        ' maliformul rows that follow read say again to link back to that formula row, so say must
        ' not be reassigned between a formula row and its operand rows.
        Dim say As Long = 0
        ' mayrus holds the a_sira value for the next maliformul row. It is fetched fresh from
        ' MAX_malitablo_for(1) before every maliformul insert, so no two operand rows are given
        ' the same value by this handler.
        Dim mayrus As Long = 0
        ' is_blm receives the result of the existence check. Only its row count is examined, and
        ' it is not used again after the branch below.
        Dim is_blm As New DataTable

        'TABLO SEÇİLMELİ Kİ DİPNOT GELSİN =========================================================
        If Val(KKON.Tag) = 0.0 Then Exit Sub
        'RAPOR DİPNOT BİLGİSİ OLUŞTURULSUN ================================================================================================================================================================================
        sorgu = ""
        ' Existence check for the target definition. Only rows with a_tur=1 under this a_mid
        ' count, so rows with a different a_tur under the same a_mid do not block seeding.
        sorgu = "SELECT a_mid, a_id, a_tur"
        ' The table name is built from the eyazdll4.KUL.tfrm prefix plus malitablo. Every INSERT
        ' below uses the same prefix, so the check and the writes address the same table.
        sorgu &= " FROM " & eyazdll4.KUL.tfrm & "malitablo"
        ' Val reads the leading numeric part of KKON.Tag's text; a Tag of "15", for example, gives
        ' 15. A non-numeric Tag gives 0, which the guard above already turns away, so from here on
        ' the key is non-zero.
        sorgu &= " WHERE a_mid=" & Val(KKON.Tag) & " AND a_tur=1"
        ' SQL_TABLO runs the SELECT and returns a DataTable, with the flag arguments passed
        ' exactly as shown. The handler relies only on the returned table and its Rows collection.
        is_blm = eyazdll4.SQL_TABLO(sorgu, "T", False, False, False)
        ' Any returned row, even a single one, counts as existing detail. The handler then refuses
        ' to add defaults on top of it.
        If is_blm.Rows.Count <> 0 Then
            ' Warning path. A single message box is shown and the Sub returns before FARE(Me, 1)
            ' is called, so no FARE call is left unpaired on this path.
            eyazdll4.MKUTU("Detay Kayıtları Olan Gelir Tablosunda " & vbCrLf & "Varsayılan Kayıtlar Oluşturulamaz", "T", "Uyarı")
            Exit Sub
        Else
            ' Confirmation box in "HE" style. Its return value is a string compared against
            ' eyazdll4.XL_Hayir on the next line.
            Dim cvp As String = eyazdll4.MKUTU("Varsayılan Gelir Tablosu Detay Kayıtları Açılsın mı?", "HE", "Uyarı")
            ' Only an answer equal to XL_Hayir cancels. Any other return value lets the inserts
            ' proceed, and this exit also comes before FARE(Me, 1).
            If cvp = eyazdll4.XL_Hayir Then Exit Sub
            ' FARE is called with 1 before the first INSERT and with 0 after goster() at the end,
            ' so the pair brackets the whole write sequence.
            eyazdll4.FARE(Me, 1)

            ' Group A header, a_kod '01'. MAX_malitablo(1) is called before every malitablo insert
            ' rather than once, so each row gets its own a_id value. Group rows use a_hestur
            ' 'Grup', a_hestip 'Bakiye' and a_hesid 0, meaning they carry no account of their own.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' The leading spaces in a_adi are stored as part of the text: two for group headers,
            ' five for account lines, and a long run for formula totals. a_ondon and a_caridon are
            ' 0 on every row this handler writes.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '01', '  A- BRÜT SATIŞLAR', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            ' Account rows use a_hestur 'Hesap' and store their account number in a_hesid (600 for
            ' '01.1'). Their a_kod shares the parent group's prefix, as in '01.1' under '01'.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' This group's account lines, 600 to 602, use a_hestip 'Alacak'. The deduction and
            ' expense groups further down use 'Bakiye' for their accounts.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '01.1', '     1. Yurtiçi Satışlar', 0, 0, 'Hesap', 'Alacak', 600, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '01.2', '     2. Yurtdışı Satışlar', 0, 0, 'Hesap', 'Alacak', 601, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            ' Last account under A, 602 with code '01.3'. The group code '01' is what the formula
            ' rows below reference through a_islid '01' and the 'P01' term in a_formul.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '01.3', '     3. Diğer Gelirler', 0, 0, 'Hesap', 'Alacak', 602, ' ')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group B header, a_kod '02'. Its accounts 610 to 612 follow with a_hestip 'Bakiye',
            ' and its code '02' is always subtracted in the formulas below.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '02', '  B- SATIŞ İNDİRİMLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            ' Account rows under B use codes '02.1' to '02.3'. They keep the five-space indent in
            ' a_adi like the account lines under A.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '02.1', '     1. Satıştan İadeler (-)', 0, 0, 'Hesap', 'Bakiye', 610, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '02.2', '     2. Satış İskontoları (-)', 0, 0, 'Hesap', 'Bakiye', 611, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '02.3', '     3. Diğer İndirimler (-)', 0, 0, 'Hesap', 'Bakiye', 612, ' ')"
            eyazdll4.SQL_KOS(sorgu)

            ' NET SATIŞLAR formula row, a_hestur 'Formül', with a_formul 'P01-P02'. The say value
            ' fetched here is not replaced until both maliformul rows below have been written, and
            ' it becomes their a_id.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '02.9', '                           C- NET SATIŞLAR', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02')"
            eyazdll4.SQL_KOS(sorgu)
            ' First operand of NET SATIŞLAR. mayrus is fetched just before the insert and becomes
            ' a_sira. The row points back to the formula row through the same a_mid and the a_id
            ' held in say.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            ' a_islid '01' with a_isltur '+' matches the 'P01' term at the start of a_formul. The
            ' text form and the maliformul rows both describe the same expression.
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            ' Second operand: group '02' with '-'. Read as arithmetic, group 01 totalling 1000 and
            ' group 02 totalling 100 gives NET SATIŞLAR = 1000 - 100 = 900.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '02', '-')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group D header, a_kod '04'. No '03' code is written anywhere in this handler, and
            ' none of the formulas references P03.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04', '  D- SATIŞLARIN MALİYETİ (-)', 0, 0, 'Grup', 'Bakiye', 0, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            ' Accounts 620 to 623 under D, codes '04.1' to '04.4', all with a_hestip 'Bakiye'.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04.1', '     1. Satılan Mamuller Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 620, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04.2', '     2. Satılan Ticari Mallar Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 621, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04.3', '     3. Satılan Hizmet Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 622, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04.4', '     4. Diğer Satışların Maliyeti (-)', 0, 0, 'Hesap', 'Bakiye', 623, ' ')"
            eyazdll4.SQL_KOS(sorgu)
            ' BRÜT SATIŞ KARI VEYA ZARARI formula row, a_kod '04.9', with expression
            ' 'P01-P02-P04'. Its say value is used by the three maliformul rows that follow.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '04.9', '                           BRÜT SATIŞ KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04')"
            eyazdll4.SQL_KOS(sorgu)
            ' Three operands for the gross result: '01' +, '02' -, '04' -. Continuing the example
            ' with group 04 = 600 gives 1000 - 100 - 600 = 300.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            ' Each maliformul insert fetches its own mayrus, so the three operand rows get
            ' separate a_sira values while sharing one a_id.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '02', '-')"
            eyazdll4.SQL_KOS(sorgu)
            ' Last operand of the gross formula: group '04' subtracted. It matches the final 'P04'
            ' in the row's a_formul text.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '04', '-')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group E header, a_kod '05'. From here on, group and account rows pass '' as
            ' a_formul, whereas the earlier rows passed ' '.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '05', '  E- FAALİYET GİDERLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' Accounts 630 to 632 under E, codes '05.1' to '05.3', all with 'Bakiye'.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '05.1', '     1. Araştırma ve Geliştirme Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 630, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '05.2', '     2. Pazarlama, Satış ve Dağıtım Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 631, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '05.3', '     3. Genel Yönetim Giderleri (-) ', 0, 0, 'Hesap', 'Bakiye', 632, '')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group F header, a_kod '06'. It is inserted before the FAALİYET formula row below,
            ' even though that row's code '05.9' belongs to the E block.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06', '  F- DİĞER FAALİYETLERDEN OLAĞAN GELİR VEYA KARLAR', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' FAALİYET KARI VEYA ZARARI formula row, a_kod '05.9', expression 'P01-P02-P04-P05'.
            ' Its code places it under E, but it is written after the '06' header, so its a_id
            ' comes from a later MAX_malitablo call than that header's.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '05.9', '                           FAALİYET KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04-P05')"
            eyazdll4.SQL_KOS(sorgu)
            ' Four operands: '01' +, '02' -, '04' -, '05' -. With group 05 = 200 in the running
            ' example: 300 - 200 = 100.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            ' The extra spaces in ",  1,'02'" sit between SQL tokens and do not change the values
            ' inserted.
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ",  1,'02', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ",  1,'04', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            ' Last operand of the operating-result formula, group '05' subtracted. Group '06' is
            ' not an operand here; it first enters at the OLAĞAN formula.
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ",  1,'05', '-')"
            eyazdll4.SQL_KOS(sorgu)

            ' Accounts under group F, codes '06.1' to '06.9'. They are written after the FAALİYET
            ' formula row, so the F header and its accounts are separated in insertion order.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' F accounts use 'Alacak', like the sales accounts under A, with account numbers 640
            ' upward.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.1', '     1. İştiraklerden Temettü Gelirleri', 0, 0, 'Hesap', 'Alacak', 640, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.2', '     2. Bağlı Ortaklıklardan Temettü Gelirleri', 0, 0, 'Hesap', 'Alacak', 641, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.3', '     3. Faiz Gelirleri', 0, 0, 'Hesap', 'Alacak', 642, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.4', '     4. Komisyon Gelirleri', 0, 0, 'Hesap', 'Alacak', 643, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Account 644 under code '06.5'. Each code '06.n' sits under the '06' header by
            ' prefix, not by insertion position.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.5', '     5. Konusu Kalmayan Karşılıklar', 0, 0, 'Hesap', 'Alacak', 644, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.6', '     6. Menkul Kıymet Satış Karları', 0, 0, 'Hesap', 'Alacak', 645, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.7', '     7. Kambiyo Karları ', 0, 0, 'Hesap', 'Alacak', 646, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.8', '     8. Reeskont Faiz Gelirleri', 0, 0, 'Hesap', 'Alacak', 647, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Last F account: code '06.9' with a_hesid 649.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '06.9', '     9. Faaliyetle İlgili Diğer Gelir ve Karlar', 0, 0, 'Hesap', 'Alacak', 649, '')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group G header, a_kod '07'. Its accounts 653 to 657 and 659 follow with 'Bakiye'.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07', '  G- DİĞER FAALİYETLERDEN GİDER VE ZARARLAR (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' G accounts use codes '07.1' to '07.6'. Code '07' is subtracted in every formula from
            ' OLAĞAN onward.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.1', '     1. Komisyon Giderleri', 0, 0, 'Hesap', 'Bakiye', 653, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.2', '     2. Karşılık Giderleri', 0, 0, 'Hesap', 'Bakiye', 654, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.3', '     3. Menkul Kıymet Satış Zararları', 0, 0, 'Hesap', 'Bakiye', 655, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.4', '     4. Kambiyo Zararları', 0, 0, 'Hesap', 'Bakiye', 656, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.5', '     5. Reeskont Faiz Giderleri', 0, 0, 'Hesap', 'Bakiye', 657, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '07.6', '     6. Diğer Olağan Gider ve Zararlar', 0, 0, 'Hesap', 'Bakiye', 659, '')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group H header, a_kod '08', with two accounts: 660 and 661.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '08', '  H- FİNANSMAN GİDERLERİ (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '08.1', '     1. Kısa Vadeli Borçlanma Giderleri (-) ', 0, 0, 'Hesap', 'Bakiye', 660, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '08.2', '     2. Uzun Vadeli Borçlanma Giderleri (-)', 0, 0, 'Hesap', 'Bakiye', 661, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' OLAĞAN KAR VEYA ZARAR formula row, a_kod '08.9', expression
            ' 'P01-P02-P04-P05+P06-P07-P08'. It is the first formula in which a group other than
            ' '01' is added.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '08.9', '                           OLAĞAN KAR VEYA ZARAR', 0, 0, 'Formül', 'Bakiye', 623, 'P01-P02-P04-P05+P06-P07-P08')"
            eyazdll4.SQL_KOS(sorgu)
            ' Seven operand rows follow, one per term of the expression and in the same order, all
            ' sharing this formula row's a_id.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '02', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '04', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '05', '-')"
            eyazdll4.SQL_KOS(sorgu)
            ' Group '06' is added. With 06 = 50, 07 = 20 and 08 = 10 in the running example: 100 +
            ' 50 - 20 - 10 = 120.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '06', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '07', '-')"
            eyazdll4.SQL_KOS(sorgu)
            ' Last operand of OLAĞAN: group '08' subtracted. It matches the final 'P08' in
            ' a_formul.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '08', '-')"
            eyazdll4.SQL_KOS(sorgu)

            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '09', '  I- OLAĞANDIŞI GELİR VE KARLAR', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '09.1', '     1. Önceki Dönem Gelir ve Karları', 0, 0, 'Hesap', 'Alacak', 671, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '09.2', '     2. Diğer Olağandışı Gelir ve Karlar', 0, 0, 'Hesap', 'Alacak', 679, '')"
            eyazdll4.SQL_KOS(sorgu)

            ' Group J header, a_kod '10', with 'Bakiye' accounts 680, 681 and 689 under codes
            ' '10.1' to '10.3'.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '10', '  J- OLAĞANDIŞI GİDER VE ZARARLAR (-)', 0, 0, 'Grup', 'Bakiye', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '10.1', '     1. Çalışmayan Kısım Gider ve Zararları (-)', 0, 0, 'Hesap', 'Bakiye', 680, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '10.2', '     2. Önceki Dönem Gider ve Zararlar (-)', 0, 0, 'Hesap', 'Bakiye', 681, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '10.3', '     3. Diğer Olağandışı Gider ve Zararlar (-)', 0, 0, 'Hesap', 'Bakiye', 689, '')"
            eyazdll4.SQL_KOS(sorgu)

            ' DÖNEM KARI VEYA ZARARI formula row, a_kod '10.9'. It extends the previous expression
            ' with +P09-P10, giving nine terms in all.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '10.9', '                           DÖNEM KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02-P04-P05+P06-P07-P08+P09-P10')"
            eyazdll4.SQL_KOS(sorgu)
            ' Nine operand rows follow. Each repeats an earlier operand or adds the new '09' (+)
            ' and '10' (-) terms, all with this formula's a_id.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '02', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '04', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '05', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            ' The missing space after mayrus in the VALUES list does not change the statement.
            sorgu &= " VALUES (" & mayrus & "," & Val(KKON.Tag) & ", " & say & ", 1, '06', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '07', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '08', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            ' Group '09' is added and '10' subtracted next. With 09 = 30 and 10 = 5: 120 + 30 - 5
            ' = 145.
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '09', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '10', '-')"
            eyazdll4.SQL_KOS(sorgu)

            ' Row '11' is written directly as an 'Hesap' account with a_hesid 691 and no group
            ' header of its own. The final formula still names '11' as an operand, so that code
            ' refers to this account row.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '11', '  K- DÖNEM KARI VERGİ VE DİĞER YASAL YÜKÜMLÜLÜK KARŞILIKLARI (-)', 0, 0, 'Hesap', 'Bakiye', 691, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' DÖNEM NET KARI VEYA ZARARI formula row. Its a_kod '12.' keeps the trailing dot, and
            ' its expression ends with -P11, giving ten terms.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, '12.', '                           DÖNEM NET KARI VEYA ZARARI', 0, 0, 'Formül', 'Bakiye', 0, 'P01-P02-P04-P05+P06-P07-P08+P09-P10-P11')"
            eyazdll4.SQL_KOS(sorgu)
            ' Ten operand rows for the net result, in the same order as the terms in a_formul, all
            ' pointing to the '12.' row through say.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '01', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '02', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '04', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '05', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '06', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '07', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '08', '-')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '09', '+')"
            eyazdll4.SQL_KOS(sorgu)
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '10', '-')"
            eyazdll4.SQL_KOS(sorgu)
            ' Last operand: '11' subtracted. With 11 = 25 in the example: 145 - 25 = 120.
            mayrus = eyazdll4.TSAY.MAX_malitablo_for(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "maliformul"
            sorgu &= " (a_sira, a_mid, a_id, a_tur, a_islid, a_isltur)"
            sorgu &= " VALUES (" & mayrus & ", " & Val(KKON.Tag) & ", " & say & ", 1, '11', '-')"
            eyazdll4.SQL_KOS(sorgu)


            ' Footnote section. Every row from here has a_hestur 'Açıklama', a_hestip '0' and
            ' a_hesid 0, and none has maliformul rows. In ordinal text comparison the 'z' prefix
            ' sorts these codes after the numeric ones.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z00', 'GELİR TABLOSU DİPNOTLARI', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' Footnote text lines are numbered z01 onward. The codes are two digits with zero
            ' padding, so text order and numeric order agree up to z99.
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z01', '1. Dönemin bütün amortisman giderleri ile itfa ve tükenme payları', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z02', 'a) Amortisman giderleri :         ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' The trailing ':      TL' text is stored literally as part of a_adi. No amount is
            ' written into these rows.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z03', '    aa) Normal amortisman giderleri                     :      TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z04', '    bb) Yeniden değerlemeden doğan amortisman giderleri :      TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z05', 'b) İtfa ve tükenme payları                              :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' A single-space a_adi row is used as a blank separator line between numbered notes,
            ' and the same pattern repeats after each note.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z06', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z07', '2. Dönemin karşılık giderleri                           :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z08', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z09', '3. Dönemin tüm finansman giderleri                      :      TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z10', 'a) Üretim maliyetine verilenler                         :      TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z11', 'b) Sabit varlıkların maliyetine verilenler              :      TL       ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z12', 'c) Doğrudan gider yazılanlar                            :      TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z13', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 4 spans z14 to z17, one line of text per row. Inserting or removing a row
            ' inside such a run means renumbering the later z codes to keep the lines in order.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z14', '4. Dönemin  finansman giderlerinden ana kuruluş, ana ortaklık,', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z15', '   müessese, bağlı ortaklık ve iştiraklerle ilgili kısmın tutarı', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z16', '   (Toplam tutar içindeki payları %20 yi aşanlar ayrıca ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z17', '   gösterilecektir ) :                                         TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z18', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 5 starts at z19 and continues at z20 and z21. Its blank separator, z22,
            ' follows.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z19', '5. Ana kuruluş, ana ortaklık, müessese, bağlı ortaklık ve iştiraklerle', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)

            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z20', '   yapılan satışlar (Toplam tutar içindeki payları %20 yi  aşanlar', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z21', '   ayrıca gösterilecektir) :                                   TL', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z22', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 6 spans z23 to z25. Each continuation line keeps a three-space indent in a_adi.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z23', '6. Ana kuruluş, ana ortaklık, müessese, bağlı ortaklık ve iştiraklerden', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z24', '   alınan ve bunlara ödenen faiz, kira ve benzerleri (Toplam tutar', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z25', '   içindeki payları %20 yi aşanlar ayrıca gösterilecektir ) :  TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z26', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 7 spans z27 to z29.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z27', '7. Yönetim kurulu başkan ve üyeleriyle genel müdür, genel koordinator,', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z28', '   genel müdür yardımcıları gibi üst yöneticilere cari dönemde sağlanan ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z29', '   ücret ve benzeri menfaatlerin toplam tutarı :               TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z30', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 8 spans z31 to z33, with the blank separator at z34.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z31', '8. Amortisman hesaplama yöntemleri ile bu yöntemlerde yapılan', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z32', '   değişikliklerin dönemin amortisman giderlerinde meydana getirdiği', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z33', '   artış (+) veya azalış (-) :                                 TL ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z34', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 9 spans z35 to z37, and z38 holds a '   :' line of its own.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z35', '9. Maliyet hesaplama sistemleri (safha veya sipariş) ve stok değerleme', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)

            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z36', '   yöntemleri (ağırlıklı ortalama maliyet, ilk giren ilk çıkar,  ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z37', '   hareketli ortalama maliyet vs. gibi)', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' The '   :' rows (z38, z42, z51, z55) are stored as their own footnote lines after
            ' the note text.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z38', '   :', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z39', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 10 starts at z40, and its continuation 'gerekçeleri' is at z41.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z40', '10.Varsa, tamamen veya kısmen fiili stok sayımı yapılamamasının ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z41', '   gerekçeleri', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z42', '   :', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z43', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 11 spans z44 to z47.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z44', '11.Yurt içi ve yurt dışı satışlar hesap kalemi içinde yer alan yan', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z45', '   ürün, hurda, döküntü gibi maddelerin satışları ile hizmet ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z46', '   satışlarının ayrı ayrı toplamlarının brüt satışların yüzde yirmisini', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z47', '   aşması halinde bu madde ve hizmetlere ilişkin tutarları :   TL  ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z48', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 12 spans z49 to z50, followed by the ':' line at z51.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z49', '12.Önceki döneme ilişkin gelir ve giderler ile önceki döneme ait gider', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z50', '   ve zararların tutarlarını ve kaynaklarını gösteren açıklayıcı not', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z51', '   :', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z52', ' ', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Note 13 spans z53 to z54, and z55 ends the footnote block.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z53', '13.Adi ve imtiyazlı hisse senetleri için ayrı ayrı gösterilmek koşuluyla,', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z54', '   hisse başına kar ve kar payı oranları', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            say = eyazdll4.TSAY.MAX_malitablo(1)
            sorgu = ""
            sorgu = "INSERT INTO " & eyazdll4.KUL.tfrm & "malitablo"
            sorgu &= " (a_mid, a_id, a_tur, a_kod, a_adi, a_ondon, a_caridon, a_hestur, a_hestip, a_hesid, a_formul)"
            ' Last row written by the handler. After this, no further MAX_malitablo or
            ' MAX_malitablo_for calls are made.
            sorgu &= " VALUES (" & Val(KKON.Tag) & ", " & say & ", 1, 'z55', '   :', 0, 0, 'Açıklama', '0', 0, '')"
            eyazdll4.SQL_KOS(sorgu)
            ' goster() is called only on the path that wrote rows, and only after the final
            ' INSERT.
            goster()
            ' Closes the pairing begun by FARE(Me, 1). This line is reached only after the full
            ' sequence and goster(); the early exits return before either FARE call.
            eyazdll4.FARE(Me, 0)
        End If
    End Sub
End Class

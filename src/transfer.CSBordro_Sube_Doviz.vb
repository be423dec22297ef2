' Copies records from a source database into a target database: a slip with its detail, cash and
' history rows, a branch (sube) row, and a currency (doviz) row. Each class follows the same
' sequence. It reads the source row through KB_SQL and checks the target through HB_SQL for an
' existing copy. It asks TSAY for the next number while the globals B_SQL, KUL.tfrm and KUL.tper
' temporarily name the target. It then rebuilds the row as an INSERT with that number and reports
' through zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID. A caller sets KB_SQL and HB_SQL, calls
' Init, runs the copy function, then reads those fields.
Imports eyaz.eyazdll4


Partial Public Class transfer

    ''' <summary>
    ''' Copies one slip from the source into the target, together with its detail rows, the cash
    ''' rows those details point at, any bank each detail names, and its history rows.
    ''' </summary>
    Public Class CSBordro_Kopyala
        ''' <summary>
        ''' True only after the slip INSERT succeeded and no later cash INSERT failed; False on
        ''' every early exit.
        ''' </summary>
        Public zet_Islem As Boolean
        ''' <summary>
        ''' Result code: 0 when the slip was added, 1 when the user declined a duplicate, 2 when the
        ''' source row is missing or an INSERT failed.
        ''' </summary>
        Public zet_Sonuc As Long = 0
        ''' <summary>
        ''' Message text for the user; in the not-found case it holds three lines joined with
        ''' vbCrLf, the last giving the requested ID.
        ''' </summary>
        Public zet_Bilgi As String

        ''' <summary>
        ''' Id to use after the call: the new number on success, the existing target id when a
        ''' duplicate was declined, the requested Id when the source row is missing, and -1 when the
        ''' slip INSERT fails.
        ''' </summary>
        Public Yeni_ID As Long = 0
        ''' <summary>
        ''' Every SELECT of source data in Kopyala_Bordro runs on KB_SQL, while the duplicate check
        ''' and all INSERTs run on HB_SQL, so both must be set before the copy is called.
        ''' </summary>
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        ''' <summary>
        ''' Copies the connection pair into XKB_SQL and XHB_SQL; the copy function reads KB_SQL and
        ''' HB_SQL directly, so Init must follow setting them, as the nested bank copy does.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub
        ''' <summary>
        ''' CSTur and Id pick the source slip by a_tur and a_id; C_ID replaces the account id on the
        ''' copied slip and on every copied cash row. Returns True when the slip was inserted and no
        ''' cash insert failed.
        ''' </summary>
        Public Function Kopyala_Bordro(CSTur As String, Id As Long, C_ID As Long) As Boolean
            Dim Sqltablo As New DataTable
            Dim Sqltablo_h As New DataTable
            Dim Sqltablo_nakitgc As New DataTable


            Dim tablo As New DataTable
            Dim sql As String : sql = ""
            Dim AlanAdlari As String : AlanAdlari = ""
            Dim AlanDegerleri As String : AlanDegerleri = ""
            Dim NakitAlanAdlari As String : NakitAlanAdlari = ""
            Dim NakitAlanDegerleri As String : NakitAlanDegerleri = ""
            Dim Varolmali As Boolean : Varolmali = False ' Kontrolde True Ise Kayıt Olmak Zorunda False ise olmaması gerekiyor
            Dim i As Integer : i = 0

            Dim j As Long : j = 0

            Dim Yeni_nakitgc_ID As Long : Yeni_nakitgc_ID = 0

            Dim XL_kayitID As Long : XL_kayitID = 0

            Dim db_alanadi_kontrol As String : db_alanadi_kontrol = ""

            Dim db_alanadi_a_id As String : db_alanadi_a_id = ""
            Dim db_alanadi_a_tur As String : db_alanadi_a_tur = ""

            Dim tbladi As String : tbladi = ""

            Dim db_adi As String : db_adi = ""

            Dim yildb_tablo As String : yildb_tablo = ""
            Dim yildb_tablo_h As String : yildb_tablo_h = ""

            Dim maxid As Long : maxid = 0

            Dim kayitID As Long : kayitID = 0
            Dim ktarih As String : ktarih = ""
            Dim ktop As String : ktop = ""

            ' Column names are kept in variables only to be spliced into the SQL text below.
            db_alanadi_a_tur = "a_tur"
            db_alanadi_a_id = "a_id"

            ' KUL.tfrm is the prefix of the source tables and KUL.yfrm the prefix of the target
            ' tables; the same pair is reused for the detail and history tables further down.
            tbladi = KUL.tfrm & "bordro"
            yildb_tablo_h = KUL.yfrm & "bordro"

            Dim SQL_KB As String : SQL_KB = ""
            Dim SQL_HB As String : SQL_HB = ""
            Dim SQL_Where As String : SQL_Where = ""


            sql = "Select * "
            sql = sql & "  From " & tbladi
            ' Single quotes in CSTur are doubled so that a value such as A'B is sent as N'A''B';
            ' Id is a Long and is appended unquoted.
            sql = sql & "  Where " & db_alanadi_a_tur & " = N'" & Replace(CSTur, "'", "''") & "' and " & db_alanadi_a_id & " = " & Id


            Sqltablo = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)


            ' SQL_TABLO also returns an empty table when the query itself fails, so this branch
            ' covers a read error as well as a deleted row.
            If Sqltablo.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id

                Kopyala_Bordro = False
                Exit Function
            End If

            sql = "Select * "
            sql = sql & "  From " & yildb_tablo_h
            ' A duplicate is found by type and slip number, not by id, because the copy gets a new
            ' id; a missing a_bordrono reads as "" through NULA and is compared as N''.
            sql = sql & "  Where " + db_alanadi_a_tur + " = N'" & Replace(CSTur, "'", "''") & "' and a_bordrono = N'" & Replace(NULA(Sqltablo, 0, "a_bordrono"), "'", "''") & "'"

            Sqltablo_h = SQL_TABLO(HB_SQL, sql, "tablo", False, False, False)

            If Sqltablo_h.Rows.Count > 0 Then
                ' Answering no leaves the target untouched and reports the existing row's id; any
                ' other answer goes on and inserts a second slip under a new number.
                If MKUTU("Bu Bordro Nosu Zaten Var. Yinede Yedeklensin mi?", "HE", "Uyarı") = XL_Hayir Then
                    Yeni_ID = NULN(Sqltablo_h, 0, db_alanadi_a_id)
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."

                    Kopyala_Bordro = False
                    Exit Function
                Else
                    Varolmali = True
                End If
            End If


            ' Saves B_SQL and both prefixes, reusing SQL_KB, SQL_HB and SQL_Where only as holding
            ' slots, then points them at the target so the TSAY numbering call reads the target
            ' tables.
            SQL_KB = B_SQL
            SQL_HB = KUL.tfrm
            SQL_Where = KUL.tper

            B_SQL = HB_SQL
            KUL.tfrm = KUL.yfrm
            KUL.tper = KUL.yper
            ' Example: CSTur "ÇG" takes its number from MAX_CekGirBord(1), and "SÇC" from
            ' MAX_SenetCikBord(1); any other CSTur leaves maxid at 0.
            Select Case CSTur
                Case "ÇG" : maxid = TSAY.MAX_CekGirBord(1)
                Case "ÇÇC" : maxid = TSAY.MAX_CekCikCari(1)
                Case "SG" : maxid = TSAY.MAX_SenetGirBord(1)
                Case "SÇC" : maxid = TSAY.MAX_SenetCikBord(1)
            End Select
            ' Restoring is required before going on: the detail and history table names below are
            ' built from KUL.tfrm, and they must name the source tables again.
            B_SQL = SQL_KB
            KUL.tfrm = SQL_HB
            KUL.tper = SQL_Where

            ' One Bilgi_Deger per source column, holding its name, its .NET type name and its
            ' value as text, cleared by Temizle before filling.
            Dim AlanDegerleri_tablo(Sqltablo.Columns.Count - 1) As Bilgi_Deger
            Temizle(AlanDegerleri_tablo)


            ' Only row 0 is read; the query matches on a_tur and a_id, so it is taken as the one
            ' slip.
            For i = 0 To Sqltablo.Columns.Count - 1
                AlanDegerleri_tablo(i).S_1Adi = Sqltablo.Columns(i).ColumnName
                AlanDegerleri_tablo(i).S_2Tip = Sqltablo.Columns(i).DataType.Name
                AlanDegerleri_tablo(i).S_3Veri = NULA(Sqltablo, 0, Sqltablo.Columns(i).ColumnName)
            Next
            ' Both the id and the slip number take the new number. Example: maxid 57 gives a_id 57
            ' and a_bordrono 57 on the copy, whatever the source numbers were.
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_id")).S_3Veri = maxid ' Fis Numarası oluşturalım
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_cariid")).S_3Veri = C_ID
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_bordrono")).S_3Veri = maxid ' Fis Numarası oluşturalım

            ' Builds the column list and the value list in step, with ", " before every entry but
            ' the first. Example: columns a_id, a_tur, a_cariid give "a_id, a_tur, a_cariid" and
            ' three Tip_Don results joined the same way.
            For i = 0 To Sqltablo.Columns.Count - 1

                If AlanAdlari = "" Then
                    AlanAdlari = AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                Else
                    AlanAdlari = AlanAdlari & ", " & AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = AlanDegerleri & ", " & Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                End If
            Next

            sql = ""
            ' yildb_tablo_h still names the target slip table here; it is reassigned for the
            ' detail table only after this INSERT.
            sql = "INSERT INTO " & yildb_tablo_h & " ( "
            sql = sql & " " & AlanAdlari
            sql = sql & " )"
            sql = sql & " Values ( "
            sql = sql & " " & AlanDegerleri
            sql = sql & " )"

            ' This insert of the slip itself sets zet_Islem and the return value; a failed cash
            ' insert below sets them to False. The detail and history inserts ignore their
            ' results, so True does not mean every child row was copied.
            zet_Islem = SQL_KOS(HB_SQL, sql, True)
            ' The return value is set to True here, before any child row is copied; only a failed
            ' cash insert can turn it back to False.
            If zet_Islem = True Then ' Kayıt Eklendi Ise Derin Kayıt Yapılacak
                Yeni_ID = maxid
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."

                Kopyala_Bordro = zet_Islem

                ' Source detail rows are read from the tfrm table through KB_SQL, and copies are
                ' written to the yfrm table through HB_SQL.
                tbladi = KUL.tfrm & "bordrodetay"
                yildb_tablo_h = KUL.yfrm & "bordrodetay"

                sql = ""
                sql = "SELECT * "
                sql = sql & " FROM " & tbladi
                ' Details belong to the slip through a_masterid, which still holds the old Id in
                ' the source.
                sql = sql & "  Where a_tur = N'" & Replace(CSTur, "'", "''") & "' and a_masterid = " & Id

                Sqltablo = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)

                ' Sized once, because every detail row has the same columns; Temizle resets it at
                ' the start of each row.
                Dim AlanDegerleri_ktablodetay(Sqltablo.Columns.Count - 1) As Bilgi_Deger


                ' DERIN KAYIT EKLENECEK
                For j = 0 To Sqltablo.Rows.Count - 1
                    ' The lists are emptied per row so that each INSERT carries only that row's
                    ' columns and values.
                    AlanAdlari = ""
                    AlanDegerleri = ""
                    Temizle(AlanDegerleri_ktablodetay)

                    For i = 0 To Sqltablo.Columns.Count - 1

                        AlanDegerleri_ktablodetay(i).S_1Adi = Sqltablo.Columns(i).ColumnName
                        AlanDegerleri_ktablodetay(i).S_2Tip = Sqltablo.Columns(i).DataType.Name
                        AlanDegerleri_ktablodetay(i).S_3Veri = NULA(Sqltablo, j, Sqltablo.Columns(i).ColumnName)
                    Next
                    ' A nonzero bank id is copied first so the detail can point at the bank's id
                    ' in the target; a zero or NULL a_bankaid reads as 0 and skips the copy.
                    If NULN(Sqltablo, j, "a_bankaid") <> 0 Then
                        Dim BankaKopyala As New Banka_Kopyala
                        ' The bank copy takes the global B_SQL as its source and KUL.Y_SQL as its
                        ' target, not this object's KB_SQL and HB_SQL.
                        BankaKopyala.KB_SQL = B_SQL
                        BankaKopyala.HB_SQL = KUL.Y_SQL
                        BankaKopyala.Init()
                        BankaKopyala.Kopyala_Banka(NULN(Sqltablo, j, "a_bankaid"))
                        ' A failed bank copy stores 0 as the detail's bank id instead of stopping
                        ' the slip copy.
                        If BankaKopyala.zet_Islem = False Then
                            kayitID = 0
                        Else
                            kayitID = BankaKopyala.Yeni_ID
                        End If
                    Else
                        kayitID = 0
                    End If

                    sql = ""
                    ' The cash row is found by the detail's a_yertur and a_yerid in the source
                    ' cash table named by KUL.tper; NULL values read as 0 through NULN.
                    sql = "Select * From " & KUL.tper & "nakitgc"
                    sql = sql & " Where a_tur = " & NULN(Sqltablo, j, "a_yertur") & " and a_id = " & NULN(Sqltablo, j, "a_yerid") & ""

                    ' When no cash row matches, the table has no rows, so every value read from
                    ' row 0 below comes back as "" or 0.
                    Sqltablo_nakitgc = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)

                    ' The same save, swap and restore as before, so that MAX_FIS_CH numbers the
                    ' cash row in the target, using the source cash row's a_tur as its first
                    ' argument.
                    SQL_KB = B_SQL
                    SQL_HB = KUL.tfrm
                    SQL_Where = KUL.tper

                    B_SQL = HB_SQL
                    KUL.tfrm = KUL.yfrm
                    KUL.tper = KUL.yper
                    Yeni_nakitgc_ID = TSAY.MAX_FIS_CH(NULN(Sqltablo_nakitgc, 0, "a_tur"), 1)


                    B_SQL = SQL_KB
                    KUL.tfrm = SQL_HB
                    KUL.tper = SQL_Where

                    ' Declared inside the loop because the cash table is read again for each
                    ' detail row.
                    Dim AlanDegerleri_tablo_nakitgc(Sqltablo_nakitgc.Columns.Count - 1) As Bilgi_Deger

                    NakitAlanAdlari = ""
                    NakitAlanDegerleri = ""
                    Temizle(AlanDegerleri_tablo_nakitgc)

                    For i = 0 To Sqltablo_nakitgc.Columns.Count - 1
                        AlanDegerleri_tablo_nakitgc(i).S_1Adi = Sqltablo_nakitgc.Columns(i).ColumnName
                        AlanDegerleri_tablo_nakitgc(i).S_2Tip = Sqltablo_nakitgc.Columns(i).DataType.Name
                        AlanDegerleri_tablo_nakitgc(i).S_3Veri = NULA(Sqltablo_nakitgc, 0, Sqltablo_nakitgc.Columns(i).ColumnName)
                    Next

                    ' The copied cash row gets the new number, and both a_ref_id and a_cari_id
                    ' take C_ID in place of the source values.
                    AlanDegerleri_tablo_nakitgc(Index_Bul(AlanDegerleri_tablo_nakitgc, "a_id")).S_3Veri = Yeni_nakitgc_ID ' Fis Numarası oluşturalım
                    AlanDegerleri_tablo_nakitgc(Index_Bul(AlanDegerleri_tablo_nakitgc, "a_ref_id")).S_3Veri = C_ID
                    AlanDegerleri_tablo_nakitgc(Index_Bul(AlanDegerleri_tablo_nakitgc, "a_cari_id")).S_3Veri = C_ID

                    For i = 0 To Sqltablo_nakitgc.Columns.Count - 1

                        If NakitAlanAdlari = "" Then
                            NakitAlanAdlari = AlanDegerleri_tablo_nakitgc(i).S_1Adi
                            NakitAlanDegerleri = Tip_Don(AlanDegerleri_tablo_nakitgc(i).S_3Veri, AlanDegerleri_tablo_nakitgc(i).S_2Tip)
                        Else
                            NakitAlanAdlari = NakitAlanAdlari & ", " & AlanDegerleri_tablo_nakitgc(i).S_1Adi
                            NakitAlanDegerleri = NakitAlanDegerleri & ", " & Tip_Don(AlanDegerleri_tablo_nakitgc(i).S_3Veri, AlanDegerleri_tablo_nakitgc(i).S_2Tip)
                        End If
                    Next

                    sql = ""
                    ' The cash copy goes into the table named by KUL.yper, while the lookup above
                    ' used KUL.tper.
                    sql = "INSERT INTO " & KUL.yper & "nakitgc ( "
                    sql = sql & " " & NakitAlanAdlari
                    sql = sql & " )"
                    sql = sql & " Values ( "
                    sql = sql & " " & NakitAlanDegerleri
                    sql = sql & " )"

                    ' The balance moves only after the cash row is inserted. "G" adds a_mebla to the
                    ' "B+" side and "C" to the "A+" side; any other a_gc leaves the balance as it
                    ' is. Example: a_gc "G" with a_mebla 1500 calls cari_guncelle(C_ID, 1500,
                    ' "B+").
                    If SQL_KOS(HB_SQL, sql, True) Then
                        ' The globals point at the target only while the two BG.cari_guncelle
                        ' calls run, and are restored right after.
                        SQL_KB = B_SQL
                        SQL_HB = KUL.tfrm
                        SQL_Where = KUL.tper

                        B_SQL = HB_SQL
                        KUL.tfrm = KUL.yfrm
                        KUL.tper = KUL.yper
                        If NULA(Sqltablo_nakitgc, 0, "a_gc") = "G" Then BG.cari_guncelle(C_ID, NULD(Sqltablo_nakitgc, 0, "a_mebla"), "B+")
                        If NULA(Sqltablo_nakitgc, 0, "a_gc") = "C" Then BG.cari_guncelle(C_ID, NULD(Sqltablo_nakitgc, 0, "a_mebla"), "A+")
                        B_SQL = SQL_KB
                        KUL.tfrm = SQL_HB
                        KUL.tper = SQL_Where
                    Else
                        ' A failed cash insert marks the whole copy as failed but does not leave
                        ' the loop; the detail row is still inserted below and points at the new
                        ' cash number.
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "SQL ekleme işlemi başarısız."
                        Kopyala_Bordro = False
                    End If

                    ' Re-points the detail row to the copies. Example: maxid 57, bank copy id 8
                    ' and cash number 301 give a_masterid 57, a_bankaid 8 and a_yerid 301.
                    AlanDegerleri_ktablodetay(Index_Bul(AlanDegerleri_ktablodetay, "a_masterid")).S_3Veri = maxid
                    AlanDegerleri_ktablodetay(Index_Bul(AlanDegerleri_ktablodetay, "a_bankaid")).S_3Veri = kayitID
                    AlanDegerleri_ktablodetay(Index_Bul(AlanDegerleri_ktablodetay, "a_yerid")).S_3Veri = Yeni_nakitgc_ID

                    ' Çek Senedi
                    ' Grid İstenen Kayitin Detayları ekleniyor digeri ile ayni kod

                    For i = 0 To Sqltablo.Columns.Count - 1

                        ' The cash INSERT was built in the separate Nakit variables, so these
                        ' lists are still empty from the reset at the top of the iteration.
                        If AlanAdlari = "" Then
                            AlanAdlari = AlanDegerleri_ktablodetay(i).S_1Adi
                            AlanDegerleri = Tip_Don(AlanDegerleri_ktablodetay(i).S_3Veri, AlanDegerleri_ktablodetay(i).S_2Tip)
                        Else
                            AlanAdlari = AlanAdlari & ", " & AlanDegerleri_ktablodetay(i).S_1Adi
                            AlanDegerleri = AlanDegerleri & ", " & Tip_Don(AlanDegerleri_ktablodetay(i).S_3Veri, AlanDegerleri_ktablodetay(i).S_2Tip)
                        End If
                    Next

                    sql = ""
                    sql = "INSERT INTO " & yildb_tablo_h & " ( "
                    sql = sql & " " & AlanAdlari
                    sql = sql & " )"
                    sql = sql & " Values ( "
                    sql = sql & " " & AlanDegerleri
                    sql = sql & " )"

                    SQL_KOS(HB_SQL, sql, True)

                Next j
                ' Grid İstenen Kayitin Detayları ekleniyor digeri ile ayni kod


                tbladi = KUL.tfrm & "bordroseyir"
                ' History rows follow the same read, rewire and insert steps as the details, but
                ' they carry no bank or cash links.
                yildb_tablo_h = KUL.yfrm & "bordroseyir"

                sql = ""
                sql = "SELECT * "
                sql = sql & " FROM " & tbladi
                sql = sql & "  Where a_tur = N'" & Replace(CSTur, "'", "''") & "' and a_masterid = " & Id

                ' Sqltablo is reused and now holds the history rows; the slip and detail data it
                ' held before are no longer needed.
                Sqltablo = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)

                ' Grid seyir İstenen Kayitin Seyirleri ekleniyor digeri ile ayni kod
                Dim AlanDegerleri_ktablodetay_seyir(Sqltablo.Columns.Count - 1) As Bilgi_Deger


                ' DERIN KAYIT EKLENECEK
                For j = 0 To Sqltablo.Rows.Count - 1
                    ' Emptied per row for the same reason as in the detail loop.
                    AlanAdlari = ""
                    AlanDegerleri = ""
                    Temizle(AlanDegerleri_ktablodetay_seyir)

                    For i = 0 To Sqltablo.Columns.Count - 1

                        AlanDegerleri_ktablodetay_seyir(i).S_1Adi = Sqltablo.Columns(i).ColumnName
                        AlanDegerleri_ktablodetay_seyir(i).S_2Tip = Sqltablo.Columns(i).DataType.Name
                        AlanDegerleri_ktablodetay_seyir(i).S_3Veri = NULA(Sqltablo, j, Sqltablo.Columns(i).ColumnName)
                    Next

                    ' Only a_masterid is rewritten to the new slip number; every other column,
                    ' including any id of the history row itself, is copied unchanged.
                    AlanDegerleri_ktablodetay_seyir(Index_Bul(AlanDegerleri_ktablodetay_seyir, "a_masterid")).S_3Veri = maxid

                    For i = 0 To Sqltablo.Columns.Count - 1

                        If AlanAdlari = "" Then
                            AlanAdlari = AlanDegerleri_ktablodetay_seyir(i).S_1Adi
                            AlanDegerleri = Tip_Don(AlanDegerleri_ktablodetay_seyir(i).S_3Veri, AlanDegerleri_ktablodetay_seyir(i).S_2Tip)
                        Else
                            AlanAdlari = AlanAdlari & ", " & AlanDegerleri_ktablodetay_seyir(i).S_1Adi
                            AlanDegerleri = AlanDegerleri & ", " & Tip_Don(AlanDegerleri_ktablodetay_seyir(i).S_3Veri, AlanDegerleri_ktablodetay_seyir(i).S_2Tip)
                        End If
                    Next

                    sql = ""
                    sql = "INSERT INTO " & yildb_tablo_h & " ( "
                    sql = sql & " " & AlanAdlari
                    sql = sql & " )"
                    sql = sql & " Values ( "
                    sql = sql & " " & AlanDegerleri
                    sql = sql & " )"

                    SQL_KOS(HB_SQL, sql, True)

                Next j

            Else ' Kayıt Eklenemedi Ise
                ' When the slip insert fails, no child rows are attempted, Yeni_ID is -1, and the
                ' function returns the False held in zet_Islem.
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Bordro = zet_Islem
            End If
        End Function
    End Class

    ''' <summary>
    ''' Copies one branch row from the source to the target, refusing when the target already holds
    ''' its code.
    ''' </summary>
    Public Class Sube_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String

        Public Yeni_ID As Long = 0
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        ''' <summary>
        ''' The result fields follow the same codes as the slip copy: 0 added, 1 the same code and
        ''' name already exist, 2 missing source, code conflict or failed insert.
        ''' </summary>
        Public Function Kopyala_Sube(Id As Long) As Boolean
            Dim Sqltablo As New DataTable
            Dim htablo As New DataTable
            Dim sql As String : sql = ""
            Dim AlanAdlari As String : AlanAdlari = ""
            Dim AlanDegerleri As String : AlanDegerleri = ""

            Dim i As Integer : i = 0

            Dim XL_kayitID As Long : XL_kayitID = 0
            Dim db_alanadi_kontrol As String : db_alanadi_kontrol = ""

            Dim db_alanadi_a_id As String : db_alanadi_a_id = ""
            Dim db_alanadi_a_kod As String : db_alanadi_a_kod = ""
            Dim db_alanadi_a_adi As String : db_alanadi_a_adi = ""

            Dim tbladi As String : tbladi = ""

            Dim db_adi As String : db_adi = ""

            Dim yildb_tablo As String : yildb_tablo = ""
            Dim yildb_tablo_h As String : yildb_tablo_h = ""

            Dim maxid As Long : maxid = 0

            Dim hanekod As String : hanekod = ""
            Dim hanead As String : hanead = ""

            Dim SQL_KB As String : SQL_KB = ""
            Dim SQL_HB As String : SQL_HB = ""

            db_alanadi_a_id = "a_id"
            db_alanadi_a_kod = "a_kod"
            db_alanadi_a_adi = "a_adi"

            db_adi = ""

            ' The source table uses the tfrm prefix and the target the yfrm prefix; Id selects the
            ' source row by a_id.
            yildb_tablo = KUL.tfrm & "sube"
            yildb_tablo_h = KUL.yfrm & "sube"


            sql = "Select * "
            sql = sql & "  From " & yildb_tablo
            sql = sql & "  Where " & db_alanadi_a_id & " = " & Id


            Sqltablo = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)

            If Sqltablo.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id

                Kopyala_Sube = False
                Exit Function
            End If

            sql = "Select * "
            sql = sql & "  From " & yildb_tablo_h
            ' The target is searched by a_kod, the code, because the copy receives a new a_id.
            sql = sql & "  Where " + db_alanadi_a_kod + " = N'" & Replace(NULA(Sqltablo, 0, db_alanadi_a_kod), "'", "''") & "'"

            htablo = SQL_TABLO(HB_SQL, sql, "tablo", False, False, False)

            If htablo.Rows.Count > 0 Then
                ' The same code with the same a_adi counts as already copied, with zet_Sonuc 1;
                ' the same code with a different name is a conflict, with zet_Sonuc 2, and the
                ' message lists the clashing row.
                If NULA(Sqltablo, 0, db_alanadi_a_adi) = NULA(htablo, 0, db_alanadi_a_adi) Then
                    Yeni_ID = NULN(htablo, 0, db_alanadi_a_id)
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."

                    Kopyala_Sube = False
                    Exit Function
                Else
                    ' Even in a conflict, Yeni_ID is set to the id of the clashing target row.
                    Yeni_ID = NULN(htablo, 0, "a_id")
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID  : " & NULA(htablo, 0, "a_id")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Kod : " & NULA(htablo, 0, "a_kod")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Adi : " & NULA(htablo, 0, "a_adi")

                    Kopyala_Sube = False
                    Exit Function
                End If
            End If

            ' Only B_SQL and KUL.tfrm are swapped around MAX_SUBE; KUL.tper is not touched here.
            SQL_KB = B_SQL
            SQL_HB = KUL.tfrm

            B_SQL = HB_SQL
            KUL.tfrm = KUL.yfrm
            maxid = TSAY.MAX_SUBE(1)
            B_SQL = SQL_KB
            KUL.tfrm = SQL_HB


            Dim AlanDegerleri_tablo(Sqltablo.Columns.Count - 1) As Bilgi_Deger
            Temizle(AlanDegerleri_tablo)

            For i = 0 To Sqltablo.Columns.Count - 1
                AlanDegerleri_tablo(i).S_1Adi = Sqltablo.Columns(i).ColumnName
                AlanDegerleri_tablo(i).S_2Tip = Sqltablo.Columns(i).DataType.Name
                AlanDegerleri_tablo(i).S_3Veri = NULA(Sqltablo, 0, Sqltablo.Columns(i).ColumnName)
            Next

            ' The copy gets the next branch number from the target as its a_id.
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_id")).S_3Veri = maxid ' Fis Numarası oluşturalım

            ' The copied branch is stored with a_cari_id "0", whatever account the source row
            ' named.
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_cari_id")).S_3Veri = "0"

            For i = 0 To Sqltablo.Columns.Count - 1

                If AlanAdlari = "" Then
                    AlanAdlari = AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                Else
                    AlanAdlari = AlanAdlari & ", " & AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = AlanDegerleri & ", " & Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                End If
            Next

            sql = ""
            sql = "INSERT INTO " & yildb_tablo_h & " ( "
            sql = sql & " " & AlanAdlari
            sql = sql & " )"
            sql = sql & " Values ( "
            sql = sql & " " & AlanDegerleri
            sql = sql & " )"

            ' Yeni_ID becomes the new number on success and -1 on failure; the return value
            ' mirrors zet_Islem.
            zet_Islem = SQL_KOS(HB_SQL, sql, True)
            If zet_Islem = True Then
                Yeni_ID = maxid
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."

                Kopyala_Sube = zet_Islem
            Else
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Sube = zet_Islem
            End If
        End Function
    End Class

    ''' <summary>
    ''' Copies one currency row between databases with the same code check as the branch copy.
    ''' </summary>
    Public Class Doviz_Kopyala
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String

        Public Yeni_ID As Long = 0
        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        ''' <summary>
        ''' The duplicate check, numbering and insert steps match Kopyala_Sube; it adds an early
        ''' exit for the case where both connections are the same.
        ''' </summary>
        Public Function Kopyala_Doviz(Id As Long) As Boolean
            Dim Sqltablo As New DataTable
            Dim htablo As New DataTable
            Dim sql As String : sql = ""
            Dim AlanAdlari As String : AlanAdlari = ""
            Dim AlanDegerleri As String : AlanDegerleri = ""

            Dim i As Integer : i = 0

            Dim XL_kayitID As Long : XL_kayitID = 0
            Dim db_alanadi_kontrol As String : db_alanadi_kontrol = ""

            Dim db_alanadi_a_id As String : db_alanadi_a_id = ""
            Dim db_alanadi_a_kod As String : db_alanadi_a_kod = ""
            Dim db_alanadi_a_adi As String : db_alanadi_a_adi = ""

            Dim tbladi As String : tbladi = ""

            Dim db_adi As String : db_adi = ""

            Dim yildb_tablo As String : yildb_tablo = ""
            Dim yildb_tablo_h As String : yildb_tablo_h = ""

            Dim maxid As Long : maxid = 0

            Dim hanekod As String : hanekod = ""
            Dim hanead As String : hanead = ""

            ' When source and target are the same connection text, the row is taken as already
            ' present. The function returns True with zet_Sonuc 1 and the original Id, and runs no
            ' query.
            If HB_SQL = KB_SQL Then
                Yeni_ID = Id
                zet_Islem = True
                zet_Sonuc = 1
                zet_Bilgi = "Kayıt Zaten Var.."

                Kopyala_Doviz = True
                Exit Function
            End If

            db_alanadi_a_id = "a_id"
            db_alanadi_a_kod = "a_kod"
            db_alanadi_a_adi = "a_adi"

            db_adi = ""

            ' The table name has no prefix; only the connection differs between source and target.
            yildb_tablo = "tbl_doviz"
            yildb_tablo_h = "tbl_doviz"

            Dim SQL_KB As String : SQL_KB = ""
            Dim SQL_HB As String : SQL_HB = ""

            sql = "Select * "
            sql = sql & "  From " & yildb_tablo
            sql = sql & "  Where " & db_alanadi_a_id & " = " & Id


            Sqltablo = SQL_TABLO(KB_SQL, sql, "tablo", False, False, False)

            If Sqltablo.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi & vbCrLf & " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi & vbCrLf & " ID : " & Id

                Kopyala_Doviz = False
                Exit Function
            End If

            sql = "Select * "
            sql = sql & "  From " & yildb_tablo_h
            ' Duplicates are found by a_kod, and a matching name decides between zet_Sonuc 1 and 2
            ' exactly as in the branch copy.
            sql = sql & "  Where " + db_alanadi_a_kod + " = N'" & Replace(NULA(Sqltablo, 0, db_alanadi_a_kod), "'", "''") & "'"

            htablo = SQL_TABLO(HB_SQL, sql, "tablo", False, False, False)

            If htablo.Rows.Count > 0 Then
                If NULA(Sqltablo, 0, db_alanadi_a_adi) = NULA(htablo, 0, db_alanadi_a_adi) Then
                    Yeni_ID = NULN(htablo, 0, db_alanadi_a_id)
                    zet_Islem = False
                    zet_Sonuc = 1
                    zet_Bilgi = "Kayıt Zaten Var.."
                    Kopyala_Doviz = False
                    Exit Function
                Else
                    Yeni_ID = NULN(htablo, 0, "a_id")
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen verinin Kodu Aynı Adı Farklı Başka bir kayıt ile çakışması var."
                    zet_Bilgi = zet_Bilgi & vbCrLf & " ID  : " & NULA(htablo, 0, "a_id")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Kod : " & NULA(htablo, 0, "a_kod")
                    zet_Bilgi = zet_Bilgi & vbCrLf & " Adi : " & NULA(htablo, 0, "a_adi")
                    Kopyala_Doviz = False
                    Exit Function
                End If
            End If

            SQL_KB = B_SQL
            SQL_HB = KUL.tfrm

            B_SQL = HB_SQL
            KUL.tfrm = KUL.yfrm
            ' The new number comes from MAX_doviz while B_SQL and KUL.tfrm name the target.
            maxid = TSAY.MAX_doviz(1)
            B_SQL = SQL_KB
            KUL.tfrm = SQL_HB


            Dim AlanDegerleri_tablo(Sqltablo.Columns.Count - 1) As Bilgi_Deger
            Temizle(AlanDegerleri_tablo)

            For i = 0 To Sqltablo.Columns.Count - 1
                AlanDegerleri_tablo(i).S_1Adi = Sqltablo.Columns(i).ColumnName
                AlanDegerleri_tablo(i).S_2Tip = Sqltablo.Columns(i).DataType.Name
                AlanDegerleri_tablo(i).S_3Veri = NULA(Sqltablo, 0, Sqltablo.Columns(i).ColumnName)
            Next

            ' Only a_id is rewritten; every other currency column is copied as read.
            AlanDegerleri_tablo(Index_Bul(AlanDegerleri_tablo, "a_id")).S_3Veri = maxid ' Fis Numarası oluşturalım

            For i = 0 To Sqltablo.Columns.Count - 1

                If AlanAdlari = "" Then
                    AlanAdlari = AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                Else
                    AlanAdlari = AlanAdlari & ", " & AlanDegerleri_tablo(i).S_1Adi
                    AlanDegerleri = AlanDegerleri & ", " & Tip_Don(AlanDegerleri_tablo(i).S_3Veri, AlanDegerleri_tablo(i).S_2Tip)
                End If
            Next

            sql = ""
            sql = "INSERT INTO " & yildb_tablo_h & " ( "
            sql = sql & " " & AlanAdlari
            sql = sql & " )"
            sql = sql & " Values ( "
            sql = sql & " " & AlanDegerleri
            sql = sql & " )"

            ' On a failed insert, Yeni_ID is -1 and zet_Sonuc is 2; on success, Yeni_ID is the new
            ' number.
            zet_Islem = SQL_KOS(HB_SQL, sql, True)
            If zet_Islem = True Then
                Yeni_ID = maxid
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."

                Kopyala_Doviz = zet_Islem
            Else
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Doviz = zet_Islem
            End If
        End Function
    End Class

    Partial Public Class Cari_Virman
        ''' <summary>
        ''' Carries a success flag and a message text, like the result fields of the copy classes.
        ''' </summary>
        Public zet_Islem As Boolean
        Public zet_Bilgi As String
    End Class

End Class

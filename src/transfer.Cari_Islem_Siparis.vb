' Copies current-account vouchers and orders from a source database into a target one, re-keying
' each copied row to new ids taken from the target. Each class has the same status fields and a
' pair of connection strings. A caller sets KB_SQL and HB_SQL, calls Init, runs the copy method,
' then reads zet_Islem, zet_Sonuc, zet_Bilgi and Yeni_ID. Rows are read with SELECT *, held column
' by column in a Bilgi_Deger array, patched by column name, and written back as one INSERT each.
' Shared helpers read the globals B_SQL, KUL.tper and KUL.tfrm, so the code points these at the
' target around those calls and then restores them.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports eyaz.eyazdll4
Partial Public Class transfer

    ''' <summary>
    ''' Copies one cash-type current-account voucher from the source nakitgc table to the target's
    ''' nakitgc table. Before inserting, it copies the linked account and, for "Kapalı" vouchers,
    ''' the linked cash box. Afterwards it updates the account balance in the target and, for
    ''' "Kapalı" vouchers, writes a matching cash entry there.
    ''' </summary>
    Public Class Cari_Islem_Kopyala
        ''' <summary>
        ''' True only after the voucher row reached the target.
        ''' </summary>
        Public zet_Islem As Boolean
        ''' <summary>
        ''' 0 means success. 2 means a failure, and 99 means the user stopped the copy over a
        ''' repeated islemno.
        ''' </summary>
        Public zet_Sonuc As Long = 0
        ''' <summary>
        ''' User-facing text explaining the result, with lines joined by vbCrLf or vbNewLine.
        ''' </summary>
        Public zet_Bilgi As String
        ''' <summary>
        ''' New target a_id on success. Most failures set -1. When the accounting-plan copy fails,
        ''' this holds that copy's Yeni_ID of 0.
        ''' </summary>
        Public Yeni_ID As Long = 0

        ''' <summary>
        ''' Source connection string. It must be set before Init.
        ''' </summary>
        Public KB_SQL As String = ""
        ''' <summary>
        ''' Target connection string. The INSERT and the balance and cash updates run against it.
        ''' </summary>
        Public HB_SQL As String = ""

        ''' <summary>
        ''' Publishes this instance's two connection strings through XKB_SQL and XHB_SQL for code
        ''' that reads those names, so it must run after both fields are set.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        ''' <summary>
        ''' Only Tur 23 (payment to account) and Tur 24 (collection from account) are handled, in
        ''' two branches that differ only in the balance code ("A+" or "B+") and the cash-entry
        ''' call. For any other Tur no branch runs, and the function returns False without touching
        ''' the status fields. Any early exit returns False with the status fields set. Otherwise
        ''' the result follows the INSERT.
        ''' </summary>
        Public Function Fisi_Yedekle(Tur As Long, Id As Long) As Boolean

            Dim iID As Long = 0
            Dim iID_Kasa As Long = 0
            Dim Eski_Tper As String = "", Eski_Tfrm As String = "", Yeni_Tfrm As String = ""
            Dim Iptal As Long = 0
            Dim Kaynak_Veri As Long = 0
            Dim Hedef_Veri As Long = 0
            Dim SQLi As String = "", SQLa As String = "", SQLx As String = ""
            Dim Tablo As New DataTable
            Dim tblx As DataTable
            Dim SQL As String = ""
            Dim Hedef_Son_No As Long = 0

            Dim Kolon_Isimleri As String = ""
            Dim Kolon_Veriler As String = ""

            Dim Simdi_Yedekleniyor As Integer = 0

            Dim Yeni_Id_Karsiligi As Long = 0
            Dim Eski_Id_Karsiligi As Long = 0

            Dim Hata_Devam_Edelim As Boolean = False

            Dim XST_a_sno As String = "", XST_a_adi As String = "", XST_XTRStok_id As Long = 0, XNT_fis As Boolean = False

            Dim kaynak_tabloX As String = "", hedef_tabloX As String = ""
            Dim islTutar As Double = 0

            Dim ISL_Tarih As String = ""
            Dim ISL_Aciklama As String = ""
            Dim ISL_Dekont As New eyaz.Kasa_Dekont()

            '--------------------------------------------------------------------
            'Kaynaktaki Dekontlari okutuyoruz
            '--------------------------------------------------------------------
            SQL = ""
            ' Reads the voucher header used for the account id, the cash-box id, the "Kapalı" flag
            ' and the islemno. It goes through the global B_SQL and KUL.tper, not KB_SQL.
            SQL = "SELECT a_cka, a_ckasa_id, a_cari_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            SQL = SQL + " FROM " + KUL.tper + "nakitgc "
            SQL = SQL + " WHERE a_tur=" + Tur.ToString + " AND a_id=" + Id.ToString + ""
            Dim vFis As DataTable = SQL_TABLO(B_SQL, SQL, "FIS", False, False, False)

            '------------------------------------------------
            'Yedekli tabloda aynı id ile fiş varmıymış ona bakalım
            '------------------------------------------------
            SQL = ""
            SQL = "SELECT a_cka, a_ckasa_id, a_kasa_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_tur, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            SQL = SQL + " FROM " + KUL.yper + "nakitgc "
            ' The islemno is placed in a quoted N'' literal with each apostrophe doubled, so ab'c
            ' becomes ab''c.
            SQL = SQL + " WHERE a_tur=" + Tur.ToString + " AND a_islemno =N'" + Replace(NULA(vFis, 0, "a_islemno"), "'", "''") + "'"

            ' Looks for a voucher of the same Tur and islemno that already exists in the target
            ' period tables.
            Dim yFis As DataTable = SQL_TABLO(KUL.Y_SQL, SQL, "YFIS", False, False, False)

            '------------------------------------------------
            'Islem Nosu tekrarlıyorsa kullanıcı ne yapsın bakalım
            '------------------------------------------------
            If yFis.Rows.Count <> 0 Then
                ' Only a No answer stops the copy. A Yes answer goes on and creates a second
                ' target voucher with the same islemno.
                If SORU("Uyarı", "Yedeklenmek istenilen işlem numarası tekrarlıyor. Yinede Yedeklemek İstiyor musunuz?", "HE") = XL_Hayir Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 99
                    zet_Bilgi = "İşlem No Tekrarı " + vbCrLf + "Kullanıcı Tarafından Yedekleme İptal Edildi."
                    Return False
                End If
            End If

            'Cariyi kopyala
            Dim Kopyala_Cari As New Cari_Kopyala
            Kopyala_Cari.KB_SQL = B_SQL
            Kopyala_Cari.HB_SQL = KUL.Y_SQL
            Kopyala_Cari.Init()
            ' The account must exist in the target first, because the copied voucher's a_cari_id
            ' and a_ref_id are set to its target id.
            Kopyala_Cari.Kopyala_Cari(NULN(vFis, 0, "a_cari_id"))
            If Kopyala_Cari.zet_Islem = False Then
                ' A failed account copy with zet_Sonuc 1 is still accepted, and its Yeni_ID is
                ' used. Any other failure stops with zet_Sonuc 2 and the account copier's message.
                If Kopyala_Cari.zet_Sonuc = 1 Then
                    iID = Kopyala_Cari.Yeni_ID
                Else
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Cari " + vbCrLf + Kopyala_Cari.zet_Bilgi
                    Return False
                End If
            Else
                iID = Kopyala_Cari.Yeni_ID
            End If

            ' Only "Kapalı" vouchers carry a cash box. For the others, iID_Kasa stays 0, and 0
            ' goes into a_ckasa_id.
            If NULA(vFis, 0, "a_cka") = "Kapalı" Then
                'Kasayı Kopyala
                Dim Kopyala_Kasa As New Kasa_Kopyala
                Kopyala_Kasa.KB_SQL = B_SQL
                Kopyala_Kasa.HB_SQL = KUL.Y_SQL
                Kopyala_Kasa.Init()
                ' Uses the same acceptance rule as the account copy: a failure with zet_Sonuc 1
                ' still yields a usable Yeni_ID.
                Kopyala_Kasa.Kopyala_Kasa(NULN(vFis, 0, "a_ckasa_id"))
                If Kopyala_Kasa.zet_Islem = False Then
                    If Kopyala_Kasa.zet_Sonuc = 1 Then
                        iID_Kasa = Kopyala_Kasa.Yeni_ID
                    Else
                        Yeni_ID = -1
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = "İşlem Kasa " + vbCrLf + Kopyala_Kasa.zet_Bilgi
                        Return False
                    End If
                Else
                    iID_Kasa = Kopyala_Kasa.Yeni_ID
                End If
            End If

            '--------------------------------------------------
            'Cari Dekontlar
            '--------------------------------------------------
            kaynak_tabloX = KUL.tper + "nakitgc"
            hedef_tabloX = KUL.yper + "nakitgc"

            If Tur = 23 Then 'Cariye Tediye Dekontları
                SQL = "Select * "
                SQL = SQL + "  From " + kaynak_tabloX
                SQL = SQL + "  Where a_tur = " + Tur.ToString + " AND a_id = " + Id.ToString + ""
                ' Reads the full row again through KB_SQL with SELECT *, so every source column is
                ' carried over. No row means the record is gone, and the copy stops.
                tblx = SQL_TABLO(KB_SQL, SQL, "tablo", False, False, False)
                If tblx.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi + vbNewLine + " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi + vbNewLine + " ID : " + Id.ToString
                    Return False
                End If

                ' TSAY.MAX_FIS_CH reads the globals, so they are pointed at the target to get the
                ' next target number and then restored right away. Leaving them switched would
                ' send later source reads to the target.
                SQLa = B_SQL : SQLx = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper
                Yeni_Id_Karsiligi = TSAY.MAX_FIS_CH(Tur, 1)
                Hedef_Veri = Yeni_Id_Karsiligi
                B_SQL = SQLa : KUL.tper = SQLx

                Dim udt() As Bilgi_Deger
                ' One slot per column, in column order. The INSERT below relies on that same
                ' order.
                ReDim udt(tblx.Columns.Count - 1)
                Temizle(udt)

                For Sx = 0 To tblx.Columns.Count - 1
                    udt(Sx).S_1Adi = tblx.Columns(Sx).ColumnName
                    udt(Sx).S_2Tip = tblx.Columns(Sx).DataType.Name
                    ' Only row 0 is copied, because a_tur plus a_id selects one voucher.
                    udt(Sx).S_3Veri = NULA(tblx, 0, tblx.Columns(Sx).ColumnName)
                Next

                ' The new number goes into both a_id and a_yerid. The target account id goes into
                ' both a_ref_id and a_cari_id.
                udt(Index_Bul(udt, "a_id")).S_3Veri = Yeni_Id_Karsiligi
                udt(Index_Bul(udt, "a_yerid")).S_3Veri = Yeni_Id_Karsiligi
                udt(Index_Bul(udt, "a_ref_id")).S_3Veri = iID
                udt(Index_Bul(udt, "a_cari_id")).S_3Veri = iID
                udt(Index_Bul(udt, "a_ckasa_id")).S_3Veri = iID_Kasa

                ISL_Tarih = udt(Index_Bul(udt, "a_tarih")).S_3Veri
                ISL_Aciklama = udt(Index_Bul(udt, "a_ack")).S_3Veri

                'Cari Hareket Tablosunu Güncelleyelim
                islTutar = Val(udt(Index_Bul(udt, "a_mebla")).S_3Veri)

                ' When parameter 101 is zero, the accounting-plan link is cleared to "0".
                ' Otherwise the plan account is copied to the target, and a returned id of 0 is
                ' treated as failure.
                If Val(Parametre(-1, "101")) = 0 Then
                    udt(Index_Bul(udt, "a_hplan_id")).S_3Veri = "0"
                Else
                    Dim Kopyala_Muhasebe As New Muhasebe_Kopyala
                    Kopyala_Muhasebe.Init()
                    Kopyala_Muhasebe.Kopyala_Hesap(udt(Index_Bul(udt, "a_hplan_id")).S_3Veri, "")
                    If Kopyala_Muhasebe.Yeni_ID = 0 Then
                        Yeni_ID = Kopyala_Muhasebe.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = Kopyala_Muhasebe.zet_Bilgi
                        Return False
                    Else
                        udt(Index_Bul(udt, "a_hplan_id")).S_3Veri = Kopyala_Muhasebe.Yeni_ID
                    End If
                End If

                Kolon_Isimleri = ""
                Kolon_Veriler = ""
                ' Builds matching, comma-separated column and value lists. For example, columns
                ' a_id and a_ack give "a_id, a_ack", plus their two Tip_Don-formatted values in
                ' the same order.
                For Sx = 0 To tblx.Columns.Count - 1
                    If Kolon_Isimleri = "" Then
                        Kolon_Isimleri = udt(Sx).S_1Adi
                        Kolon_Veriler = Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                    Else
                        Kolon_Isimleri = Kolon_Isimleri + ", " + udt(Sx).S_1Adi
                        Kolon_Veriler = Kolon_Veriler + ", " + Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                    End If
                Next

                SQL = ""
                SQL = "INSERT INTO " + hedef_tabloX + " ( "
                SQL = SQL + " " + Kolon_Isimleri
                SQL = SQL + " )"
                SQL = SQL + " Values ( "
                SQL = SQL + " " + Kolon_Veriler
                SQL = SQL + " )"

                ' The INSERT goes to HB_SQL. Everything that follows depends on it succeeding,
                ' because the balance and cash steps run only in the success branch.
                zet_Islem = SQL_KOS(HB_SQL, SQL, True)
                If zet_Islem = True Then
                    Yeni_ID = Hedef_Veri
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    'Cari Hareket Guncelleyelim
                    SQLa = B_SQL : SQLi = KUL.tfrm : SQLx = KUL.tper
                    ' Switches all three globals to the target, because cari_guncelle and the
                    ' cash-entry call below work through them. They stay switched until the
                    ' restore that follows the cash entry.
                    B_SQL = HB_SQL : KUL.tfrm = KUL.yfrm : KUL.tper = KUL.yper
                    ' A payment voucher (Tur 23) updates the target account with code "A+" and the
                    ' parsed amount.
                    BG.cari_guncelle(iID, islTutar, "A+")

                    ' A "Kapalı" voucher also gets a cash payment entry in the target. It
                    ' references the new voucher through a_yerid and the voucher type through
                    ' a_yertur.
                    If NULA(vFis, 0, "a_cka") = "Kapalı" Then
                        'Kasa Hareketi Yaz :)
                        ISL_Dekont.VERI.Temizle()
                        ISL_Dekont.VERI.K04_a_kasa_id = iID_Kasa
                        ISL_Dekont.VERI.K05_a_cari_id = iID
                        ISL_Dekont.VERI.K10_a_ref_id = iID
                        ISL_Dekont.VERI.K11_a_tarih = ISL_Tarih
                        ' The entry's description is the voucher text prefixed with "Kapalı Dekont
                        ' :".
                        ISL_Dekont.VERI.K12_a_ack = "Kapalı Dekont :" + ISL_Aciklama
                        ISL_Dekont.VERI.K13_a_mebla = islTutar
                        ISL_Dekont.VERI.K15_a_yer = "CARI"
                        ISL_Dekont.VERI.K16_a_yerid = Hedef_Veri
                        ISL_Dekont.VERI.K17_a_yertur = Val(Tur)
                        ISL_Dekont.EKLE_Kasa_Tediye_Fisi("CARI")
                    End If

                    'Geri Al
                    B_SQL = SQLa : KUL.tfrm = SQLi : KUL.tper = SQLx

                Else
                    ' No globals were switched on this path, so nothing needs restoring.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If
            End If

            If Tur = 24 Then 'Cariden Tahsilat Dekontları
                SQL = "Select * "
                SQL = SQL + "  From " + kaynak_tabloX
                SQL = SQL + "  Where a_tur = " + Tur.ToString + " AND a_id = " + Id.ToString + ""
                ' Same flow as the Tur 23 branch, run for collection vouchers.
                tblx = SQL_TABLO(KB_SQL, SQL, "tablo", False, False, False)
                If tblx.Rows.Count = 0 Then
                    Yeni_ID = -1
                    zet_Islem = False
                    zet_Sonuc = 2
                    zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                    zet_Bilgi = zet_Bilgi + vbNewLine + " Başka bir kullanıcı bu kaydı silmiş olabilir."
                    zet_Bilgi = zet_Bilgi + vbNewLine + " ID : " + Id.ToString
                    Return False
                End If

                ' Switches only B_SQL and KUL.tper for numbering, just as the payment branch does.
                SQLa = B_SQL : SQLx = KUL.tper
                B_SQL = HB_SQL
                KUL.tper = KUL.yper
                Yeni_Id_Karsiligi = TSAY.MAX_FIS_CH(Tur, 1)
                Hedef_Veri = Yeni_Id_Karsiligi
                B_SQL = SQLa : KUL.tper = SQLx

                Dim udt() As Bilgi_Deger
                ReDim udt(tblx.Columns.Count - 1)
                Temizle(udt)

                For Sx = 0 To tblx.Columns.Count - 1
                    udt(Sx).S_1Adi = tblx.Columns(Sx).ColumnName
                    udt(Sx).S_2Tip = tblx.Columns(Sx).DataType.Name
                    udt(Sx).S_3Veri = NULA(tblx, 0, tblx.Columns(Sx).ColumnName)
                Next

                ' Re-keyed the same way as in the payment branch: the new number goes into a_id
                ' and a_yerid, and the target account id into a_ref_id and a_cari_id.
                udt(Index_Bul(udt, "a_id")).S_3Veri = Yeni_Id_Karsiligi
                udt(Index_Bul(udt, "a_yerid")).S_3Veri = Yeni_Id_Karsiligi
                udt(Index_Bul(udt, "a_ref_id")).S_3Veri = iID
                udt(Index_Bul(udt, "a_cari_id")).S_3Veri = iID
                udt(Index_Bul(udt, "a_ckasa_id")).S_3Veri = iID_Kasa

                ISL_Tarih = udt(Index_Bul(udt, "a_tarih")).S_3Veri
                ISL_Aciklama = udt(Index_Bul(udt, "a_ack")).S_3Veri

                'Cari Hareket Tablosunu Güncelleyelim
                islTutar = Val(udt(Index_Bul(udt, "a_mebla")).S_3Veri)

                ' Handled by the same parameter-101 rule. A zero return from the plan copy aborts
                ' before any insert.
                If Val(Parametre(-1, "101")) = 0 Then
                    udt(Index_Bul(udt, "a_hplan_id")).S_3Veri = "0"
                Else
                    Dim Kopyala_Muhasebe As New Muhasebe_Kopyala
                    Kopyala_Muhasebe.Init()
                    Kopyala_Muhasebe.Kopyala_Hesap(udt(Index_Bul(udt, "a_hplan_id")).S_3Veri, "")
                    If Kopyala_Muhasebe.Yeni_ID = 0 Then
                        Yeni_ID = Kopyala_Muhasebe.Yeni_ID
                        zet_Islem = False
                        zet_Sonuc = 2
                        zet_Bilgi = Kopyala_Muhasebe.zet_Bilgi
                        Return False
                    Else
                        udt(Index_Bul(udt, "a_hplan_id")).S_3Veri = Kopyala_Muhasebe.Yeni_ID
                    End If
                End If

                Kolon_Isimleri = ""
                Kolon_Veriler = ""
                For Sx = 0 To tblx.Columns.Count - 1
                    If Kolon_Isimleri = "" Then
                        Kolon_Isimleri = udt(Sx).S_1Adi
                        Kolon_Veriler = Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                    Else
                        Kolon_Isimleri = Kolon_Isimleri + ", " + udt(Sx).S_1Adi
                        Kolon_Veriler = Kolon_Veriler + ", " + Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                    End If
                Next

                SQL = ""
                SQL = "INSERT INTO " + hedef_tabloX + " ( "
                SQL = SQL + " " + Kolon_Isimleri
                SQL = SQL + " )"
                SQL = SQL + " Values ( "
                SQL = SQL + " " + Kolon_Veriler
                SQL = SQL + " )"

                ' Only when this INSERT succeeds does the balance update and the cash entry
                ' follow.
                zet_Islem = SQL_KOS(HB_SQL, SQL, True)
                If zet_Islem = True Then
                    Yeni_ID = Hedef_Veri
                    zet_Sonuc = 0
                    zet_Bilgi = "Kayıt Başarı İle Eklendi."
                    Fisi_Yedekle = zet_Islem

                    'Cari Hareket Guncelleyelim
                    SQLa = B_SQL : SQLi = KUL.tfrm : SQLx = KUL.tper
                    B_SQL = HB_SQL : KUL.tfrm = KUL.yfrm : KUL.tper = KUL.yper
                    ' A collection voucher (Tur 24) uses code "B+", where payments use "A+".
                    BG.cari_guncelle(iID, islTutar, "B+")

                    ' Writes a cash collection entry rather than a payment entry, with the same
                    ' fields filled.
                    If NULA(vFis, 0, "a_cka") = "Kapalı" Then
                        'Kasa Hareketi Yaz :)
                        ISL_Dekont.VERI.Temizle()
                        ISL_Dekont.VERI.K04_a_kasa_id = iID_Kasa
                        ISL_Dekont.VERI.K05_a_cari_id = iID
                        ISL_Dekont.VERI.K10_a_ref_id = iID
                        ISL_Dekont.VERI.K11_a_tarih = ISL_Tarih
                        ISL_Dekont.VERI.K12_a_ack = "Kapalı Dekont :" + ISL_Aciklama
                        ISL_Dekont.VERI.K13_a_mebla = islTutar
                        ISL_Dekont.VERI.K15_a_yer = "CARI"
                        ISL_Dekont.VERI.K16_a_yerid = Hedef_Veri
                        ISL_Dekont.VERI.K17_a_yertur = Val(Tur)
                        ISL_Dekont.EKLE_Kasa_Tahsilat_Fisi("CARI")
                    End If
                    'Geri Al
                    B_SQL = SQLa : KUL.tfrm = SQLi : KUL.tper = SQLx

                Else
                    ' As in the payment branch, a failed INSERT leaves the balance and cash
                    ' untouched.
                    Yeni_ID = -1
                    zet_Sonuc = 2
                    zet_Bilgi = "SQL ekleme işlemi başarısız."
                    Fisi_Yedekle = zet_Islem
                End If
            End If
            '--------------------------------------------------
            'Cari Dekontlar
            '--------------------------------------------------

        End Function

    End Class
    ''' <summary>
    ''' Copies one order, meaning its sipmas header and all its sipdet lines, from the source to the
    ''' target. It gives the order a new number and a 10-digit code, and moves it to the given
    ''' account and depot. Stock ids on the lines are translated through a caller-supplied mapping
    ''' table.
    ''' </summary>
    Public Class Sip_Kopyala
        ''' <summary>
        ''' True only when the header and every line were inserted.
        ''' </summary>
        Public zet_Islem As Boolean
        ''' <summary>
        ''' 0 means success. 2 means a missing source row, a failed header insert or a failed line,
        ''' and 3 means the user cancelled over a repeated document number.
        ''' </summary>
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        ''' <summary>
        ''' New target order number. It is -1 if the header insert failed, 0 after a user cancel,
        ''' and the source Id when the source row was missing.
        ''' </summary>
        Public Yeni_ID As Long = 0

        ''' <summary>
        ''' Source connection, which is used for reading the header and its lines.
        ''' </summary>
        Public KB_SQL As String = ""
        ''' <summary>
        ''' Target connection, which is used for the duplicate check and all inserts.
        ''' </summary>
        Public HB_SQL As String = ""

        ''' <summary>
        ''' Must run after KB_SQL and HB_SQL are set, because it copies them into XKB_SQL and
        ''' XHB_SQL.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

        ''' <summary>
        ''' Cid and Did replace the account and depot ids on the header and on every line. KK must
        ''' have sid and sidnew columns. When a line's stock id matches a sid, it is replaced by
        ''' that row's sidnew. Unmatched stock ids are copied as they are.
        ''' </summary>
        Public Function Kopyala_Sip(Tur As Long, Id As Long, Cid As Long, Did As Long, ByRef KK As DataTable) As Boolean
            Dim Tablo As New DataTable
            Dim tblx As New DataTable
            Dim SQL As String = ""
            Dim Kolon_Isimleri As String = ""
            Dim Kolon_Veriler As String = ""
            Dim i As Integer = 0
            Dim Simdi_Yedekleniyor As Integer = 0
            Dim Yeni_Id_Karsiligi As Long = 0
            Dim Eski_Id_Karsiligi As Long = 0

            Dim kt& = 0, Yeni_ID_Det As Long = 0, st& = 0

            Dim SofX_Tablo As String = "", HofX_Tablo As String = ""

            Dim Yeni_Sip_Fis_No As Long = 0

            Dim yeniStokID As String = ""
            Dim kayitsayisi As Long = 0

            Dim AgirTutar As Double = 0

            Dim SipKod As String = "", SipKod_Sayi As String = ""
            Dim Yeni_SipKod As String = ""

            Dim XNT_fis As Boolean = False
            Dim Satir_Hata As Boolean = False

            SofX_Tablo = KUL.tper + "sipmas"
            HofX_Tablo = KUL.yper + "sipmas"

            SQL = "Select * "
            SQL = SQL + "  From " + SofX_Tablo
            SQL = SQL + "  Where a_tur = " + Tur.ToString + " and a_id = " + Id.ToString + ""
            ' No header row means nothing is copied, and Yeni_ID is left as the requested Id.
            Tablo = SQL_TABLO(KB_SQL, SQL, "tablo", False, False, False)
            If Tablo.Rows.Count = 0 Then
                Yeni_ID = Id
                zet_Islem = False
                zet_Sonuc = 2
                zet_Bilgi = "Yedeklenmek istenilen veri Bulunamadı."
                zet_Bilgi = zet_Bilgi + vbNewLine + " Başka bir kullanıcı bu kaydı silmiş olabilir."
                zet_Bilgi = zet_Bilgi + vbNewLine + "Tur : " + Tur.ToString
                zet_Bilgi = zet_Bilgi + vbNewLine + " ID : " + Id.ToString
                Return False
            End If

            SQL = "Select * "
            SQL = SQL + "  From " + HofX_Tablo
            ' Checks the target for the same Tur and document number (a_bno), with apostrophes
            ' doubled for the N'' literal.
            SQL = SQL + "  Where a_tur = " + Tur.ToString + " and a_bno = N'" + Replace(NULA(Tablo, 0, "a_bno"), "'", "''") + "'"
            tblx = SQL_TABLO(HB_SQL, SQL, "tablo", False, False, False)
            If tblx.Rows.Count > 0 Then
                ' Only a No answer cancels. A Yes answer lets a second order with the same a_bno
                ' into the target.
                If SORU("Uyarı", "Aynı belge nosunu sahip bir kayıt var. Kaydı yinede yedekleyelim mi?", "HE") = XL_Hayir Then
                    Yeni_ID = 0
                    zet_Islem = False
                    zet_Sonuc = 3
                    zet_Bilgi = "Kullanıcı yedekleme isteğini sonlandırdı. Belge nosu tekrarlıyordu."
                    Return False
                End If
            End If

            ' The old values are saved in locals so that all three globals can be restored exactly
            ' once TSAY.MAX_FIS_SIP has read the target's next order number.
            Dim ESKI_B_SQL As String = B_SQL
            Dim ESKI_KUL_tfrm As String = KUL.tfrm
            Dim ESKI_KUL_tper As String = KUL.tper
            B_SQL = HB_SQL
            KUL.tfrm = KUL.yfrm
            KUL.tper = KUL.yper
            Yeni_Sip_Fis_No = TSAY.MAX_FIS_SIP(Tur, 1, "")
            B_SQL = ESKI_B_SQL
            KUL.tfrm = ESKI_KUL_tfrm
            KUL.tper = ESKI_KUL_tper

            Dim udt() As Bilgi_Deger
            ReDim udt(Tablo.Columns.Count - 1)
            Temizle(udt)
            For Sx = 0 To Tablo.Columns.Count - 1
                udt(Sx).S_1Adi = Tablo.Columns(Sx).ColumnName
                udt(Sx).S_2Tip = Tablo.Columns(Sx).DataType.Name
                udt(Sx).S_3Veri = NULA(Tablo, 0, Tablo.Columns(Sx).ColumnName)
            Next
            ' The header is re-keyed to the new number, the caller's account and depot, and "H" in
            ' both a_cyansit and a_syansit.
            udt(Index_Bul(udt, "a_id")).S_3Veri = Yeni_Sip_Fis_No
            udt(Index_Bul(udt, "a_cari_id")).S_3Veri = Cid
            udt(Index_Bul(udt, "a_ambar_id")).S_3Veri = Did
            udt(Index_Bul(udt, "a_cyansit")).S_3Veri = "H"
            udt(Index_Bul(udt, "a_syansit")).S_3Veri = "H"

            ' Str puts a leading space before positive numbers, so Trim is needed. For example,
            ' 123 becomes " 123", then "123", then "0000000123". Codes of ten or more digits are
            ' left unpadded.
            SipKod = Trim(Str(Yeni_Sip_Fis_No))
            If Len(SipKod) < 10 Then
                SipKod = New String("0"c, 10 - Len(SipKod)) + SipKod
            End If
            udt(Index_Bul(udt, "a_kod")).S_3Veri = SipKod
            Kolon_Isimleri = ""
            Kolon_Veriler = ""
            For Sx = 0 To Tablo.Columns.Count - 1
                If Kolon_Isimleri = "" Then
                    Kolon_Isimleri = udt(Sx).S_1Adi
                    Kolon_Veriler = Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                Else
                    Kolon_Isimleri = Kolon_Isimleri + ", " + udt(Sx).S_1Adi
                    Kolon_Veriler = Kolon_Veriler + ", " + Tip_Don(udt(Sx).S_3Veri, udt(Sx).S_2Tip)
                End If
            Next
            SQL = ""
            SQL = "INSERT INTO " + HofX_Tablo + " ( "
            SQL = SQL + " " + Kolon_Isimleri
            SQL = SQL + " )"
            SQL = SQL + " Values ( "
            SQL = SQL + " " + Kolon_Veriler
            SQL = SQL + " )"

            ' Lines are copied only after the header insert succeeds. If it fails, Yeni_ID is set
            ' to -1 and no lines are read.
            zet_Islem = SQL_KOS(HB_SQL, SQL, True)
            If zet_Islem = True Then
                'Bağlı Tablolarıda yedekleyelim
                Yeni_ID = Yeni_Sip_Fis_No
                zet_Sonuc = 0
                zet_Bilgi = "Kayıt Başarı İle Eklendi."
                Kopyala_Sip = zet_Islem
                'Sip Detayları Yedekle
                SQL = "Select * "
                SQL = SQL + "  From " + KUL.tper + "sipdet"
                SQL = SQL + "  Where a_tur = " + Tur.ToString + " and a_id = " + Id.ToString + ""
                ' The lines are read from the source period's sipdet by the original Tur and Id,
                ' before those ids are rewritten.
                Tablo = SQL_TABLO(KB_SQL, SQL, "tablo", False, False, False)
                If Tablo.Rows.Count > 0 Then
                    Dim udtx() As Bilgi_Deger
                    ReDim udtx(Tablo.Columns.Count - 1)

                    ' Each line becomes its own INSERT, and the loop goes on past a failed one. A
                    ' failure leaves the header and any earlier lines in the target.
                    For kt = 0 To Tablo.Rows.Count - 1

                        Kolon_Isimleri = ""
                        Kolon_Veriler = ""
                        ' The array is reused for every line, so it is cleared first, and each
                        ' slot is fully refilled below.
                        Temizle(udtx)

                        For Sx = 0 To Tablo.Columns.Count - 1
                            udtx(Sx).S_1Adi = Tablo.Columns(Sx).ColumnName
                            udtx(Sx).S_2Tip = Tablo.Columns(Sx).DataType.Name
                            udtx(Sx).S_3Veri = NULA(Tablo, kt, Tablo.Columns(Sx).ColumnName)
                        Next

                        ' Each line gets the new order number and the caller's account and depot,
                        ' so it stays linked to the new header.
                        udtx(Index_Bul(udtx, "a_id")).S_3Veri = Yeni_Sip_Fis_No
                        udtx(Index_Bul(udtx, "a_cari_id")).S_3Veri = Cid
                        udtx(Index_Bul(udtx, "a_ambar_id")).S_3Veri = Did


                        'Stok Karşılıklarını Aktar--------------------------------
                        yeniStokID = udtx(Index_Bul(udtx, "a_stok_id")).S_3Veri
                        ' A linear scan that stops at the first sid equal to the line's stock id.
                        ' Both sides are compared as the strings returned by NULA.
                        For st = 0 To KK.Rows.Count - 1
                            If NULA(KK, st, "sid") = yeniStokID Then
                                udtx(Index_Bul(udtx, "a_stok_id")).S_3Veri = NULA(KK, st, "sidnew")
                                Exit For
                            End If
                        Next

                        For Sx = 0 To Tablo.Columns.Count - 1
                            If Kolon_Isimleri = "" Then
                                Kolon_Isimleri = udtx(Sx).S_1Adi
                                Kolon_Veriler = Tip_Don(udtx(Sx).S_3Veri, udtx(Sx).S_2Tip)
                            Else
                                Kolon_Isimleri = Kolon_Isimleri + ", " + udtx(Sx).S_1Adi
                                Kolon_Veriler = Kolon_Veriler + ", " + Tip_Don(udtx(Sx).S_3Veri, udtx(Sx).S_2Tip)
                            End If
                        Next
                        SQL = ""
                        SQL = "INSERT INTO " + KUL.yper + "sipdet ( "
                        SQL = SQL + " " + Kolon_Isimleri
                        SQL = SQL + " )"
                        SQL = SQL + " Values ( "
                        SQL = SQL + " " + Kolon_Veriler
                        SQL = SQL + " )"
                        ' A failed line is recorded, and the result below is then reported as
                        ' False.
                        If SQL_KOS(HB_SQL, SQL, False) = False Then Satir_Hata = True
                    Next
                End If

                ' Runs whether or not any line failed, using the source Tur and Id and the new
                ' order number.
                EK_NOT_KOPYALA(Tur, Id, Yeni_Sip_Fis_No)

                Yeni_ID = Yeni_Sip_Fis_No
                ' A line failure still reports the new code in zet_Bilgi, because the header
                ' already exists in the target under that number.
                If Satir_Hata Then
                    zet_Sonuc = 2
                    zet_Bilgi = "Sipariş satırları eklenemedi. Yeni İşlem No : " + SipKod
                    Kopyala_Sip = False
                    zet_Islem = False
                Else
                    zet_Sonuc = 0
                    zet_Bilgi = "Yeni İşlem No : " + SipKod
                    Kopyala_Sip = True
                    zet_Islem = True
                End If
            Else
                ' The header insert failed, so no lines or notes were copied.
                Yeni_ID = -1
                zet_Sonuc = 2
                zet_Bilgi = "SQL ekleme işlemi başarısız."
                Kopyala_Sip = False
                zet_Islem = False
            End If
        End Function
    End Class
    Partial Public Class Banka_Islem_Kopyala
        ''' <summary>
        ''' Uses the same status fields and setup as the two copy classes above.
        ''' </summary>
        Public zet_Islem As Boolean
        Public zet_Sonuc As Long = 0
        Public zet_Bilgi As String
        Public Yeni_ID As Long = 0

        Public KB_SQL As String = ""
        Public HB_SQL As String = ""

        ''' <summary>
        ''' Copies the two connection strings into XKB_SQL and XHB_SQL, so it must be called after
        ''' both are set.
        ''' </summary>
        Public Sub Init()
            XKB_SQL = KB_SQL
            XHB_SQL = HB_SQL
        End Sub

    End Class

End Class

' Holds application-wide state (shared form instances, permission and license tables, printer-port
' interop declarations) and helpers for accounting, cash, stock and quote records. Each helper
' builds a SQL string with the table prefix KUL.tfrm or KUL.tper, reads through SQL_TABLO or
' writes through SQL_KOS, and takes values from row 0 with NULA or NULN. Validation helpers show a
' warning through MKUTU or SORU and return False or 0, so the caller can stop a save.
' Muh_Hesap_Olustur only creates accounts under a parent of type "A", which AnaHesabaDonustur can
' set. Teklif_Baglanti_Ekle writes the quote link that Teklif_Baglantisi_Duzelt later reads to
' adjust closed quantities.
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports GALBEREX.StokKodYaz.kodsinif
Imports System.CodeDom.Compiler
Imports Microsoft.Win32
Imports eyaz
Imports ELisansController
Imports ELisansExtensions
Imports System.IO

Partial Module genel
    Public PS_FIY_Yok As Boolean = False

    ''RAPORLAMA DEGİSKENLERİ
    Public RAP_YOL As String
    Public demo_mod As Boolean
    'DİGER DEĞİSKENLER
    Public SQL_TH As Threading.Thread

    Public SQL_RC As New List(Of eyazdll4.SQL_Hatalari)
    ''' <summary>
    ''' Evaluated once, when the module is first used, so a later change to the web connection
    ''' source is not seen until restart.
    ''' </summary>
    Public WBSQL As String = eyazdll4.WebConStr()
    Public LPT_KEY As New A_LPTKEY
    ''' <summary>
    ''' Starts as an empty table named "Lisans" with no columns, so code must add its schema before
    ''' any rows.
    ''' </summary>
    Public Lisans_Table As New DataTable("Lisans")
    Public Lisans_Data As [String]()
    Public F As Form
    Public FIS_ICERIK As New DataTable
    Public MaliDonemKontrolPrm As Integer = 0
    Public U_YONET As New A_YONET ''KULLANICI YONETİM PANELİ

    'Define the structure for passing the security.
    <StructLayout(LayoutKind.Sequential)>
    Public Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure
    Public Const GENERIC_WRITE As Integer = &H40000000 ' Write access.
    Public Const OPEN_EXISTING As Integer = 3          ' Opens only if file exists.
    Public Const FILE_SHARE_WRITE As Integer = &H2     ' Open in write mode.
    Private LPTPORT As String
    Private hPort As Integer
    Private hPortP As IntPtr
    Private retval As Integer
    ''' <summary>
    ''' Binds to the ANSI entry point through the CreateFileA alias and returns the raw handle as an
    ''' Integer, to be used with the GENERIC_WRITE, FILE_SHARE_WRITE and OPEN_EXISTING constants
    ''' above and released with CloseHandle.
    ''' </summary>
    Public Declare Function CreateFile Lib "kernel32" Alias "CreateFileA" (
    ByVal lpFileName As String,
    ByVal dwDesiredAccess As Integer,
    ByVal dwShareMode As Integer,
    <MarshalAs(UnmanagedType.Struct)> ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES,
    ByVal dwCreationDisposition As Integer,
    ByVal dwFlagsAndAttributes As Integer,
    ByVal hTemplateFile As Integer) As Integer
    Public Declare Function CloseHandle Lib "kernel32" (ByVal hObject As Integer) As Integer

    ''' <summary>
    ''' These forms are created once, at first use of the module, and shared by every caller, so
    ''' values left on them carry over between uses.
    ''' </summary>
    Public BP As New bilgi
    Public F_ANA As New Ana

    ''TIPIK PROGRAMLAR
    Public Siparis_Yetki As String = ""
    Public F_STOK As New STOK_Y
    Public F_STOKHRK As New STOK_HRKT
    Public F_STOKSIPHAR As New STOK_SIPHAR
    Public F_STOKSORULAN As New Sorulan_Urun
    Public F_STOKINFO As New Stok_Info
    Public F_CARIINFO As New Cari_Info
    Public OZEL As New Ozellik

    Public demo_tarih As String = "",
           demo_kontrol As Boolean = False,
           paket_mod As String = "3"

    Public F_mpan As New A_MPANO

    ''' <summary>
    ''' Menu and field permission tables start empty, with no schema, until something fills them.
    ''' </summary>
    Public DT_MENU_YETKI As New DataTable
    Public DTStokAlanYetki As New DataTable
    Public DTCariAlanYetki As New DataTable

    Public FirmaLisansBil As LicenseInfo  'Lisans Kısıt Kontrol için kullanılır.
    ''' <summary>
    ''' Read once, at first use of the module, and kept for the whole session.
    ''' </summary>
    Public RegLisans As LisansAnahtari = GetLisansAnahtari("T-SET")


    ''' <summary>
    ''' Reads the two note fields of one customer record and opens the Cari_Ack dialog modally only
    ''' when at least one of them is non-empty; an empty pair shows nothing.
    ''' </summary>
    Public Sub Cari_Ack_Kontrol(ByVal C_ID As Long)
        Dim DT As New DataTable, SQL As String = ""
        SQL = ""
        SQL = "SELECT a_ack , a_ack2"
        SQL += " FROM " & KUL.tfrm & "cari"
        SQL += " WHERE a_id=" & C_ID
        DT = SQL_TABLO(SQL, "T", False, False, False)
        If NULA(DT, 0, "a_ack") <> "" Or NULA(DT, 0, "a_ack2") <> "" Then
            Dim FRM As New Cari_Ack
            FRM.ACK = NULA(DT, 0, "a_ack")
            FRM.ACK2 = NULA(DT, 0, "a_ack2")
            FRM.IDD = C_ID
            FRM.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the account-plan picker loaded with "HPLAN_Y" and, if a code was chosen, checks the
    ''' type of the selected grid row, because an account of type "A" may not be posted to; the
    ''' boxes are cleared in that case.
    ''' </summary>
    Public Sub Dugme_Bas(ByVal TXT As TextBox, ByVal LBL As Label)
        Dim FRM As New A_YARDIM
        FRM.YUKLE("HPLAN_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            If NULA(FRM.DGV1, FRM.DGV1.X_Secili_Satir, "a_tur") = "A" Then ''ANA HESAP
                MKUTU("Ana Hesap Seçilemez", "T", "Uyarı")
                TXT.Text = ""
                LBL.Text = ""
            Else
                TXT.Text = FRM.KOD
                LBL.Text = FRM.ADI
                TXT.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates a typed account code against muhpln and fills the label with its name; an empty
    ''' box clears the label without a query. A type "A" account is rejected and both controls are
    ''' cleared.
    ''' </summary>
    Public Sub DEGER_ATA(ByRef T As TextBox, ByRef L As Label)
        Dim SQL As String = "", DT As New DataTable
        If T.Text = "" Then
            L.Text = ""
            Exit Sub
        End If
        SQL = ""
        SQL = "SELECT a_id, a_kod, a_adi, a_tur"
        SQL += " FROM " & KUL.tfrm & "muhpln"
        SQL += " WHERE a_kod = N'" & TIRNAK_TEM(T.Text) & "'"
        DT = SQL_TABLO(SQL, "T", False, False, False)

        If NULA(DT, 0, "a_tur") = "A" Then
            T.Text = ""
            L.Text = ""
            MKUTU("Ana Hesap Seçilemez", "T", "Uyarı")
        Else
            L.Text = NULA(DT, 0, "a_adi")
        End If
    End Sub
    ''' <summary>
    ''' Returns True when a cash entry dated Tarih may be saved. For an existing record the cash box
    ''' is read from the stored row rather than taken from KasaID, so the check uses the box the
    ''' record already belongs to.
    ''' </summary>
    Public Function Kasa_Islem_Kontrol(ByVal KasaID As Long,
                                       ByVal IDD As Long,
                                       ByVal TUR As Integer,
                                       ByVal YENI_ESKI As String,
                                       ByVal Tarih As String) As Boolean
        Dim SQL As String = "", DT, DT1 As New DataTable, KasaID1 As Long
        If YENI_ESKI = X_YENI_KAYIT Then
            KasaID1 = KasaID
        Else
            SQL = ""
            SQL = "SELECT a_kasa_id"
            SQL += " FROM " & KUL.tper & "nakitgc"
            SQL += " WHERE a_tur =" & TUR & " AND a_id=" & IDD
            DT = SQL_TABLO(SQL, "T", False, False, False)
            KasaID1 = NULN(DT, 0, "a_kasa_id")
        End If
        SQL = ""
        SQL = "SELECT a_tarih"
        SQL += " FROM " & KUL.tfrm & "evrak_kesin"
        SQL += " WHERE a_id=" & KasaID1
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ' An empty finalization date for this cash box means it is not finalized, so any date is
        ' allowed.
        If NULA(DT, 0, "a_tarih") = "" Then Return True
        If YENI_ESKI = X_ESKI_KAYIT Then
            SQL = ""
            SQL = "SELECT        a_tarih"
            SQL += " FROM " & KUL.tper & "nakitgc"
            SQL += " WHERE (a_tur=" & TUR & ") AND (a_id=" & IDD & ")"
            DT1 = SQL_TABLO(SQL, "R", False, False, False)
            ' The stored record could not be found, so the change is refused.
            If DT1.Rows.Count = 0 Then
                MKUTU("Evrak Bulunamadı" & vbCrLf & "Kasa Kesinleşmiştir.", "T", "Uyarı")
                Return False
            End If
            ' Unchanged date: allowed only if the stored date is later than the finalization date.
            ' Example: finalized 10.01, stored and new date 12.01, so the difference is 2 days and
            ' the result is True.
            If DateDiff(DateInterval.Day, CDate(Tarih), CDate(NULA(DT1, 0, "a_tarih"))) = 0 Then
                If DateDiff(DateInterval.Day, CDate(NULA(DT, 0, "a_tarih")), CDate(NULA(DT1, 0, "a_tarih"))) > 0 Then Return True
            End If
            ' Changed date: only the new date is compared. Example: finalized 10.01, new date
            ' 09.01, so the difference is -1 and control reaches the warning.
            If DateDiff(DateInterval.Day, CDate(Tarih), CDate(NULA(DT1, 0, "a_tarih"))) <> 0 Then
                If DateDiff(DateInterval.Day, CDate(NULA(DT, 0, "a_tarih")), CDate(Tarih)) > 0 Then Return True
            End If
        Else
            ' A new record must be dated strictly after the finalization date; the same day gives
            ' 0 and is refused.
            If DateDiff(DateInterval.Day, CDate(NULA(DT, 0, "a_tarih")), CDate(Tarih)) > 0 Then Return True
        End If
        MKUTU(NULA(DT, 0, "a_tarih") & " Den Öncesine İşlem Yapılamaz." & vbCrLf &
                    "Kasa Kesinleşmiştir.", "T", "Uyarı")
        Return False
    End Function

    ''' <summary>
    ''' Opens an empty detail line just after display position Satir. Rows are found by their a_sira
    ''' key, and only their a_sirano display order is shifted.
    ''' </summary>
    Public Function Araya_Satir_Ekle(ByVal Yer As String,
                                     ByVal Satir As Integer,
                                     ByVal Tur As Integer,
                                     ByVal IDD As Long) As Boolean
        Dim SQL As String = "", DT As New DataTable, X As Long
        SQL = ""
        SQL = "SELECT a_tur, a_id, a_sira ,a_sirano"
        SQL += " FROM " & Yer
        SQL += " WHERE (a_tur = " & Tur & ") AND (a_id = " & IDD & ")"
        SQL += " ORDER BY a_sirano"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ' Walks rows from the highest a_sirano down and adds 1 to each until it reaches the row
        ' equal to Satir. Example: 1,2,3,4 with Satir=2 gives 4→5 and 3→4, then the loop stops; if
        ' no row equals Satir, every row is shifted.
        For X = DT.Rows.Count - 1 To 0 Step -1
            If NULN(DT, X, "a_sirano") = Satir Then Exit For

            SQL = ""
            SQL = "Update " & Yer
            SQL += " SET a_sirano = " & NULN(DT, X, "a_sirano") + 1
            SQL += " WHERE (a_tur = " & Tur & ") AND (a_id = " & IDD & ") AND (a_sira = " & NULN(DT, X, "a_sira") & ")"
            SQL_KOS(SQL, False)
        Next
        SQL = ""
        SQL = "SELECT MAX(a_sira) as EB"
        SQL += " FROM " & Yer
        SQL += " WHERE (a_tur = " & Tur & ") AND (a_id = " & IDD & ")"
        ' The new row gets MAX(a_sira)+1, so its key differs from all existing lines while
        ' a_sirano gives it the freed position Satir+1.
        DT = SQL_TABLO(SQL, "T", False, False, False)
        SQL = ""
        SQL = "INSERT INTO " & Yer
        SQL += " (a_tur, a_id, a_sira,a_sirano"
        ' The extra columns depend on the target table: stock movement lines get stock id -1 plus
        ' invoice type and id copied from Tur and IDD, quote and order lines get stock id -1, and
        ' accounting lines get none. The second Select Case supplies values in the same order.
        Select Case Yer
            Case KUL.tper & "muhdet" : SQL += " )"
            Case KUL.tper & "stkcdet",
                 KUL.tper & "stkgdet" : SQL += ",a_stok_id , a_fattur, a_fatid) "
            Case KUL.tfrm & "teklifdet",
                KUL.tper & "sipdet" : SQL += ",a_stok_id) "
        End Select
        SQL += " Select "
        SQL += " " & Tur & " as a_tur,"
        SQL += " " & IDD & " as a_id,"
        SQL += " " & NULN(DT, 0, "EB") + 1 & " as a_sira,"
        SQL += " " & Satir + 1 & " as a_sirano"
        Select Case Yer
            Case KUL.tper & "muhdet" : SQL += " ;"
            Case KUL.tper & "stkcdet", KUL.tper & "stkgdet" : SQL += ", -1 , " & Tur & ", " & IDD & "; "
            Case KUL.tfrm & "teklifdet", KUL.tper & "sipdet" : SQL += ",-1; "
        End Select
        ' The result reflects only the INSERT; the earlier renumbering updates are not checked.
        If SQL_KOS(SQL) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Creates a detail account and returns its new id, or 0 after showing a warning. The class
    ''' code is the first character and the group code the first two characters, so "120.01" gives
    ''' "1" and "12".
    ''' </summary>
    Public Function Muh_Hesap_Olustur(ByVal MuhKod As String, ByVal MuhAd As String) As Integer
        Dim Grup As String = "", Sinif As String = ""
        Dim SNF As New sinifmuh
        Dim sev As Integer,
            UstHesapKod As String = "",
            SQL As String,
            DT As New DataTable
        '------------------------------------------------------
        Dim Ay As Long = 0
        '------------------------------------------------------------------------
        Sinif = Mid(MuhKod, 1, 1)
        Grup = Mid(MuhKod, 1, 2)
        sev = Val(SNF.F_HP_SEVIYE_SAYISI(MuhKod))
        ' A level of 0 means the code has no parent, and top-level accounts are not created here.
        If sev > 0 Then
            UstHesapKod = SNF.F_HP_ALTHESAP(MuhKod, sev - 1)
            If Not (SNF.F_HP_BUL(UstHesapKod)) Then
                SORU("Uyarı", Sozlukde_Bul("Üst hesap bulunamıyor. ", L_LISAN) & UstHesapKod, "T")
                Return 0
            Else
                ' The parent must be of type "A"; posting accounts of type "T" cannot have
                ' children.
                If SNF.BILGI.a_04_tur <> "A" Then
                    MKUTU(UstHesapKod & Sozlukde_Bul(" Nolu hesap bir tali hesaptır.Alt Hesap Açılamaz ", L_LISAN), "T", "Uyarı")
                    Return 0

                End If
            End If

        Else
            SORU("Uyarı", Sozlukde_Bul("Üst hesap bulunamıyor. ", L_LISAN) & UstHesapKod, "T")
            Return 0
        End If
        '--------------------------------------------------------------------------------------------

        SQL = ""
        SQL = "SELECT "
        SQL += " a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, a_alacak, a_bakiye, a_bakiyetur, a_cuser, a_cdate, a_ctime,"
        SQL += " " & " a_muser, a_mdate, a_mtime, a_bloke, a_sinifkod, a_grupkod "
        SQL += " FROM " & KUL.tfrm & "muhpln"
        SQL += " WHERE a_kod = N'" & TIRNAK_TEM(MuhKod) & "'"
        DT = SQL_TABLO(SQL, "T", False, False, False)
        ' An existing row with the same code is treated as a duplicate and nothing is inserted.
        If DT.Rows.Count <> 0 Then
            SORU("Uyarı", "Kod tekrarı : " & MuhKod, "T")
            Return 0
        End If
        ' The id is reserved before the insert; if the insert fails, 0 is returned and the id is
        ' not reused here.
        Ay = TSAY.MAX_HPLAN(1)
        SQL = ""
        SQL = "INSERT INTO " & KUL.tfrm & "muhpln"
        SQL += " ("
        SQL += " a_id, a_kod, a_adi, a_tur, a_seviye, a_calis, a_borc, a_alacak, a_bakiye, a_bakiyetur, a_cuser, a_cdate, a_ctime,"
        SQL += " " & " a_muser, a_mdate, a_mtime, a_bloke, a_sinifkod, a_grupkod )"
        SQL += " Select "
        SQL += " " & Ay & " as a_id, "
        SQL += " N'" & TIRNAK_TEM(MuhKod) & "' as a_kod, "
        SQL += " N'" & TIRNAK_TEM(MuhAd) & "' as a_adi, "
        ' New accounts are always posting accounts (type "T") with zero totals, stamped with the
        ' current user and time as both creator and modifier.
        SQL += " N'T' as a_tur, "
        SQL += " " & sev & " as a_seviye, "
        SQL += " N'BA' as a_calis, "
        SQL += " 0 as a_borc, "
        SQL += " 0 as a_alacak, "
        SQL += " 0 as a_bakiye, "
        SQL += " '' as a_bakiyetur, "
        SQL += " " & KUL.KOD & " as a_cuser, "
        SQL += " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "' as a_cdate, "
        SQL += " N'" & DateTime.Now.ToShortTimeString.ToString & "' as a_ctime, "
        SQL += " " & KUL.KOD & " as a_muser, "
        SQL += " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString.ToString) & "' as a_mdate, "
        SQL += " N'" & DateTime.Now.ToShortTimeString.ToString & "' as a_mtime, "
        SQL += " 0 as a_bloke, "
        SQL += " N'" & Sinif & "' as a_sinifkod, "
        SQL += " N'" & Grup & "' as a_grupkod "
        If SQL_KOS(SQL) Then
            Return Ay
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Converts a posting account into a main account so Muh_Hesap_Olustur can place children under
    ''' it; an account that already has movements is refused, because main accounts are not posted
    ''' to.
    ''' </summary>
    Public Function AnaHesabaDonustur(ByVal HesapID As Integer) As Boolean
        Dim SQL As String, DT As New DataTable
        Dim SNF As New sinifmuh
        If SNF.F_HP_HAREKET_BUL(HesapID) Then
            SORU("Uyarı", "İşlem gören bir hesap Ana hesap yapılamaz.", "T")
            Return False
        End If
        SQL = ""
        SQL = "UPDATE " & KUL.tfrm & "muhpln"
        SQL += " SET "
        SQL += " a_tur=N'A'"
        SQL += " WHERE a_id=" & HesapID
        If SQL_KOS(SQL, False) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Accepts Tarih2 from 7 days before Tarih1 up to Tarih1 itself. With Tarih1 10.01: 03.01 gives
    ''' -7 and passes, 02.01 gives -8 and fails, 11.01 gives 1 and fails. CDate parses using the
    ''' current culture.
    ''' </summary>
    Public Function IrsaliyeTarihKontrol(ByVal Tarih1 As String, ByVal Tarih2 As String) As Boolean
        Dim ScFark As Integer = DateDiff(DateInterval.Day, CDate(Tarih1), CDate(Tarih2))
        If (ScFark > 0) Or (ScFark < -7) Then Return False
        Return True
    End Function
    ''' <summary>
    ''' When a linked document line changes quantity from EMiktar to YMiktar, the quote line found
    ''' through teklifbag has its closed quantity moved by the net difference. Example: 5 to 8 gives
    ''' -5 then +8, a net +3.
    ''' </summary>
    Public Sub Teklif_Baglantisi_Duzelt(ByVal FisTur As Long,
                                        ByVal FisID As Long,
                                        ByVal FisSira As Long,
                                        ByVal YMiktar As Double,
                                        ByVal EMiktar As Double)
        Dim SQL As String = "", DT As New DataTable
        SQL = ""
        SQL = "SELECT a_tektur, a_tekid, a_teksira, a_fistur, a_fisid, a_fissira "
        SQL += " FROM " & KUL.tfrm & "teklifbag"
        SQL += " WHERE "
        SQL += " a_fistur  = " & FisTur & " and "
        SQL += " a_fisid   = " & FisID & " and "
        SQL += " a_fissira = " & FisSira & " "
        ' Only the first link row is used, matched on the document type, id and line.
        DT = SQL_TABLO(SQL, "T", False, False, False)
        SQL = "" 'Algoritma Eski kapamık miktarı azaltıyor.
        SQL = "Update " & KUL.tfrm & "teklifdet"
        SQL += " SET a_kapamik = a_kapamik - " & EMiktar
        SQL += " WHERE (a_tur = " & NULN(DT, 0, "a_tektur") & ") AND (a_id = " & NULN(DT, 0, "a_tekid") & ") AND (a_sira = " & NULN(DT, 0, "a_teksira") & ")"
        SQL_KOS(SQL, False)
        SQL = "" 'Yeni eklenen miktarıda eksiği azaltıyor
        SQL = "Update " & KUL.tfrm & "teklifdet"
        SQL += " SET a_kapamik = a_kapamik + " & YMiktar
        SQL += " WHERE (a_tur = " & NULN(DT, 0, "a_tektur") & ") AND (a_id = " & NULN(DT, 0, "a_tekid") & ") AND (a_sira = " & NULN(DT, 0, "a_teksira") & ")"
        SQL_KOS(SQL, False)
    End Sub
    ''' <summary>
    ''' Builds a hierarchical group code from four levels, each looked up under its parent ids. The
    ''' separator from parameter "075" is added only before a non-empty lower code, so codes
    ''' "A","01","","" with separator S give "A" S "01".
    ''' </summary>
    Public Function GrupKodGetir(ByVal G1 As Integer,
                                 ByVal G2 As Integer,
                                 ByVal G3 As Integer,
                                 ByVal G4 As Integer) As String
        Dim DT As New DataTable, G1_KOD As String = "", G12_KOD As String = "", G123_KOD As String = "", G1234_KOD As String = ""
        Dim AYR As String = "", KODL As String = ""
        DT = SQL_TABLO("SELECT a_kod FROM " & KUL.tfrm & "stoktur WHERE a_id=" & G1, "T", False, False, False)
        G1_KOD = NULA(DT, 0, "a_kod")
        DT = SQL_TABLO("SELECT a_kod FROM " & KUL.tfrm & "stoktur1 WHERE a_gid=" & G1 & " AND a_id=" & G2, "T", False, False, False)
        G12_KOD = NULA(DT, 0, "a_kod")
        DT = SQL_TABLO("SELECT a_kod FROM " & KUL.tfrm & "stoktur2 WHERE a_gid=" & G1 & " AND a_gid1=" & G2 & " AND a_id=" & G3, "T", False, False, False)
        G123_KOD = NULA(DT, 0, "a_kod")
        DT = SQL_TABLO("SELECT a_kod FROM " & KUL.tfrm & "stoktur3 WHERE a_gid=" & G1 & " AND a_gid1=" & G2 & " AND a_gid2=" & G3 & " AND a_id=" & G4, "T", False, False, False)
        G1234_KOD = NULA(DT, 0, "a_kod")

        AYR = Parametre(-1, "075")
        KODL = G1_KOD & IIf(G12_KOD.Length = 0, String.Empty, AYR) & G12_KOD & IIf(G123_KOD.Length = 0, String.Empty, AYR) & G123_KOD & IIf(G1234_KOD.Length = 0, String.Empty, AYR) & G1234_KOD
        Return KODL
    End Function
    ''' <summary>
    ''' Records which quote line a document line came from and adds Kalan to that quote line's
    ''' closed quantity. Teklif_Baglantisi_Duzelt later finds this link by its document keys.
    ''' </summary>
    Public Sub Teklif_Baglanti_Ekle(ByVal TekTur As Long,
                                    ByVal TekID As Long,
                                    ByVal TekSira As Long,
                                    ByVal FisTur As Long,
                                    ByVal FisID As Long,
                                    ByVal FisSira As Long,
                                    ByVal Kalan As Double)
        Dim SQL As String = ""
        SQL = "INSERT INTO " & KUL.tfrm & "teklifbag (a_tektur, a_tekid, a_teksira, a_fistur, a_fisid, a_fissira)"
        SQL += " VALUES "
        SQL += " ( "
        SQL += " " & TekTur & ", "
        SQL += " " & TekID & ", "
        SQL += " " & TekSira & ", "
        SQL += " " & FisTur & ", "
        SQL += " " & FisID & ", "
        SQL += " " & FisSira & " "
        SQL += " ) "
        SQL_KOS(SQL, False)

        SQL = ""
        SQL = "Update " & KUL.tfrm & "teklifdet"
        SQL += " SET a_kapamik = a_kapamik + " & Kalan
        SQL += " WHERE (a_tur = " & TekTur & ") AND (a_id = " & TekID & ") AND (a_sira = " & TekSira & ")"
        SQL_KOS(SQL, False)
    End Sub
End Module

Imports System.Globalization
Imports eyaz.eyazdll4

''' <summary>
''' The chart of accounts (muhpln of the firm) for the accounting jobs: finds an account by code
''' (F_HP_BUL fills BILGI), works out an account's levels from its dotted code ("120.01.001" is
''' level 2 under "120.01" under "120"), tells whether an account has voucher lines, and keeps
''' the debit, credit and balance of an account and of every account above it. FIS_ISLE stages
''' the lines of the integration run in tbl_gmuhent.
''' </summary>
Public Class sinifmuh
    Public Structure HP_BILGI
        Dim a_01_id As Long
        Dim a_02_kod As String
        Dim a_03_adi As String
        Dim a_04_tur As String
        Dim a_06_calis As String
    End Structure

    Public BILGI As HP_BILGI

    ''' <summary>True when the code is an account; BILGI then holds it, otherwise BILGI is blank.</summary>
    Public Function F_HP_BUL(ByVal Kod As String) As Boolean
        Dim DT As DataTable
        BILGI = New HP_BILGI
        BILGI.a_02_kod = "" : BILGI.a_03_adi = "" : BILGI.a_04_tur = "" : BILGI.a_06_calis = ""
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, a_tur, a_calis FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", Trim(Kod))
        Catch ex As Exception
            Return False
        End Try
        If DT.Rows.Count = 0 Then Return False
        BILGI.a_01_id = NULN(DT, 0, "a_id")
        BILGI.a_02_kod = NULA(DT, 0, "a_kod")
        BILGI.a_03_adi = NULA(DT, 0, "a_adi")
        BILGI.a_04_tur = NULA(DT, 0, "a_tur")
        BILGI.a_06_calis = NULA(DT, 0, "a_calis")
        Return True
    End Function

    ''' <summary>The account's level: the number of dots in its code ("120" is 0, "120.01" is 1).</summary>
    Public Function F_HP_SEVIYE_SAYISI(ByVal Kod As String) As Integer
        Return Trim(Kod).Split("."c).Length - 1
    End Function

    ''' <summary>The code of the account at the given level above it: ("120.01.001", 0) is "120".</summary>
    Public Function F_HP_ALTHESAP(ByVal Kod As String, ByVal Seviye As Integer) As String
        Dim Parca() As String = Trim(Kod).Split("."c)
        If Seviye < 0 Then Return ""
        If Seviye >= Parca.Length Then Return Trim(Kod)
        Return String.Join(".", Parca, 0, Seviye + 1)
    End Function

    ''' <summary>True when a voucher line of the period posts to the account (muhdet.a_kod holds the account id).</summary>
    Public Function F_HP_HAREKET_BUL(ByVal HesapID As Long) As Boolean
        Try
            Return CLng(Global.SqlServer.Veritabani.Deger(B_SQL, "SELECT COUNT(a_id) FROM " & KUL.tper & "muhdet WHERE a_kod = @ID", "@ID", HesapID)) > 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Adds the debit and credit to the account and to every account above it.</summary>
    Public Sub F_HP_bakiye_isle(ByVal Kod As String, ByVal Borc As Double, ByVal Alacak As Double)
        Bakiye_Yaz(Kod, Borc, Alacak)
    End Sub

    ''' <summary>Takes the debit and credit back from the account and every account above it.</summary>
    Public Sub F_HP_bakiye_sil(ByVal Kod As String, ByVal Borc As Double, ByVal Alacak As Double)
        Bakiye_Yaz(Kod, -Borc, -Alacak)
    End Sub

    Private Sub Bakiye_Yaz(ByVal Kod As String, ByVal Borc As Double, ByVal Alacak As Double)
        Dim SQL As String
        If Trim(Kod) = "" Then Exit Sub
        SQL = "UPDATE " & KUL.tfrm & "muhpln"
        SQL &= " SET a_borc = a_borc + @BORC, a_alacak = a_alacak + @ALACAK,"
        SQL &= " a_bakiye = ABS(a_borc + @BORC - a_alacak - @ALACAK),"
        SQL &= " a_bakiyetur = CASE WHEN a_borc + @BORC >= a_alacak + @ALACAK THEN N'B' ELSE N'A' END"
        SQL &= " WHERE a_kod = @KOD"
        For Seviye As Integer = F_HP_SEVIYE_SAYISI(Kod) To 0 Step -1
            Try
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@BORC", Borc, "@ALACAK", Alacak, "@KOD", F_HP_ALTHESAP(Kod, Seviye))
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                Exit Sub
            End Try
        Next
    End Sub

    ''' <summary>
    ''' One line of the accounting integration, staged in tbl_gmuhent until MUH_ENTEGRE posts it:
    ''' the caller fills BILGI and calls FISE_EKLE once a line.
    ''' </summary>
    Public Class FIS_ISLE
        Public Structure FIS_BILGI
            Dim p01_msay As Long
            Dim p02_mtur As String
            Dim p03_a_tur As Long
            Dim p04_a_id As Long
            Dim p05_a_tar As String
            Dim p05_a_vtar As String
            Dim p06_muhid As Long
            Dim p07_muhkod As String
            Dim p09_mborc As Double
            Dim p10_malac As Double
            Dim p11_BELGENO As String
            Dim p12_cariadi As String
            Dim p13_ACKTUR As Integer
            Dim p14_akdv As Double
            Dim p15_aktip As String
            Dim p16_akid As Long
            Dim p17_fisack As String
            Dim p18_did As Long
            Dim p19_dkur As Double
        End Structure

        Public BILGI As FIS_BILGI

        Public Sub BILGI_TEMIZLE()
            BILGI = New FIS_BILGI
            BILGI.p02_mtur = "" : BILGI.p05_a_tar = "" : BILGI.p05_a_vtar = "" : BILGI.p07_muhkod = ""
            BILGI.p11_BELGENO = "" : BILGI.p12_cariadi = "" : BILGI.p15_aktip = "" : BILGI.p17_fisack = ""
        End Sub

        ''' <summary>
        ''' Writes BILGI as one tbl_gmuhent row. Ack_Secim 0 (ComboBox4 "Otomatik Açıklama") builds
        ''' the text from the document number and the account holder's name; 1 ("Fişdeki Açıklama")
        ''' takes the voucher's own text.
        ''' </summary>
        Public Sub FISE_EKLE(ByVal Ack_Secim As Integer)
            Dim SQL As String
            Dim Ack As String
            If Ack_Secim = 1 Then
                Ack = BILGI.p17_fisack
            Else
                Ack = Trim(BILGI.p11_BELGENO & " " & BILGI.p12_cariadi)
            End If
            SQL = "INSERT INTO tbl_gmuhent (a_sira, a_mftur, a_tur, a_id, a_tarih, a_vtarih, a_mhid, a_mhkod, a_ack,"
            SQL &= " a_borc, a_alacak, a_bno, a_kdv, a_ktip, a_kid, a_did, a_dkur)"
            SQL &= " VALUES (@SIRA, @MFTUR, @TUR, @ID, @TARIH, @VTARIH, @MHID, @MHKOD, @ACK,"
            SQL &= " @BORC, @ALACAK, @BNO, @KDV, @KTIP, @KID, @DID, @DKUR)"
            Try
                Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@SIRA", BILGI.p01_msay, "@MFTUR", If(BILGI.p02_mtur, ""),
                    "@TUR", BILGI.p03_a_tur, "@ID", BILGI.p04_a_id, "@TARIH", Tarih(BILGI.p05_a_tar), "@VTARIH", Tarih(BILGI.p05_a_vtar),
                    "@MHID", BILGI.p06_muhid, "@MHKOD", If(BILGI.p07_muhkod, ""), "@ACK", If(Ack, ""),
                    "@BORC", BILGI.p09_mborc, "@ALACAK", BILGI.p10_malac, "@BNO", If(BILGI.p11_BELGENO, ""),
                    "@KDV", BILGI.p14_akdv, "@KTIP", If(BILGI.p15_aktip, ""), "@KID", BILGI.p16_akid,
                    "@DID", BILGI.p18_did, "@DKUR", BILGI.p19_dkur)
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
            End Try
        End Sub

        ''' <summary>A date as the program's screens write it (dd.MM.yyyy), or NULL.</summary>
        Private Function Tarih(ByVal Metin As String) As Object
            Dim T As Date
            If Date.TryParse(Metin, New CultureInfo("tr-TR"), DateTimeStyles.None, T) Then Return T.Date
            Return DBNull.Value
        End Function
    End Class
End Class

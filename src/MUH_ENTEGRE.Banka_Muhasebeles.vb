' Turns ticked bank transactions in a grid into pairs of opposite ledger lines, and defines the
' column layout of a separate cash-transaction grid, both as part of the MUH_ENTEGRE form.
' BANKA_MUHASEBELES first reads default account codes for the ComboBox5 selection from the cash,
' current-account and bank setup tables. It then walks XGrid4 and, for each ticked row of an
' accepted type, adds a bank-side line and a counter line to one FIS_ISLE builder through
' FISE_EKLE. For most types a non-empty account code on the row takes precedence over the setup
' default, and each code is resolved to an id through HPS.F_HP_BUL. KASA_GRID_YUKLE only adds
' columns to XGrid3 and then loads its layout.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll3
Imports DevExpress.XtraEditors
Imports System.Data
Imports System.Data.SqlClient
Imports DevExpress.Tutorials
Imports DevExpress.XtraEditors.Repository
Imports System.IO.StringReader
Imports System.IO.Compression
Imports System.Math
Imports System.Windows.Forms.DataGridViewColumn

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds each ledger line by overwriting the shared FIS.BILGI fields and calling FISE_EKLE, so
    ''' every row produces two calls in a fixed order: bank line first, then counter line. Debit and
    ''' credit are mirrored between the two. For example, a type 28 row with a_mebla 500 gets
    ''' P10_MALAC = 500 on the bank line and P09_MBORC = 500 on the counter line.
    ''' </summary>
    Sub BANKA_MUHASEBELES()
        Dim SQL As String = ""
        Dim DT As New DataTable
        Dim DT_S As New DataTable
        Dim sy As Integer = 0
        Dim DT_C As New DataTable
        Dim DT_B As New DataTable
        Dim DT_K As New DataTable
        Dim ZA As Integer = 0
        Dim FT As Double = 0
        Dim FS As Boolean = False
        Dim CARISABID As Integer = 0
        ' The same ComboBox5 value keys all three setup lookups below (cash, current account and
        ' bank), each also filtered by KUL.FIRMA.
        CARISABID = Val(ComboBox5.SelectedValue)
        Dim HESAPLAMAKODU As String = ""

        SQL = ""
        SQL = "SELECT a_fid, a_sabid, a_gvmal"
        SQL = SQL & " FROM tbl_me_kasa"
        SQL = SQL & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT = SQL_TABLO(SQL, "DT", False, False, False)
        ' The cash query is loaded twice because DT is reused for the MAX(a_sira) result further
        ' down. DT_K keeps the a_gvmal code that types 25 and 26 fall back to.
        DT_K = SQL_TABLO(SQL, "DT", False, False, False)

        SQL = ""
        SQL = SQL & " SELECT a_fid, "
        SQL = SQL & " a_alici, a_aliciuv, a_satici, a_saticiuv"
        SQL = SQL & " FROM tbl_me_cari"
        ' Supplies the a_alici fallback used by types 27 and 65 and the a_satici fallback used by
        ' types 28 and 74.
        SQL = SQL & " WHERE a_fid = " & KUL.FIRMA & " AND a_sabid = " & CARISABID & ""
        DT_C = SQL_TABLO(SQL, "DT", False, False, False)

        SQL = ""
        ' Supplies three fallbacks. a_carihesap is used by most bank lines and by the type 67
        ' counter line, a_hazirdeghes by type 65 and 97, and a_komisyonhes by type 66.
        SQL = "SELECT a_fid, a_sabid, a_carihesap, a_komisyonhes, a_hazirdeghes"
        SQL = SQL & " FROM tbl_me_banka"
        SQL = SQL & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT_B = SQL_TABLO(SQL, "DT", False, False, False)

        ' One FIS_ISLE instance collects the lines for the whole grid, and BILGI_TEMIZLE runs once
        ' before the loop rather than per row.
        Dim FIS As New sinifmuh.FIS_ISLE
        FIS.BILGI_TEMIZLE()
        SQL = ""
        SQL = "SELECT MAX(a_sira) AS EB"
        SQL = SQL & " FROM tbl_gmuhent"
        DT = SQL_TABLO(SQL, "DT", False, False, False)
        ' P01_MSAY starts one above the largest a_sira and is incremented again before every
        ' FISE_EKLE. With MAX(a_sira) = 40, the first line is added with 42, its counter line with
        ' 43, and the next row's lines with 44 and 45.
        FIS.BILGI.P01_MSAY = NULN(DT, 0, "EB") + 1
        FIS.BILGI.P14_AKDV = 0
        FIS.BILGI.P15_AKTIP = ""
        FIS.BILGI.P16_AKID = 0
        ' Visits every grid row. With zero rows nothing is added and MUH_MUHASEBELESTIR is never
        ' called.
        For sy = 0 To XGrid4.X_RowCount - 1
            If XGrid4.X_NULA(sy, "a_sec") = True Then
                ' FS is reset only for ticked rows. An unticked row keeps the previous row's FS,
                ' which is harmless because the ComboBox8 check after the block also requires
                ' a_sec.
                FS = False
                ' Only these eleven a_tur codes are accepted. A ticked row of any other type adds
                ' no lines and does not trigger MUH_MUHASEBELESTIR.
                ZA = XGrid4.X_NULN(sy, "a_tur")
                If ZA = 27 Then FS = True
                If ZA = 28 Then FS = True
                If ZA = 25 Then FS = True
                If ZA = 26 Then FS = True
                If ZA = 65 Then FS = True
                If ZA = 67 Then FS = True
                If ZA = 97 Then FS = True
                If ZA = 66 Then FS = True
                If ZA = 90 Then FS = True
                If ZA = 91 Then FS = True
                If ZA = 74 Then FS = True

                ' With the first ComboBox7 option, a row whose mf_tur is non-zero is rejected even
                ' if its type is accepted. Other options ignore mf_tur.
                If ComboBox7.SelectedIndex = 0 Then If XGrid4.X_NULN(sy, "mf_tur") <> 0 Then FS = False

                If FS = True Then

                    FIS.BILGI.P05_a_tar = XGrid4.X_NULA(sy, "a_tarih")
                    FIS.BILGI.P05_a_vtar = XGrid4.X_NULA(sy, "a_vtarih")
                    FIS.BILGI.P11_BELGENO = XGrid4.X_NULA(sy, "a_belgeno")
                    ' HESAPLAMAKODU is the document number plus a type label and is passed to
                    ' MUH_MUHASEBELESTIR. For belge no "B-7" of type 27 it becomes "B-7 Belge
                    ' Numaralı Alınan Havale". Type 97 uses a wording different from its
                    ' P12_CARIADI.
                    If ZA = 27 Then
                        FIS.BILGI.P12_CARIADI = "Alınan Havale"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Alınan Havale"
                    End If
                    If ZA = 28 Then
                        FIS.BILGI.P12_CARIADI = "Gönderilen Havale"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Gönderilen Havale"
                    End If
                    If ZA = 25 Then
                        FIS.BILGI.P12_CARIADI = "Bankadan Çekilen"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Bankadan Çekilen"
                    End If
                    If ZA = 26 Then
                        FIS.BILGI.P12_CARIADI = "Bankaya Yatırılan"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Bankaya Yatırılan"
                    End If
                    If ZA = 65 Then
                        FIS.BILGI.P12_CARIADI = "Kredi Kartı Satış"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Kredi Kartı Satış"
                    End If
                    If ZA = 97 Then
                        FIS.BILGI.P12_CARIADI = "Visa Tahsil Belgesi"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Kredi Kartı Tahsil Belgesi"
                    End If
                    If ZA = 66 Then
                        FIS.BILGI.P12_CARIADI = "Banka Komisyon Kesintisi"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Banka Komisyon Kesintisi"
                    End If
                    If ZA = 67 Then
                        FIS.BILGI.P12_CARIADI = "Banka Virman Fişi"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Banka Virman Fişi"
                    End If
                    If ZA = 90 Then
                        FIS.BILGI.P12_CARIADI = "Bankaya Para Girişi"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Bankaya Para Girişi"
                    End If
                    If ZA = 91 Then
                        FIS.BILGI.P12_CARIADI = "Bankadan Para Çıkışı"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Bankadan Para Çıkışı"
                    End If
                    If ZA = 74 Then
                        FIS.BILGI.P12_CARIADI = "Kredi Kartı Alış (Bankadan Ödeme)"
                        HESAPLAMAKODU = XGrid4.X_NULA(sy, "a_belgeno") & " Belge Numaralı Kredi Kartı Alış (Bankadan Ödeme)"
                    End If
                    ' These header fields come from the same row and get the same constants ("MA",
                    ' 1) on both lines of the pair.
                    FIS.BILGI.P03_a_tur = XGrid4.X_NULN(sy, "a_tur")
                    FIS.BILGI.P04_a_id = XGrid4.X_NULN(sy, "a_id")
                    FIS.BILGI.P17_FISACK = XGrid4.X_NULA(sy, "a_ack")
                    FIS.BILGI.P02_MTUR = "MA"
                    FIS.BILGI.P13_ACKTUR = 1
                    ' Bank-line account for every accepted type except 65: the row's bankamkod, or
                    ' the setup a_carihesap when that is empty. P06_MUHID becomes 0 when
                    ' HPS.F_HP_BUL does not find the code.
                    If ZA = 25 Or ZA = 26 Or ZA = 27 Or ZA = 28 Or ZA = 97 Or ZA = 66 Or ZA = 67 Or ZA = 90 Or ZA = 91 Or ZA = 74 Then
                        If XGrid4.X_NULA(sy, "bankamkod") = "" Then
                            FIS.BILGI.P07_MUHKOD = NULA(DT_B, 0, "a_carihesap")
                        Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "bankamkod")
                        End If
                        If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                    End If
                    ' Type 65 alone takes its bank-line account from bankahdmkod, or
                    ' a_hazirdeghes, instead of the bank current account.
                    If ZA = 65 Then
                        If XGrid4.X_NULA(sy, "bankahdmkod") = "" Then
                            FIS.BILGI.P07_MUHKOD = NULA(DT_B, 0, "a_hazirdeghes")
                        Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "bankahdmkod")
                        End If
                        If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                    End If
                    FIS.BILGI.P14_AKDV = 0
                    ' The bank line is tagged "BANKA" with the row's a_banka_id, while the counter
                    ' line is later tagged "CARİ" with c_id.
                    FIS.BILGI.P15_AKTIP = "BANKA"
                    FIS.BILGI.P16_AKID = XGrid4.X_NULN(sy, "a_banka_id")
                    ' Types 27, 26, 65, 97 and 90 debit the bank line. The six types in the next
                    ' block credit it, so each of the eleven accepted codes falls into exactly one
                    ' branch.
                    If ZA = 27 Or ZA = 26 Or ZA = 65 Or ZA = 97 Or ZA = 90 Then
                        FIS.BILGI.P09_MBORC = XGrid4.X_NULD(sy, "a_mebla") : FIS.BILGI.P10_MALAC = 0
                    End If
                    If ZA = 28 Or ZA = 25 Or ZA = 66 Or ZA = 67 Or ZA = 91 Or ZA = 74 Then
                        FIS.BILGI.P09_MBORC = 0 : FIS.BILGI.P10_MALAC = XGrid4.X_NULD(sy, "a_mebla")
                    End If
                    FIS.BILGI.P18_DID = XGrid4.X_NULN(sy, "a_did")
                    FIS.BILGI.P19_DKUR = XGrid4.X_NULD(sy, "a_dkur")
                    FIS.BILGI.P01_MSAY += 1
                    ' The bank line is added before the counter fields are written, because both
                    ' lines share FIS.BILGI. ComboBox4's index is passed unchanged to both calls.
                    FIS.FISE_EKLE(ComboBox4.SelectedIndex)
                    ' This list holds the same eleven codes as the FS check, so every accepted row
                    ' also gets a counter line. Date, document number and label are rewritten with
                    ' values identical to the bank line.
                    If ZA = 27 Or ZA = 28 Or ZA = 25 Or ZA = 26 Or ZA = 65 Or ZA = 67 Or ZA = 97 Or ZA = 66 Or ZA = 90 Or ZA = 91 Or ZA = 74 Then
                        FIS.BILGI.P05_a_tar = XGrid4.X_NULA(sy, "a_tarih")
                        FIS.BILGI.P05_a_vtar = XGrid4.X_NULA(sy, "a_vtarih")
                        FIS.BILGI.P11_BELGENO = XGrid4.X_NULA(sy, "a_belgeno")
                        If ZA = 27 Then FIS.BILGI.P12_CARIADI = "Alınan Havale"
                        If ZA = 28 Then FIS.BILGI.P12_CARIADI = "Gönderilen Havale"
                        If ZA = 25 Then FIS.BILGI.P12_CARIADI = "Bankadan Çekilen"
                        If ZA = 26 Then FIS.BILGI.P12_CARIADI = "Bankaya Yatırılan"
                        If ZA = 65 Then FIS.BILGI.P12_CARIADI = "Kredi Kartı Satış"
                        If ZA = 97 Then FIS.BILGI.P12_CARIADI = "Visa Tahsil Belgesi"
                        If ZA = 66 Then FIS.BILGI.P12_CARIADI = "Banka Komisyon Kesintisi"
                        If ZA = 67 Then FIS.BILGI.P12_CARIADI = "Banka Virman Fişi"
                        If ZA = 90 Then FIS.BILGI.P12_CARIADI = "Bankaya Para Girişi"
                        If ZA = 91 Then FIS.BILGI.P12_CARIADI = "Bankadan Para Çıkışı"
                        If ZA = 74 Then FIS.BILGI.P12_CARIADI = "Kredi Kartı Alış (Bankadan Ödeme)"
                        FIS.BILGI.P03_a_tur = XGrid4.X_NULN(sy, "a_tur")
                        FIS.BILGI.P04_a_id = XGrid4.X_NULN(sy, "a_id")
                        FIS.BILGI.P17_FISACK = XGrid4.X_NULA(sy, "a_ack")
                        FIS.BILGI.P02_MTUR = "MA"
                        FIS.BILGI.P13_ACKTUR = 1
                        ' Types 27 and 65 post their counter line to the row's aliskod, or to
                        ' a_alici from the current-account setup.
                        If ZA = 27 Or ZA = 65 Then
                            If XGrid4.X_NULA(sy, "aliskod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_C, 0, "a_alici")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "aliskod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If
                        ' Types 28 and 74 use satiskod, or a_satici from the current-account
                        ' setup.
                        If ZA = 28 Or ZA = 74 Then
                            If XGrid4.X_NULA(sy, "satiskod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_C, 0, "a_satici")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "satiskod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If

                        ' Types 25 and 26 use the row's kasamkod, or a_gvmal from the cash setup
                        ' kept in DT_K.
                        If ZA = 25 Or ZA = 26 Then
                            If XGrid4.X_NULA(sy, "kasamkod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_K, 0, "a_gvmal")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "kasamkod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If

                        ' Type 97 uses on its counter line the same bankahdmkod/a_hazirdeghes pair
                        ' that type 65 uses on its bank line.
                        If ZA = 97 Then
                            If XGrid4.X_NULA(sy, "bankahdmkod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_B, 0, "a_hazirdeghes")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "bankahdmkod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If
                        ' Type 66 uses bankakomkod, or the bank setup's a_komisyonhes.
                        If ZA = 66 Then
                            If XGrid4.X_NULA(sy, "bankakomkod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_B, 0, "a_komisyonhes")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "bankakomkod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If
                        ' Type 67 uses vbankamkod. When that is empty, the fallback a_carihesap is
                        ' the same default its bank line falls back to.
                        If ZA = 67 Then
                            If XGrid4.X_NULA(sy, "vbankamkod") = "" Then
                                FIS.BILGI.P07_MUHKOD = NULA(DT_B, 0, "a_carihesap")
                            Else : FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "vbankamkod")
                            End If
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If
                        ' Types 90 and 91 have no setup default: bankaislkod is taken as it
                        ' stands, even when empty.
                        If ZA = 90 Or ZA = 91 Then
                            FIS.BILGI.P07_MUHKOD = XGrid4.X_NULA(sy, "bankaislkod")
                            If HPS.F_HP_BUL(FIS.BILGI.P07_MUHKOD) = True Then FIS.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else FIS.BILGI.P06_MUHID = 0
                        End If

                        FIS.BILGI.P14_AKDV = 0
                        FIS.BILGI.P15_AKTIP = "CARİ"
                        FIS.BILGI.P16_AKID = XGrid4.X_NULN(sy, "c_id")
                        ' Amounts are mirrored against the bank line. The types debited there are
                        ' credited here, and the other six are debited here.
                        If ZA = 27 Or ZA = 26 Or ZA = 65 Or ZA = 97 Or ZA = 90 Then
                            FIS.BILGI.P09_MBORC = 0 : FIS.BILGI.P10_MALAC = XGrid4.X_NULD(sy, "a_mebla")
                        End If
                        If ZA = 28 Or ZA = 25 Or ZA = 66 Or ZA = 91 Or ZA = 74 Or ZA = 67 Then
                            FIS.BILGI.P09_MBORC = XGrid4.X_NULD(sy, "a_mebla") : FIS.BILGI.P10_MALAC = 0
                        End If

                        FIS.BILGI.P18_DID = XGrid4.X_NULN(sy, "a_did")
                        FIS.BILGI.P19_DKUR = XGrid4.X_NULD(sy, "a_dkur")
                        ' The counter line takes the next number after the bank line, so each pair
                        ' occupies two consecutive P01_MSAY values.
                        FIS.BILGI.P01_MSAY += 1
                        FIS.FISE_EKLE(ComboBox4.SelectedIndex)
                    End If
                End If
            End If
            ' With the first ComboBox8 option, MUH_MUHASEBELESTIR runs once for every selected and
            ' accepted grid row, passing the row's date as both ends
            ' of the range.
            If ComboBox8.SelectedIndex = 0 AndAlso XGrid4.X_NULA(sy, "a_sec") = True AndAlso FS = True Then
                MUH_MUHASEBELESTIR(XGrid4.X_NULA(sy, "a_tarih"), XGrid4.X_NULA(sy, "a_tarih"), HESAPLAMAKODU)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Defines the XGrid3 columns, one X_Kolon_Ekle call each. The field names (for example
    ''' kasamkod, vkasamkod, aliskod, satiskod) are what code reading this grid looks up by name.
    ''' </summary>
    Sub KASA_GRID_YUKLE()
        Dim X_XFont As New Font("Arial", 8, FontStyle.Bold)
        ' The only "CH" column is bound to a_sec. The other columns are all "T".
        XGrid3.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' The three error columns, hata, hatak and hatavk, are given "0" in the argument slot that
        ' a_mebla, a_did and a_dkur also fill with "0".
        XGrid3.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 0, "hatakasa", "hatak", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 0, "hatavkasa", "hatavk", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 5, "İşlem No", "a_islemno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 6, "Belge No", "a_belgeno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 9, "Kasaid", "a_kasa_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 10, "Kasa Kodu", "kasa_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 11, "Kasa Adı", "kasa_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)

        ' Current-account block: c_id followed by two id/code/name triples, one for the aliskod
        ' side and one for the satiskod side.
        XGrid3.X_Kolon_Ekle("T", 12, "Cariid", "c_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 13, "Ch.Kodu", "cari_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 14, "Ch.Adı", "cari_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 15, "C.H.Muh.id(A)", "a_hpid", 0, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 18, "C.H.Muh.id(B)", "a_hpidsat", 0, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 19, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 20, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)

        XGrid3.X_Kolon_Ekle("T", 21, "Kasa Muh.Kod", "kasamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 22, "Kasa Muh.Ad", "kasamadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)

        ' Transfer cash-box block: id, code and name of the other cash box, then its accounting
        ' code and name in vkasamkod and vkasamadi.
        XGrid3.X_Kolon_Ekle("T", 23, "Virman kasaid", "vkasa_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 24, "Virman Kasa Kodu", "vkasa_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 25, "Virman Kasa Adı", "vkasa_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)

        XGrid3.X_Kolon_Ekle("T", 26, "Virman Kasa Muh.Kod", "vkasamkod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 27, "Virman Kasa Muh.Ad", "vkasamadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)


        ' The "##,##0.#0" format always shows two decimals with thousands grouping, so 1234.5 is
        ' displayed as 1,234.50. The same format is applied to a_dkur.
        XGrid3.X_Kolon_Ekle("T", 28, "Tutar", "a_mebla", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 29, "Doviz Id", "a_did", 10, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 30, "Doviz Kur", "a_dkur", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        XGrid3.X_Kolon_Ekle("T", 31, "Vade Tarih", "a_vtarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, X_XFont)
        ' X_Tasarim_Yukle runs after every column has been added.
        XGrid3.X_Tasarim_Yukle()
        XGrid3.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen
        ' Multi-select works in CellSelect mode, so individual cells rather than only whole rows
        ' can be selected, and selected rows use the LightGreen back color set above.
        XGrid3.GridView1.OptionsSelection.MultiSelect = True
        XGrid3.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect

        XGrid3.Renk_Tayfi = True

    End Sub

End Class

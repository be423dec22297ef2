' Turns the checked cash transactions in XGrid3 into accounting voucher lines, and sets up the
' columns of the sales-invoice grid XGrid2. KASA_MUHASEBELES first loads the selected cash box's
' default account codes from tbl_me_cari and tbl_me_kasa. It seeds a running line counter from
' tbl_gmuhent. Then, for each accepted row, it fills the single shared SinF.BILGI record and calls
' FISE_EKLE once per ledger side, so each transaction produces two mirrored lines.
' SATIS_FAT_GRID_YUKLE is independent: it only calls X_Kolon_Ekle for each column and then loads
' the layout and selection settings.
Imports eyaz
Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles only rows of type 29, 30, 72, 114 or 115. Each one first gets a cash-side line. A
    ''' second line follows: against the cari account for 29, 30, 114 and 115, or against the target
    ''' cash account for 72 (virman). When ComboBox8 is on its first entry, each row is also posted
    ''' at once through MUH_MUHASEBELESTIR after its lines are added.
    ''' </summary>
    Sub KASA_MUHASEBELES()
        Dim SQL As String = ""

        Dim DT_GMUHENT As New DataTable, WRK_SQL_BASLIK, WRK_SQL_KALEM As String, DT_CARI As New DataTable, X As Integer = 0
        Dim DT_CARI2 As New DataTable, DT_KASA As New DataTable, TurX As Integer = 0, KasaSecilenTur As Double = 0



        Dim KoduOkur As Boolean = False

        Dim KasaId As Integer = 0

        ' The selected cash box id is used as a_sabid in both lookups below, together with the
        ' firm number KUL.FIRMA.
        KasaId = Val(ComboBox5.SelectedValue)
        Dim zKASAKOD, z As String


        zKASAKOD = "" : z = ""
        SQL = ""

        ' DT_CARI2 supplies the fallback counterpart account codes: a_alici for receipts and
        ' inflows, a_satici for payments and outflows. They are used when the grid row's aliskod
        ' or satiskod cell is empty.
        SQL += " SELECT a_fid, "
        SQL += " a_alici, a_aliciuv, a_satici, a_saticiuv"
        SQL += " FROM tbl_me_cari"
        SQL = SQL & " WHERE a_fid = " & KUL.FIRMA & " AND a_sabid = " & KasaId & "" : DT_CARI2 = eyaz.SQL_TABLO(SQL, "DT", False, False, False)


        ' DT_KASA supplies a_gvmal, the fallback cash account code for rows whose kasamkod or
        ' vkasamkod cell is empty.
        SQL = "" : SQL = "SELECT a_fid, a_sabid, a_gvmal"
        SQL += " FROM tbl_me_kasa"
        SQL = SQL & " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & KasaId & ")" : DT_KASA = eyaz.SQL_TABLO(SQL, "DT", False, False, False)

        '-----------------------------------------------------------------------------------------------------------------------
        Dim SinF As New sinifmuh.FIS_ISLE : SinF.BILGI_TEMIZLE()
        SQL = "" : SQL = "SELECT MAX(a_sira) AS EB"
        SQL += " FROM tbl_gmuhent" : DT_GMUHENT = eyaz.SQL_TABLO(SQL, "DT", False, False, False) : SinF.BILGI.P01_MSAY = eyaz.NULN(DT_GMUHENT, 0, "EB") + 1
        ' Clears the auxiliary fields once before the loop. Inside the loop they are reassigned
        ' for every line, because SinF.BILGI is reused.
        SinF.BILGI.P14_AKDV = 0
        SinF.BILGI.P15_AKTIP = ""
        SinF.BILGI.P16_AKID = 0


        ' KoduOkur is decided per row. The posting check at the bottom of the loop also requires
        ' a_sec, so a value left over from an earlier row cannot trigger posting for an unchecked
        ' row.
        For X = 0 To XGrid3.X_RowCount - 1
            If XGrid3.X_NULA(X, "a_sec") = True Then
                KoduOkur = False
                ' Only these five a_tur values are accepted; every other selected row is skipped
                ' without producing lines.
                TurX = XGrid3.X_NULN(X, "a_tur")
                If TurX = 29 Then KoduOkur = True   'Kasa Tahsilatı
                If TurX = 30 Then KoduOkur = True   'Kasa Ödemesi
                If TurX = 72 Then KoduOkur = True   'Kasa Virmanı
                If TurX = 114 Then KoduOkur = True   'Kasa Nakit Girişi
                If TurX = 115 Then KoduOkur = True   'Kasa Nakit Çıkışı
                ' With the first ComboBox7 entry, rows whose mf_tur is nonzero are excluded even
                ' when their type qualifies.
                If ComboBox7.SelectedIndex = 0 Then
                    If XGrid3.X_NULN(X, "mf_tur") <> 0 Then
                        KoduOkur = False
                    End If
                End If


                If KoduOkur = True Then
                    ' The document number falls back to a_islemno when a_belgeno is empty. The
                    ' same value z is reused for the counter line, so both lines share one
                    ' document number.
                    z = XGrid3.X_NULA(X, "a_belgeno") : If z = "" Then z = XGrid3.X_NULA(X, "a_islemno")

                    SinF.BILGI.P05_a_vtar = XGrid3.X_NULA(X, "a_vtarih")
                    SinF.BILGI.P05_a_tar = XGrid3.X_NULA(X, "a_tarih")
                    SinF.BILGI.P11_BELGENO = z
                    ' zKASAKOD builds the description later handed to MUH_MUHASEBELESTIR. For
                    ' example, document 123 of type 30 gives "123 Belge Numaralı Kasa Ödemesi".
                    If TurX = 29 Then SinF.BILGI.P12_CARIADI = "Kasa Tahsilatı" : zKASAKOD = z & " Belge Numaralı Kasa Tahsilatı"
                    If TurX = 30 Then SinF.BILGI.P12_CARIADI = "Kasa Ödemesi" : zKASAKOD = z & " Belge Numaralı Kasa Ödemesi"
                    If TurX = 72 Then SinF.BILGI.P12_CARIADI = "Kasa Virmanı" : zKASAKOD = z & " Belge Numaralı Kasa Virmanı"
                    If TurX = 114 Then SinF.BILGI.P12_CARIADI = "Kasa Nakit Girişi" : zKASAKOD = z & " Belge Numaralı Kasa Nakit Girişi"
                    If TurX = 115 Then SinF.BILGI.P12_CARIADI = "Kasa Nakit Çıkışı" : zKASAKOD = z & " Belge Numaralı Kasa Nakit Çıkışı"
                    SinF.BILGI.P03_a_tur = XGrid3.X_NULN(X, "a_tur")
                    SinF.BILGI.P04_a_id = XGrid3.X_NULN(X, "a_id")
                    ' Each row's a_ack becomes the line description. The type mapping that follows
                    ' sets P02_MTUR to TA for 29, TE for 30 and MA for 72, 114 and 115, with
                    ' P13_ACKTUR 1 in every case.
                    SinF.BILGI.P17_FISACK = XGrid3.X_NULA(X, "a_ack")


                    '-Kasa Tahsilat -Kasa Satış Tahsilat -Kasa Ödeme - Kasa Alış Ödeme-------------------------------------------
                    If TurX = 29 Then SinF.BILGI.P02_MTUR = "TA" : SinF.BILGI.P13_ACKTUR = 1
                    If TurX = 30 Then SinF.BILGI.P02_MTUR = "TE" : SinF.BILGI.P13_ACKTUR = 1
                    If TurX = 72 Then SinF.BILGI.P02_MTUR = "MA" : SinF.BILGI.P13_ACKTUR = 1
                    If TurX = 114 Or TurX = 115 Then SinF.BILGI.P02_MTUR = "MA" : SinF.BILGI.P13_ACKTUR = 1
                    ' The cash account code comes from the row's kasamkod, or from the box default
                    ' a_gvmal when that cell is empty.
                    If XGrid3.X_NULA(X, "kasamkod") = "" Then SinF.BILGI.P07_MUHKOD = eyaz.NULA(DT_KASA, 0, "a_gvmal") Else SinF.BILGI.P07_MUHKOD = XGrid3.X_NULA(X, "kasamkod")
                    ' HPS.F_HP_BUL resolves the code to an account id. When no match is found the
                    ' id is written as 0 while the code is still kept on the line.
                    If HPS.F_HP_BUL(SinF.BILGI.P07_MUHKOD) = True Then SinF.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else SinF.BILGI.P06_MUHID = 0
                    '-Kasa Tahsilat -Kasa Satış Tahsilat -Kasa Ödeme - Kasa Alış Ödeme------------------------------------------
                    SinF.BILGI.P14_AKDV = 0
                    ' The cash line is tagged KASA and linked to the row's own a_kasa_id, not to
                    ' the box chosen in ComboBox5.
                    SinF.BILGI.P15_AKTIP = "KASA"
                    SinF.BILGI.P16_AKID = XGrid3.X_NULN(X, "a_kasa_id")
                    ' The cash side is debited for 29 and 114 and credited for 30, 115 and 72. A
                    ' 500 receipt (29) writes borç 500 here; the cari line then writes alacak 500.
                    If TurX = 29 Or TurX = 114 Then SinF.BILGI.P09_MBORC = XGrid3.X_NULD(X, "a_mebla") : SinF.BILGI.P10_MALAC = 0 'Kasa Tahsilatı
                    If TurX = 30 Or TurX = 115 Then SinF.BILGI.P09_MBORC = 0 : SinF.BILGI.P10_MALAC = XGrid3.X_NULD(X, "a_mebla") 'Kasa Ödemesi
                    If TurX = 72 Then SinF.BILGI.P09_MBORC = 0 : SinF.BILGI.P10_MALAC = XGrid3.X_NULD(X, "a_mebla")  'Kasa Virmanı
                    SinF.BILGI.P18_DID = XGrid3.X_NULN(X, "a_did")
                    SinF.BILGI.P19_DKUR = XGrid3.X_NULD(X, "a_dkur")
                    SinF.BILGI.P01_MSAY = SinF.BILGI.P01_MSAY + 1


                    ' The same SinF.BILGI record is refilled for the counter line after this call,
                    ' so any field the next block does not reassign keeps its cash-line value.
                    SinF.FISE_EKLE(ComboBox4.SelectedIndex)
                    'KASA MUHASEBE KAYDI HAZIRLAMA BİTTİ


                    '-----------------------------------------------------------------------------------------------------------------------------------------------------------

                    '----------------------CARİ İŞLEMİ GİRİLİYOR:
                    '-Kasa Tahsilat -Kasa Satış Tahsilat -Kasa Ödeme - Kasa Alış Ödeme-------------------------------------------
                    If TurX = 29 Or TurX = 30 Or TurX = 115 Or TurX = 114 Then
                        ' The counter line for cash-cari types repeats the dates, document number,
                        ' type and description, so that both lines carry the same header data.
                        SinF.BILGI.P05_a_vtar = XGrid3.X_NULA(X, "a_vtarih")
                        SinF.BILGI.P05_a_tar = XGrid3.X_NULA(X, "a_tarih")
                        SinF.BILGI.P11_BELGENO = z
                        If TurX = 29 Then SinF.BILGI.P12_CARIADI = "Kasa Tahsilatı"
                        If TurX = 30 Then SinF.BILGI.P12_CARIADI = "Kasa Ödemesi"
                        If TurX = 114 Then SinF.BILGI.P12_CARIADI = "Kasa Nakit Girişi"
                        If TurX = 115 Then SinF.BILGI.P12_CARIADI = "Kasa Nakit Çıkışı"
                        SinF.BILGI.P03_a_tur = XGrid3.X_NULN(X, "a_tur")
                        SinF.BILGI.P04_a_id = XGrid3.X_NULN(X, "a_id")

                        SinF.BILGI.P17_FISACK = XGrid3.X_NULA(X, "a_ack")
                        If TurX = 29 Then SinF.BILGI.P02_MTUR = "TA" : SinF.BILGI.P13_ACKTUR = 1
                        If TurX = 30 Then SinF.BILGI.P02_MTUR = "TE" : SinF.BILGI.P13_ACKTUR = 1
                        If TurX = 114 Or TurX = 115 Then SinF.BILGI.P02_MTUR = "MA" : SinF.BILGI.P13_ACKTUR = 1
                        If TurX = 29 Or TurX = 114 Then
                            ' Receipts and inflows take the row's aliskod, falling back to
                            ' a_alici. Payments and outflows use satiskod or a_satici below. The
                            ' id is resolved the same way as for the cash line.
                            If XGrid3.X_NULA(X, "aliskod") = "" Then SinF.BILGI.P07_MUHKOD = eyaz.NULA(DT_CARI2, 0, "a_alici") Else SinF.BILGI.P07_MUHKOD = XGrid3.X_NULA(X, "aliskod")
                            If HPS.F_HP_BUL(SinF.BILGI.P07_MUHKOD) = True Then SinF.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else SinF.BILGI.P06_MUHID = 0
                        End If

                        If TurX = 30 Or TurX = 115 Then
                            If XGrid3.X_NULA(X, "satiskod") = "" Then SinF.BILGI.P07_MUHKOD = eyaz.NULA(DT_CARI2, 0, "a_satici") Else SinF.BILGI.P07_MUHKOD = XGrid3.X_NULA(X, "satiskod")
                            If HPS.F_HP_BUL(SinF.BILGI.P07_MUHKOD) = True Then SinF.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else SinF.BILGI.P06_MUHID = 0
                        End If
                        '-Kasa Tahsilat - Kasa Satış Tahsilat - Kasa Ödeme - Kasa Alış Ödeme------------------------------------------

                        SinF.BILGI.P14_AKDV = 0
                        ' The counter line is tagged CARİ and linked to the row's c_id.
                        SinF.BILGI.P15_AKTIP = "CARİ"
                        SinF.BILGI.P16_AKID = XGrid3.X_NULN(X, "c_id")
                        ' The amounts mirror the cash line, so the pair balances. A 300 payment
                        ' (30) is credited 300 on cash and debited 300 here.
                        If TurX = 29 Or TurX = 114 Then SinF.BILGI.P09_MBORC = 0 : SinF.BILGI.P10_MALAC = XGrid3.X_NULD(X, "a_mebla")
                        If TurX = 30 Or TurX = 115 Then SinF.BILGI.P09_MBORC = XGrid3.X_NULD(X, "a_mebla") : SinF.BILGI.P10_MALAC = 0
                        SinF.BILGI.P18_DID = XGrid3.X_NULN(X, "a_did")
                        SinF.BILGI.P19_DKUR = XGrid3.X_NULD(X, "a_dkur")
                        SinF.BILGI.P01_MSAY = SinF.BILGI.P01_MSAY + 1

                        SinF.FISE_EKLE(ComboBox4.SelectedIndex)
                    End If

                    ' A virman gets its balancing debit on a second cash account instead of a cari
                    ' account. A 1,000 transfer is credited 1,000 on the source box above and
                    ' debited 1,000 here.
                    If TurX = 72 Then
                        SinF.BILGI.P05_a_vtar = XGrid3.X_NULA(X, "a_vtarih")
                        SinF.BILGI.P05_a_tar = XGrid3.X_NULA(X, "a_tarih")
                        SinF.BILGI.P11_BELGENO = z
                        SinF.BILGI.P12_CARIADI = "Kasa Virmanı"
                        SinF.BILGI.P03_a_tur = XGrid3.X_NULN(X, "a_tur")
                        SinF.BILGI.P04_a_id = XGrid3.X_NULN(X, "a_id")
                        SinF.BILGI.P17_FISACK = XGrid3.X_NULA(X, "a_ack")
                        SinF.BILGI.P02_MTUR = "MA" : SinF.BILGI.P13_ACKTUR = 1
                        ' The target account code comes from vkasamkod, falling back to the
                        ' selected box's a_gvmal. The line is linked to vkasa_id under the KASA
                        ' tag.
                        If XGrid3.X_NULA(X, "vkasamkod") = "" Then SinF.BILGI.P07_MUHKOD = eyaz.NULA(DT_KASA, 0, "a_gvmal") Else SinF.BILGI.P07_MUHKOD = XGrid3.X_NULA(X, "vkasamkod")
                        If HPS.F_HP_BUL(SinF.BILGI.P07_MUHKOD) = True Then SinF.BILGI.P06_MUHID = HPS.BILGI.a_01_id Else SinF.BILGI.P06_MUHID = 0
                        SinF.BILGI.P14_AKDV = 0
                        SinF.BILGI.P15_AKTIP = "KASA"
                        SinF.BILGI.P16_AKID = XGrid3.X_NULN(X, "vkasa_id")
                        SinF.BILGI.P09_MBORC = XGrid3.X_NULD(X, "a_mebla") : SinF.BILGI.P10_MALAC = 0
                        SinF.BILGI.P18_DID = XGrid3.X_NULN(X, "a_did")
                        SinF.BILGI.P19_DKUR = XGrid3.X_NULD(X, "a_dkur")
                        SinF.BILGI.P01_MSAY = SinF.BILGI.P01_MSAY + 1
                        SinF.FISE_EKLE(ComboBox4.SelectedIndex)

                    End If

                End If
            End If


            ' Posting is tied to ComboBox8's first entry and runs once per accepted row. It passes
            ' a_tarih as both date bounds and passes the description built earlier for that row.
            If ComboBox8.SelectedIndex = 0 AndAlso XGrid3.X_NULA(X, "a_sec") = True AndAlso KoduOkur = True Then
                Call MUH_MUHASEBELESTIR(XGrid3.X_NULA(X, "a_tarih"), XGrid3.X_NULA(X, "a_tarih"), zKASAKOD)
            End If
        Next

    End Sub


    ''' <summary>
    ''' Adds XGrid2's columns in display order. The leading checkbox column a_sec and the four
    ''' narrow error-flag columns all pass 0 as the second argument; the rest run from 0 to 30.
    ''' </summary>
    Public Sub SATIS_FAT_GRID_YUKLE()
        Dim ACRB As New Font("Arial", 8, FontStyle.Bold)
        XGrid2.X_Kolon_Ekle("CH", 0, "Seçim", "a_sec", 60, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)

        XGrid2.X_Kolon_Ekle("T", 0, "hatacari", "hata", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 0, "hatastok", "hatas", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 0, "hatakdv", "hatak", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 0, "hatav", "hatav", 5, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)

        ' a_tur, a_id, mf_tur and mf_id are given width 0, like c_id, a_hpid and a_hpidsat further
        ' down. Their names match the fields KASA_MUHASEBELES reads from XGrid3's rows.
        XGrid2.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_tur", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 1, "Evrak Id", "a_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 2, "MEvrak Türü", "mf_tur", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 3, "MEvrak Id", "mf_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 4, "Evrak Adı", "a_adi", 100, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 5, "İşlem No", "a_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 6, "Belge No", "a_bno", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 7, "Tarih", "a_tarih", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 9, "Cari İd", "c_id", 0, 10, "", "", 0, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 10, "Ch.Kodu", "c_kod", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 11, "Ch.Adı", "c_adi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 12, "C.H.Muh.id(A)", "a_hpid", 0, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        ' Two account sets follow. The (A) columns carry aliskod and its name; the (B) columns
        ' carry satiskod and its name. These are the same field names the cash routine reads for
        ' receipts and payments.
        XGrid2.X_Kolon_Ekle("T", 13, "C.H.Muh.Kod(A)", "aliskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 14, "C.H.Muh.Ad(A)", "alisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 15, "C.H.Muh.id(B)", "a_hpidsat", 0, 200, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 16, "C.H.Muh.Kod(B)", "satiskod", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 17, "C.H.Muh.Ad(B)", "satisadi", 150, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        ' The amount columns pass "0" and 4 together with the "##,##0.#0" display format, like the
        ' other numeric columns.
        XGrid2.X_Kolon_Ekle("T", 18, "Tutar", "a_tuttop", 100, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 19, "Kdv Tutar", "a_kdvtop", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 20, "İskonto Tutar", "a_isktop", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 21, "G.İskonto Tutar", "a_giskonto", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 22, "A/K", "a_ka", 60, 10, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)

        XGrid2.X_Kolon_Ekle("T", 23, "KDV Tevkifat Oranı", "a_kdvtevora", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 24, "KDV Tevkifat Tutar", "a_kdvtevtut", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 25, "KDV Yuvarlaması", "a_kdvyuv", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)

        ' a_did and a_dkur hold the currency id and rate, the same fields copied into P18_DID and
        ' P19_DKUR in the cash routine.
        XGrid2.X_Kolon_Ekle("T", 26, "Doviz Id", "a_did", 10, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 27, "Doviz Kur", "a_dkur", 10, 20, "0", "##,##0.#0", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 28, "@a_yurtdisi", "a_yurtdisi", 10, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)

        XGrid2.X_Kolon_Ekle("T", 29, "Vade Tarih", "a_vadetarihi", 100, 20, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)
        XGrid2.X_Kolon_Ekle("T", 30, "E-Fatura Belge No", "EFatBelgeNo", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, ACRB)

        ' X_Tasarim_Yukle is called only after every column has been added.
        XGrid2.X_Tasarim_Yukle()
        XGrid2.GridView1.Appearance.SelectedRow.BackColor = Color.LightGreen

        ' DevExpress CellSelect mode lets users select several individual cells rather than only
        ' whole rows. Selected rows are shown in light green, and Renk_Tayfi is switched on.
        XGrid2.GridView1.OptionsSelection.MultiSelect = True
        XGrid2.GridView1.OptionsSelection.MultiSelectMode = DevExpress.XtraGrid.Views.Grid.GridMultiSelectMode.CellSelect
        XGrid2.Renk_Tayfi = True

    End Sub

End Class

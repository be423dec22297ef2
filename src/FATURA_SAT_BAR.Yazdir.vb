' Prints a saved invoice shown on the form in the output style the user picks. A square-barcode
' choice builds barcode rows from the grid and opens a report at once. Every other choice first
' stores the choice and raises the stored print count. It then stages one row per grid line in
' tbl_fatklm, keyed by the current user, with lot numbers, linked documents and colour/size
' breakdowns packed into text columns. After staging, the customer's invoice address is copied
' onto those rows, and the chosen route (batch-file print, screen, graphic report, custom dialog
' or user-defined report picker) takes over. The type in FTUR.Tag and the id in K_ID.Text drive
' most queries.
Imports eyaz.eyazdll4
Imports ELisansExtensions
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class FATURA_SAT_BAR
    Inherits Form

    ''' <summary>
    ''' Runs the whole print flow in one pass. Three early exits (unconfirmed document, square
    ''' barcode, declined reprint) all come before the print counter or the staging table is
    ''' written. Once past the reprint question, the counter is always raised, even if the later
    ''' empty-selection warning stops printing.
    ''' </summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        Dim VRS As Long = 0
        ' FTR is created fresh on every click. It collects the currency fields and the row-merge
        ' flag, and it performs the printer and screen outputs through YAZDIR.
        Dim FTR As New sinifmatbu
        Dim SQL_Cmd As String = ""
        Dim Tablo1 As New DataTable
        Dim Tablo12 As New DataTable
        Dim Tablo2 As New DataTable
        Dim VERI2 As New DataTable
        Dim TBL_TRA As New DataTable
        ' ADET counts rows staged in mode 1 only. The check after the loop uses it to refuse
        ' printing when no row was flagged.
        Dim ADET As Long = 0
        Dim XX As Integer = 0
        Dim FLST_SAYAC As Long = 0
        Dim Tablo3 As New DataTable
        Dim Tablo4 As New DataTable
        Dim Renkbedenler As String = ""
        ' Five lot-number buckets, each a comma-joined line limited by the length test below. They
        ' fill a_slot1 to a_slot5 on every staged row.
        Dim Lot_Bilgileri_Fatura As String = ""
        Dim Lot_Bilgileri_Fatura1 As String = ""
        Dim Lot_Bilgileri_Fatura2 As String = ""
        Dim Lot_Bilgileri_Fatura3 As String = ""
        Dim Lot_Bilgileri_Fatura4 As String = ""
        ' Five buckets for the documents whose lines point at this invoice. They are written to
        ' a_irsaliyeler to a_irsaliyeler4 on every staged row.
        Dim irsaliyeTarihNO As String = ""
        Dim irsaliyeTarihNO1 As String = ""
        Dim irsaliyeTarihNO2 As String = ""
        Dim irsaliyeTarihNO3 As String = ""
        Dim irsaliyeTarihNO4 As String = ""
        Dim Fgc As String = ""
        Dim Baslik As String = ""
        ' Converting the Double quotient to Integer rounds half to even, so 25 grid rows give 2.5
        ' → 2 and 35 rows give 3.5 → 4. barkodlar below then has grupyaz + 1 slots, indexes 0 to
        ' grupyaz.
        Dim grupyaz As Integer = XGrid1.Rows.Count / 10

        Dim barkodlar(grupyaz) As String
        ' An in-memory table handed to the square-barcode report as its second data source,
        ' holding one row per barcode slot (slot index, then barcode text).
        Dim tsdiz_brkod_dtablo As New DataTable
        tsdiz_brkod_dtablo.Columns.Add("a_id", GetType(String))
        tsdiz_brkod_dtablo.Columns.Add("a_barkod", GetType(String))
        ' A non-zero currency selection loads that currency's a_kod and a_abrm into FTR. With
        ' zero, those two FTR fields are not set here.
        If Val(Me.ComboBox25.SelectedValue) <> 0 Then
            SQL_Cmd = ""
            SQL_Cmd = "SELECT a_id, a_kod, a_adi, a_abrm, a_bsay, a_tur, a_sd, a_cuser, a_muser, a_bloke "
            SQL_Cmd = SQL_Cmd & " FROM tbl_doviz"
            SQL_Cmd = SQL_Cmd & " WHERE a_id = " & Val(Me.ComboBox25.SelectedValue) & ""
            Tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
            FTR.Dov_Adi = eyaz.eyazdll4.NULA(Tablo1, 0, "a_kod")
            FTR.Dov_Krs = eyaz.eyazdll4.NULA(Tablo1, 0, "a_abrm")
        End If
        ' Maps the type in FTUR.Tag to a heading and a direction letter that is written to a_gc of
        ' every staged row. Types 10, 11, 14, 15, 16, 20, 70 and 75 get C. Types 12, 13, 17, 18,
        ' 19, 21 and 22 get G.
        Select Case Val(FTUR.Tag)
            Case 10
                Baslik = "Gönderilen Ürünlerin Listesi"
                Fgc = "C"
            Case 75
                Baslik = "Gönderilen Ürünlerin Listesi"
                Fgc = "C"
            Case 70
                Baslik = "Gönderilen Ürünlerin Listesi"
                Fgc = "C"
            Case 11
                Baslik = "Gönderilen Ürünlerin Listesi"
                Fgc = "C"
            Case 12
                Baslik = "Gönderilen İade Ürünlerin Listesi"
                Fgc = "G"
            Case 13
                Baslik = "Gönderilen İade Ürünlerin Listesi"
                Fgc = "G"
            Case 14
                Baslik = "Gönderilen Hizmet Listesi"
                Fgc = "C"
            Case 15
                Baslik = "Gönderilen Proforma Listesi"
                Fgc = "C"
            Case 16
                Baslik = "Gönderilen Fiyat Farkı Listesi"
                Fgc = "C"
            Case 17
                Baslik = "Alınan Ürünlerin Listesi"
                Fgc = "G"
            Case 18
                Baslik = "Alınan Hizmet Listesi"
                Fgc = "G"
            Case 19
                Baslik = "Alınan Proforma Listesi"
                Fgc = "G"
            Case 20
                Baslik = "Alınan İade Listesi"
                Fgc = "C"
            Case 21
                Baslik = "Alınan Fiyat Farkı Listesi"
                Fgc = "G"
            Case 22
                Baslik = "Alınan Müstahsil Listesi"
                Fgc = "G"
            ' Any other type gets the default heading but leaves Fgc empty, so a_gc is stored as
            ' an empty string.
            Case Else
                Baslik = "Alınan Ürünlerin Listesi"
        End Select
        ' Printing is refused while the save button still shows the confirm caption. This check
        ' runs before the barcode route, so barcode printing is blocked as well.
        If Me.BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYLA Then
            Call eyaz.eyazdll4.SORU("Uyarı", "Onaylanmamış Belge Yazdırılamaz. ", "T")
            TextBox9.Focus()
            Exit Sub
        End If
        ' Square-barcode route. It builds barcode strings from the grid's bound table, pairs each
        ' with its slot index, adds the company row chosen by KUL.FIRMA and opens r_karebarkod.frx
        ' as an MDI child. It exits before the output choice is saved and before the print counter
        ' is raised, so barcode runs never count as prints.
        If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Kare Barkod", L_LISAN) Then
            ' Tablo1 is reused here to hold the grid's DataSource. It is passed with barkodlar to
            ' KareBarkodOlustur, and the results are read back from barkodlar.
            Tablo1 = XGrid1.DataSource
            KareBarkodOlustur(barkodlar, Tablo1)
            ' Walks every slot from 0 to grupyaz, matching the array bounds. For example, 35 grid
            ' rows give grupyaz 4 and therefore five barcode rows.
            For XX = 0 To grupyaz
                tsdiz_brkod_dtablo.Rows.Add(XX, barkodlar(XX))
            Next
            SQL_Cmd = ""
            SQL_Cmd = "SELECT a_id, a_kod, a_adi, a_yetkili, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fvd, a_fvn"
            SQL_Cmd = SQL_Cmd & " FROM tbl_firma"
            SQL_Cmd = SQL_Cmd & " WHERE(a_id = " & Val(KUL.FIRMA) & ")"
            Tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
            ' FR_Goster receives the company row as R_VERI and the barcode table as R_VERI1. R_TUR
            ' DATA1 and an empty R_SQL are the same settings the graphic route uses further down.
            Dim Frm As New FR_Goster
            Frm.R_TUR = "DATA1"
            Frm.R_VERI = Tablo1
            Frm.R_VERI1 = tsdiz_brkod_dtablo
            Frm.R_DOSYA = "r_karebarkod.frx"
            Frm.R_SQL = ""
            Frm.MdiParent = F_ANA
            Frm.Show()
            Exit Sub
        End If
        ' Stores the chosen output text against the user code under the SATFAT_Yazdir and SATFAT
        ' keys. This runs before the reprint question, so a declined reprint still updates it.
        Dim FARKLI As New eyaz.eyazdll4.Kul_Param
        FARKLI.Ekle_Guncelle(Val(eyaz.eyazdll4.KUL.KOD), "SATFAT_Yazdir", "SATFAT", Me.ComboBox13.Text, 0, 0, "")
        '----------YAZDIR KAYDI VAR MI BAK----------------------
        SQL_Cmd = ""
        ' Reads the stored print count for this document. A count above zero asks for
        ' confirmation, and answering no leaves before anything else is written.
        SQL_Cmd = "SELECT a_tur, a_id, a_yazsay"
        SQL_Cmd = SQL_Cmd & " FROM " & eyaz.eyazdll4.KUL.tper & "stkhmas"
        SQL_Cmd = SQL_Cmd & " WHERE (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ")"
        Tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
        If NULN(Tablo1, 0, "a_yazsay") > 0 Then
            If eyaz.eyazdll4.SORU("Uyarı", Sozlukde_Bul("Fatura ", L_LISAN) & NULN(Tablo1, 0, "a_yazsay") & Sozlukde_Bul(" kez yazdırılmış. Tekrar Yazdırılsın mı ? ", L_LISAN), "HE") = eyaz.eyazdll4.XL_Hayir Then TextBox9.Focus() : Exit Sub
        End If
        ' Raises the print count by one from the value just read, so 2 becomes 3. It runs before
        ' staging and before the empty-selection check, so a run stopped by that warning still
        ' counts as a print.
        SQL_Cmd = "Update " & eyaz.eyazdll4.KUL.tper & "stkhmas"
        SQL_Cmd = SQL_Cmd & " SET a_yazsay = " & (eyaz.eyazdll4.NULN(Tablo1, 0, "a_yazsay") + 1)
        SQL_Cmd = SQL_Cmd & " WHERE (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ")"
        eyaz.eyazdll4.SQL_KOS(SQL_Cmd, False)
        Lot_Bilgileri_Fatura = ""
        Lot_Bilgileri_Fatura1 = ""
        Lot_Bilgileri_Fatura2 = ""
        Lot_Bilgileri_Fatura3 = ""
        Lot_Bilgileri_Fatura4 = ""
        ' Loads this document's lot records from the company-prefixed stokparti table. Only
        ' a_lotno is used below.
        SQL_Cmd = "SELECT a_tur, a_id, a_sira, a_stok_id, a_lotno, a_giren, a_cikan, a_sonkultar, a_cari_id, a_depo_id, a_tarih, a_b1, a_b2, a_b3, a_b4, a_b5"
        SQL_Cmd = SQL_Cmd & " FROM " & eyaz.eyazdll4.KUL.tfrm & "stokparti"
        SQL_Cmd = SQL_Cmd & " WHERE (a_tur = " & Val(Me.FTUR.Tag) & ") AND (a_id = " & Val(Me.K_ID.Text) & ")"
        Tablo3 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
        ' Each lot goes into the first bucket whose current length plus the lot's length is under
        ' 79. The added comma is not counted, so bucket 0 at 70 characters accepts an 8-character
        ' lot (78 < 79) and grows to 79. A later, shorter lot can still land in an earlier bucket,
        ' so bucket contents need not follow row order. A lot that fits none of the five buckets
        ' is left out.
        For XX = 0 To Tablo3.Rows.Count - 1
            If Lot_Bilgileri_Fatura.Length + Len(eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")) < 79 Then
                Lot_Bilgileri_Fatura = Lot_Bilgileri_Fatura & "," & eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")
            Else
                If Lot_Bilgileri_Fatura1.Length + Len(eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")) < 79 Then
                    Lot_Bilgileri_Fatura1 = Lot_Bilgileri_Fatura1 & "," & eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")
                Else
                    If Lot_Bilgileri_Fatura2.Length + Len(eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")) < 79 Then
                        Lot_Bilgileri_Fatura2 = Lot_Bilgileri_Fatura2 & "," & eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")
                    Else
                        If Lot_Bilgileri_Fatura3.Length + Len(eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")) < 79 Then
                            Lot_Bilgileri_Fatura3 = Lot_Bilgileri_Fatura3 & "," & eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")
                        Else
                            If Lot_Bilgileri_Fatura4.Length + Len(eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")) < 79 Then
                                Lot_Bilgileri_Fatura4 = Lot_Bilgileri_Fatura4 & "," & eyaz.eyazdll4.NULA(Tablo3, XX, "a_lotno")
                            End If
                        End If

                    End If
                End If
            End If
        Next
        ' Each bucket was built with a leading comma, and Mid from position 2 drops it, so
        ' ",L1,L2" becomes "L1,L2". Empty buckets stay empty.
        If Mid(Lot_Bilgileri_Fatura, 1, 1) = "," Then Lot_Bilgileri_Fatura = Mid(Lot_Bilgileri_Fatura, 2, Len(Lot_Bilgileri_Fatura))
        If Mid(Lot_Bilgileri_Fatura1, 1, 1) = "," Then Lot_Bilgileri_Fatura1 = Mid(Lot_Bilgileri_Fatura1, 2, Len(Lot_Bilgileri_Fatura1))
        If Mid(Lot_Bilgileri_Fatura2, 1, 1) = "," Then Lot_Bilgileri_Fatura2 = Mid(Lot_Bilgileri_Fatura2, 2, Len(Lot_Bilgileri_Fatura2))
        If Mid(Lot_Bilgileri_Fatura3, 1, 1) = "," Then Lot_Bilgileri_Fatura3 = Mid(Lot_Bilgileri_Fatura3, 2, Len(Lot_Bilgileri_Fatura3))
        If Mid(Lot_Bilgileri_Fatura4, 1, 1) = "," Then Lot_Bilgileri_Fatura4 = Mid(Lot_Bilgileri_Fatura4, 2, Len(Lot_Bilgileri_Fatura4))
        irsaliyeTarihNO = ""
        irsaliyeTarihNO1 = ""
        irsaliyeTarihNO2 = ""
        irsaliyeTarihNO3 = ""
        irsaliyeTarihNO4 = ""
        SQL_Cmd = ""
        ' Finds documents whose detail lines point at this invoice through a_fattur and a_fatid,
        ' excluding lines of the invoice's own type. GROUP BY yields one row per code, number and
        ' date.
        SQL_Cmd = "SELECT stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        SQL_Cmd = SQL_Cmd & " FROM "
        SQL_Cmd = SQL_Cmd & " " & eyaz.eyazdll4.KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        SQL_Cmd = SQL_Cmd & " " & eyaz.eyazdll4.KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        SQL_Cmd = SQL_Cmd & " WHERE "
        SQL_Cmd = SQL_Cmd & " (stkhdet.a_tur <> " & Val(Me.FTUR.Tag) & ") "
        SQL_Cmd = SQL_Cmd & " AND (stkhdet.a_fattur = " & Val(Me.FTUR.Tag) & ") "
        SQL_Cmd = SQL_Cmd & " AND (stkhdet.a_fatid = " & Val(Me.K_ID.Text) & ")"
        SQL_Cmd = SQL_Cmd & " GROUP BY  stkhmas.a_kod, stkhmas.a_bno, stkhmas.a_tarih"
        Tablo2 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
        ' Each entry is a comma, the KTAR date, a dash and the number passed through Yasla with
        ' width 10. Unlike the lot buckets, only the bucket's current length is tested, so a
        ' bucket at 79 accepts one more whole entry and can end past 80. Entries that find no
        ' bucket under 80 are dropped.
        For XX = 0 To Tablo2.Rows.Count - 1
            If irsaliyeTarihNO.Length < 80 Then
                irsaliyeTarihNO = irsaliyeTarihNO & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(Tablo2, XX, "a_tarih")) & "-" & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo2, XX, "a_bno"), 10, "SOL")
            Else
                If irsaliyeTarihNO1.Length < 80 Then
                    irsaliyeTarihNO1 = irsaliyeTarihNO1 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(Tablo2, XX, "a_tarih")) & "-" & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo2, XX, "a_bno"), 10, "SOL")
                Else
                    If irsaliyeTarihNO2.Length < 80 Then
                        irsaliyeTarihNO2 = irsaliyeTarihNO2 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(Tablo2, XX, "a_tarih")) & "-" & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo2, XX, "a_bno"), 10, "SOL")
                    Else
                        If irsaliyeTarihNO3.Length < 80 Then
                            irsaliyeTarihNO3 = irsaliyeTarihNO3 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(Tablo2, XX, "a_tarih")) & "-" & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo2, XX, "a_bno"), 10, "SOL")
                        Else
                            If irsaliyeTarihNO4.Length < 80 Then
                                irsaliyeTarihNO4 = irsaliyeTarihNO4 & "," & eyaz.eyazdll4.TTAR.KTAR(eyaz.eyazdll4.NULA(Tablo2, XX, "a_tarih")) & "-" & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo2, XX, "a_bno"), 10, "SOL")
                            End If
                        End If

                    End If
                End If
            End If
        Next
        irsaliyeTarihNO = irsaliyeTarihNO & ""
        ' Applies the same leading-comma removal used for the lots.
        If Mid(irsaliyeTarihNO, 1, 1) = "," Then irsaliyeTarihNO = Mid(irsaliyeTarihNO, 2, Len(irsaliyeTarihNO))
        If Mid(irsaliyeTarihNO1, 1, 1) = "," Then irsaliyeTarihNO1 = Mid(irsaliyeTarihNO1, 2, Len(irsaliyeTarihNO1))
        If Mid(irsaliyeTarihNO2, 1, 1) = "," Then irsaliyeTarihNO2 = Mid(irsaliyeTarihNO2, 2, Len(irsaliyeTarihNO2))
        If Mid(irsaliyeTarihNO3, 1, 1) = "," Then irsaliyeTarihNO3 = Mid(irsaliyeTarihNO3, 2, Len(irsaliyeTarihNO3))
        If Mid(irsaliyeTarihNO4, 1, 1) = "," Then irsaliyeTarihNO4 = Mid(irsaliyeTarihNO4, 2, Len(irsaliyeTarihNO4))
        ' VRS selects the staging mode. With 0, every product row is staged with the grid's
        ' prices. With 1, only rows whose source detail is marked E or e are staged. Any other
        ' value stages nothing.
        VRS = Val(eyaz.eyazdll4.Parametre(-1, "026"))
        SQL_Cmd = ""
        ' Clears this user's earlier staged rows. The inserts and the address update below are all
        ' keyed by a_user, so without this delete, rows from a previous print would mix in.
        SQL_Cmd = "DELETE FROM tbl_fatklm"
        SQL_Cmd = SQL_Cmd & " WHERE (a_user = " & eyaz.eyazdll4.KUL.KOD & ")"
        eyaz.eyazdll4.SQL_KOS(SQL_Cmd, False)
        ' Stages one row per grid row. Rows with no stock id (sid = 0) are skipped, but XX still
        ' advances, so a_sira values can have gaps.
        For XX = 0 To XGrid1.Rows.Count - 1
            If eyaz.eyazdll4.NULN(XGrid1, XX, "sid") = 0 Then Continue For
            SQL_Cmd = ""
            ' Looks up the source detail line named by the grid's itur, ino and sira. Its first
            ' row supplies the note, status, date, the E flag, the alternative price and the
            ' assortment fields for both insert variants.
            SQL_Cmd = SQL_Cmd & " SELECT a_durum, a_atar, a_ack, a_fateh, a_fatfiyat, a_asorti_id , a_asorti_mik"
            SQL_Cmd = SQL_Cmd & " FROM " & eyaz.eyazdll4.KUL.tper & "stkcdet "
            SQL_Cmd = SQL_Cmd & " WHERE (a_tur = " & eyaz.eyazdll4.NULN(XGrid1, XX, "itur") & ") AND (a_id = " & eyaz.eyazdll4.NULN(XGrid1, XX, "ino") & ") AND (a_sira = " & eyaz.eyazdll4.NULN(XGrid1, XX, "sira") & ")"
            VERI2 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd)
            ' For rows whose a_reftip is A, builds a text table of this document's detail lines
            ' whose a_refsira equals the row's sira. It starts with a header of translated labels,
            ' then adds one line per detail, each line ending in CR LF. The Yasla widths are 25,
            ' 25, 25, 15 and 10. With no matching details, or for any other reftip, the text stays
            ' empty.
            If XGrid1.X_NULA(XX, "a_reftip") = "A" Then
                SQL_Cmd = ""
                SQL_Cmd = "SELECT  Det.a_stok_id, stok.a_adi, Det.a_mik, stok.a_kavala, stok.a_beden, Det.a_asorti_id, Det.a_refsira, stok.a_birim, Renk.a_adi AS a_renk"
                SQL_Cmd = SQL_Cmd & "  FROM   " & eyaz.eyazdll4.KUL.tper & "stkhdet AS Det INNER JOIN"
                SQL_Cmd = SQL_Cmd & "  " & eyaz.eyazdll4.KUL.tfrm & "stok AS stok ON Det.a_stok_id = stok.a_id LEFT OUTER JOIN"
                SQL_Cmd = SQL_Cmd & "  " & eyaz.eyazdll4.KUL.tfrm & "stokrenk AS Renk ON stok.a_renkid = Renk.a_id"
                SQL_Cmd = SQL_Cmd & "  WHERE  (Det.a_tur = " & Val(Me.FTUR.Tag) & ") AND (Det.a_id = " & Val(Me.K_ID.Text) & ") AND (Det.a_refsira = " & eyaz.eyazdll4.NULN(XGrid1, XX, "sira") & ")"
                Tablo4 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "T", False, False, False)
                Renkbedenler = ""
                If Tablo4.Rows.Count <> 0 Then
                    Dim zz As Integer = 0
                    Renkbedenler = eyaz.eyazdll4.Yasla(eyaz.eyazdll4.Sozlukde_Bul("Renk", L_LISAN), 25, "SOL")
                    Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.Sozlukde_Bul("Beden", L_LISAN), 25, "SOL")
                    Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.Sozlukde_Bul("Kavala", L_LISAN), 25, "SAG")
                    Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.Sozlukde_Bul("Miktar", L_LISAN), 15, "SAG")
                    Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.Sozlukde_Bul("Birim", L_LISAN), 10, "SOL")
                    Renkbedenler = Renkbedenler & vbCrLf
                    For zz = 0 To Tablo4.Rows.Count - 1
                        Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo4, zz, "a_renk"), 25, "SOL")
                        Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo4, zz, "a_beden"), 25, "SOL")
                        Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo4, zz, "a_kavala"), 25, "SAG")
                        Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULN(Tablo4, zz, "a_mik"), 15, "SAG")
                        Renkbedenler = Renkbedenler & eyaz.eyazdll4.Yasla(eyaz.eyazdll4.NULA(Tablo4, zz, "a_birim"), 10, "SOL")
                        Renkbedenler = Renkbedenler & vbCrLf
                    Next
                End If
            Else
                Renkbedenler = ""
            End If
            ' Mode 0 insert, with values following the column list in order. After a_ack, the row
            ' index lands in a_bloke, a_kesin gets 1, and a_did, a_dtut and a_dkur get 0. The
            ' buckets, assortment fields and colour/size text fill the trailing columns.
            If VRS = 0 Then
                SQL_Cmd = ""
                SQL_Cmd = "INSERT INTO tbl_fatklm "
                SQL_Cmd = SQL_Cmd & " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2,a_isk3,a_isk4,a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                SQL_Cmd = SQL_Cmd & "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                SQL_Cmd = SQL_Cmd & "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                SQL_Cmd = SQL_Cmd & "  a_asorti_id , a_asorti_mik , a_asorti_ack )"

                SQL_Cmd = SQL_Cmd & " VALUES ("

                SQL_Cmd = SQL_Cmd & "'" & Fgc & "', "
                SQL_Cmd = SQL_Cmd & "" & Val(FTUR.Tag) & ", "
                SQL_Cmd = SQL_Cmd & "" & Val(K_ID.Text) & ", "
                SQL_Cmd = SQL_Cmd & "" & XX & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sirano") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.KUL.KOD & ", "
                ' The form date in TextBox5 is converted with TTAR.TR2UK before being quoted.
                SQL_Cmd = SQL_Cmd & "'" & TTAR.TR2UK(Me.TextBox5.Text).Replace("'", "''") & "', "
                SQL_Cmd = SQL_Cmd & "" & Val(Me.TextBox19.Tag) & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sid") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_ambar_id") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "smik") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sfiyat") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "skdvo") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "tut_kdv") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko1") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko2") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko3") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko4") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko5") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "tut_isk") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "stutar") & ", "
                ' Single quotes in the note and the status are replaced with an acute accent,
                ' while the other text fields double them instead.
                SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(VERI2, 0, "a_ack").Replace("'", "´") & "', "
                SQL_Cmd = SQL_Cmd & "" & XX & ", "
                SQL_Cmd = SQL_Cmd & "1, "
                SQL_Cmd = SQL_Cmd & "0, "
                SQL_Cmd = SQL_Cmd & "0, "
                SQL_Cmd = SQL_Cmd & "0, "
                SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO1.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO2.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO3.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO4.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(VERI2, 0, "a_durum").Replace("'", "´") & "',"
                ' a_atar takes the detail's own date when it parses as a date, and falls back to
                ' the form date otherwise.
                If IsDate(eyaz.eyazdll4.NULA(VERI2, 0, "a_atar")) Then
                    SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(VERI2, 0, "a_atar")) & "', "
                Else
                    SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.TTAR.TR2UK(Me.TextBox5.Text).Replace("'", "''") & "',"
                End If
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "itur") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "ino") & ", "
                SQL_Cmd = SQL_Cmd & "" & Val(KDVT_YUV.Text) & ", "
                SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(XGrid1, XX, "sabirim").Replace("'", "''") & "', "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmcarp") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmmik") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmfiy") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "otvy") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "otvt") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "oivy") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "oivt") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "a_fatfiyat") & ", "
                SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura1.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura2.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura3.Replace("'", "''") & "',"
                SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura4.Replace("'", "''") & "', "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_tur") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_id") & ", "
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sira") & " ,"
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(VERI2, 0, "a_asorti_id") & " ,"
                SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(VERI2, 0, "a_asorti_mik") & " ,"
                SQL_Cmd = SQL_Cmd & "'" & Renkbedenler.Replace("'", "''") & "'"
                SQL_Cmd = SQL_Cmd & " ) "
                eyaz.eyazdll4.SQL_KOS(SQL_Cmd, False)
            End If
            ' Mode 1 insert, using the same column order as mode 0, but only for details flagged E
            ' or e. a_brmfiy takes the detail's a_fatfiyat, and a_tutar is that price times the
            ' grid quantity, so 12.5 × 4 gives 50. KDV, discounts and the other amounts still come
            ' from the grid.
            If VRS = 1 Then
                If eyaz.eyazdll4.NULA(VERI2, 0, "a_fateh") = "E" Or eyaz.eyazdll4.NULA(VERI2, 0, "a_fateh") = "e" Then
                    SQL_Cmd = ""
                    SQL_Cmd = "INSERT INTO tbl_fatklm "
                    SQL_Cmd = SQL_Cmd & " (a_gc, a_tur, a_id, a_sira, a_sirano, a_user, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2  ,a_isk3 , a_isk4 , a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
                    SQL_Cmd = SQL_Cmd & "  a_kesin, a_did, a_dtut, a_dkur, a_irsaliyeler, a_irsaliyeler1, a_irsaliyeler2,a_irsaliyeler3,a_irsaliyeler4, a_durum, a_atar, a_itur, a_ino, a_kdvyuv,"
                    SQL_Cmd = SQL_Cmd & "  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_otvy, a_otvt, a_oivy, a_oivt, a_fatfiyat, a_slot1, a_slot2, a_slot3, a_slot4, a_slot5, a_xtur, a_xid, a_xsira,"
                    SQL_Cmd = SQL_Cmd & "  a_asorti_id , a_asorti_mik, a_asorti_ack )"

                    SQL_Cmd = SQL_Cmd & " VALUES ("
                    SQL_Cmd = SQL_Cmd & "'" & Fgc & "', "
                    SQL_Cmd = SQL_Cmd & "" & Val(FTUR.Tag) & ", "
                    SQL_Cmd = SQL_Cmd & "" & Val(K_ID.Text) & ", "
                    SQL_Cmd = SQL_Cmd & "" & XX & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sirano") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.KUL.KOD & ", "
                    SQL_Cmd = SQL_Cmd & "'" & TTAR.TR2UK(Me.TextBox5.Text).Replace("'", "''") & "', "
                    SQL_Cmd = SQL_Cmd & "" & Val(Me.TextBox19.Tag) & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sid") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_ambar_id") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "smik") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(VERI2, 0, "a_fatfiyat") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "skdvo") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "tut_kdv") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko1") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko2") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko3") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko4") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sisko5") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "tut_isk") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(VERI2, 0, "a_fatfiyat") * eyaz.eyazdll4.NULD(XGrid1, XX, "smik") & ", "
                    SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(VERI2, 0, "a_ack").Replace("'", "´") & "', "
                    SQL_Cmd = SQL_Cmd & "" & XX & ", "
                    SQL_Cmd = SQL_Cmd & "1, "
                    SQL_Cmd = SQL_Cmd & "0, "
                    SQL_Cmd = SQL_Cmd & "0, "
                    SQL_Cmd = SQL_Cmd & "0, "
                    SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO1.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO2.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO3.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & irsaliyeTarihNO4.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(VERI2, 0, "a_durum").Replace("'", "´") & "',"
                    If IsDate(eyaz.eyazdll4.NULA(VERI2, 0, "a_atar")) Then
                        SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.TTAR.TR2UK(eyaz.eyazdll4.NULA(VERI2, 0, "a_atar")) & "', "
                    Else
                        SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.TTAR.TR2UK(Me.TextBox5.Text).Replace("'", "''") & "', "
                    End If
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "itur") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "ino") & ", "
                    SQL_Cmd = SQL_Cmd & "" & Val(KDVT_YUV.Text) & ", "
                    SQL_Cmd = SQL_Cmd & "'" & eyaz.eyazdll4.NULA(XGrid1, XX, "sabirim").Replace("'", "''") & "', "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmcarp") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmmik") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "sbrmfiy") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "otvy") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "otvt") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "oivy") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "oivt") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULD(XGrid1, XX, "a_fatfiyat") & ", "
                    SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura1.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura2.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura3.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "'" & Lot_Bilgileri_Fatura4.Replace("'", "''") & "',"
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_tur") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "a_id") & ", "
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(XGrid1, XX, "sira") & " ,"
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(VERI2, 0, "a_asorti_id") & " ,"
                    SQL_Cmd = SQL_Cmd & "" & eyaz.eyazdll4.NULN(VERI2, 0, "a_asorti_mik") & " ,"
                    SQL_Cmd = SQL_Cmd & "'" & Renkbedenler.Replace("'", "''") & "'"
                    SQL_Cmd = SQL_Cmd & " ) "
                    eyaz.eyazdll4.SQL_KOS(SQL_Cmd, False)
                    ' Counts staged rows so the check after the loop can tell that nothing was
                    ' flagged.
                    ADET += 1
                End If
            End If
        Next
        ' In mode 1 with no flagged rows, the user is warned and nothing is printed. Every other
        ' case goes on to the output step, including a mode value that staged nothing.
        If VRS = 1 And ADET = 0 Then
            Call eyaz.eyazdll4.SORU("Uyarı", "Faturaya Yazdırılıcak Ürünler Seçilmemiş.", "T")
            TextBox9.Focus()
        Else
            ' kdv_matrahlari is called with the document type and id before the address columns
            ' are filled.
            kdv_matrahlari(Val(FTUR.Tag), Val(K_ID.Text))
            ' Loads the invoice address of the customer whose id is held in TextBox19.Tag.
            SQL_Cmd = "SELECT a_id, a_fadres1, a_fadres2, a_fadres3, a_ftel, a_ffax, a_fgsm, a_fsehir, a_femail, a_fweb, a_fpkod, a_fulke, a_vn, a_vd"

            SQL_Cmd = SQL_Cmd & " FROM " & eyaz.eyazdll4.KUL.tfrm & "cari"
            SQL_Cmd = SQL_Cmd & " WHERE(a_id = " & Val(TextBox19.Tag) & ")"
            Tablo1 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "c", False, False, False)
            SQL_Cmd = ""
            ' Copies that address onto every staged row of this user under a fixed address name.
            ' The country name is looked up in tbl_ULKE by the stored country id, and text values
            ' go in as N'' literals with their quotes doubled.
            SQL_Cmd = "UPDATE tbl_fatklm "
            SQL_Cmd = SQL_Cmd & " SET "
            SQL_Cmd = SQL_Cmd & " a_adr_adi    = N'Geçerli Adres', "
            SQL_Cmd = SQL_Cmd & " a_adr_adres1 = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fadres1").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_adres2 = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fadres2").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_adres3 = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fadres3").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_tel    = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_ftel").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_fax    = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_ffax").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_gsm    = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fgsm").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_pkod   = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fpkod").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_ulke   = " & eyaz.eyazdll4.NULN(Tablo1, 0, "a_fulke") & " , "
            SQL_Cmd = SQL_Cmd & " a_adr_ulkes  = N'" & eyaz.eyazdll4.VT_BILGI("tbl_ULKE", "a_id", "a_adi", eyaz.eyazdll4.NULN(Tablo1, 0, "a_fulke")).Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_sehir  = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fsehir").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_email  = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_femail").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_web    = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_fweb").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_vdaire = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_vd").Replace("'", "''") & "', "
            SQL_Cmd = SQL_Cmd & " a_adr_vnosu  = N'" & eyaz.eyazdll4.NULA(Tablo1, 0, "a_vn").Replace("'", "''") & "' "
            SQL_Cmd = SQL_Cmd & " WHERE (a_user = " & eyaz.eyazdll4.KUL.KOD & ")"
            eyaz.eyazdll4.SQL_KOS(SQL_Cmd, False)
            ' Row merging is only ever switched on here. Because FTR is new for each click, an
            ' unchecked box leaves it at FTR's own starting value.
            If CheckBox1.Checked = True Then FTR.satir_birlestir = True
            ' Output routes are chosen by comparing the combo text with labels translated through
            ' Sozlukde_Bul for L_LISAN, so they match only in the current language. Printer output
            ' uses sfatyaz.bat when VAR_MI reports it present and yaz.bat otherwise, while screen
            ' output uses ekran.bat.
            If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Yazıcı", L_LISAN) Then
                If eyaz.eyazdll4.VAR_MI("sfatyaz.bat") = True Then
                    FTR.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "sfatyaz.bat")
                Else
                    FTR.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "yaz.bat")
                End If
            End If
            If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Ekran", L_LISAN) Then FTR.YAZDIR(Val(FTUR.Tag), Val(K_ID.Text), "ekran.bat")
            ' Graphic route. One query returns a row per invoice line, with the header, currency,
            ' customer, shipping address and staff columns repeated on each row.
            If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Grafik", L_LISAN) Then
                SQL_Cmd = ""
                SQL_Cmd = "SELECT     " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_bno AS BELGENO, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_vadetarihi AS VADETARIHI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_ack AS BELGEACIKLAMA, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_tarih AS BELGETARIHI, " & vbCrLf
                ' BELGEKDVMATRAHI is the total minus KDV, rounded, and BELGETOPLAM adds both
                ' discount totals back. For a_tuttop 118, a_kdvtop 18, a_isktop 5 and a_kalisktop
                ' 2, they give 100 and 107. The DOVIZ columns are the same amounts divided by
                ' a_dkur.
                SQL_Cmd = SQL_Cmd & "    SM.a_isktop +   SM.a_kalisktop AS ISKONTOTOPLAMTUTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ROUND(SM.a_tuttop - SM.a_kdvtop, 2) AS BELGEKDVMATRAHI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ROUND(SM.a_tuttop - SM.a_kdvtop + SM.a_isktop + SM.a_kalisktop, 2) AS BELGETOPLAM, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_kdvtop AS BELGEKDVTUTARI, SM.a_tuttop AS GENELTOPLAM, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_kdvtevora AS TEVKIFATORAN, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_kdvtevtut AS TEVKIFATTUTARI," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    DVZ.a_kod AS DOVIZ, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    DVZ.a_adi AS DOVIZADI," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_dkur AS DOVIZKUR ,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_isktop / SM.a_dkur AS DOVIZKALEMISKONTOTUTARI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_kalisktop/ SM.a_dkur AS DOVIZALTISKONTOTUTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ROUND(SM.a_tuttop - SM.a_kdvtop, 2)/ SM.a_dkur AS DOVIZBELGEKDVMATRAHI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ROUND(SM.a_tuttop - SM.a_kdvtop + SM.a_isktop + SM.a_kalisktop, 2)/ SM.a_dkur AS DOVIZBELGETOPLAM, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_kdvtop/ SM.a_dkur AS DOVIZBELGEKDVTUTARI," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SM.a_tuttop / SM.a_dkur AS DOVIZGENELTOPLAM, " & vbCrLf
                ' KDV summary for the fixed rates 0, 1, 8 and 18. Each pair of subqueries sums the
                ' KDV and the rounded net (a_tutar − a_kdvtut) of the invoice's lines at that
                ' rate, and ISNULL turns a rate with no lines into 0. Lines at any other rate
                ' appear in no summary column.
                SQL_Cmd = SQL_Cmd & "    0 AS KDVOZETORAN0,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 0)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR0," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT MATRAH FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 0)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH0," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     1 AS KDVOZETORAN1,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 1)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR1," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT MATRAH FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 1)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0)  AS KDVOZETMATRAH1," & vbCrLf
                SQL_Cmd = SQL_Cmd & " " & vbCrLf
                SQL_Cmd = SQL_Cmd & "     8 AS KDVOZETORAN8,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar  - a_kdvtut, 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 8)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR8," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT MATRAH FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 8)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH8," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     18 AS KDVOZETORAN18,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT KDVTUTAR FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar  - a_kdvtut, 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 18)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv )as x ),0) AS KDVOZETTUTAR18," & vbCrLf
                SQL_Cmd = SQL_Cmd & "     ISNULL((SELECT MATRAH FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "         (SELECT a_kdv AS ORAN, ROUND(SUM(a_kdvtut), 2) AS KDVTUTAR, SUM(ROUND(a_tutar - a_kdvtut , 2)) AS MATRAH" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet WHERE (a_fattur = SM.a_tur) AND (a_fatid = SM.a_id) AND (a_kdv = 18)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "  " & vbTab & vbTab & "GROUP BY a_kdv ) AS X ),0) AS KDVOZETMATRAH18," & vbCrLf
                ' IRSALIYELER joins every linked document as ", number-dd.mm.yyyy" (CONVERT style
                ' 104) through FOR XML PATH. STUFF then replaces the first character, the leading
                ' comma, with a space.
                SQL_Cmd = SQL_Cmd & "    STUFF( (SELECT ', ' + Stkhmass.a_bno + '-' + LEFT(CONVERT(VARCHAR,Stkhmass.a_tarih, 104), 10)   " & vbCrLf
                SQL_Cmd = SQL_Cmd & "            FROM " & eyaz.eyazdll4.KUL.tper & "stkhdet as StkhDett INNER JOIN" & vbCrLf
                SQL_Cmd = SQL_Cmd & "                 " & eyaz.eyazdll4.KUL.tper & "stkhmas as Stkhmass ON StkhDett.a_tur = Stkhmass.a_tur AND StkhDett.a_id = Stkhmass.a_id" & vbCrLf
                SQL_Cmd = SQL_Cmd & "            WHERE     (StkhDett.a_fattur = SM.a_tur) AND (StkhDett.a_fatid = SM.a_id)" & vbCrLf
                SQL_Cmd = SQL_Cmd & "            GROUP BY StkhDett.a_tur, StkhDett.a_id, Stkhmass.a_bno, Stkhmass.a_tarih FOR XML PATH('')) ,1,1,' ')   " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    as IRSALIYELER,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_ftel as cariFattel," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_kod AS CARIKOD, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_adi AS CARIADI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_ilgili AS CARIYETKILI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_unvan1 + CR.a_unvan2 AS CARIUNVAN, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_fadres1 AS CRFATURAADRES1, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_fadres2 AS CRFATURAADRES2, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_fadres3 AS CRFATURAADRES3, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_fsehir AS CRFATURASEHIR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_vn AS VERGINO, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_vd AS VERGIDAIRESI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ROUND(CR.a_bakiye, 2) AS CARIBAKIYE, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CR.a_bakiyetur AS CARIBAKIYETUR, " & vbCrLf
                ' ONCEKIBAKIYE takes this invoice's total out of the current balance: |balance −
                ' total| when the type is B, and |balance + total| otherwise. With type B, balance
                ' 500 and total 118, it gives 382 with type B, because 500 − 118 > 0. With a
                ' balance of 100, it gives 18 with type A.
                SQL_Cmd = SQL_Cmd & "    CASE WHEN CR.a_bakiyetur='B' THEN ABS(ROUND(CR.a_bakiye, 2) - SM.a_tuttop) " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ELSE ABS(ROUND(CR.a_bakiye, 2) + SM.a_tuttop) END  AS ONCEKIBAKIYE, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CASE WHEN CR.a_bakiyetur='B' THEN " & vbCrLf
                SQL_Cmd = SQL_Cmd & " " & vbTab & vbTab & "CASE WHEN  ROUND(CR.a_bakiye, 2)- SM.a_tuttop > 0 THEN 'B' ELSE 'A' END" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    ELSE CASE WHEN  ROUND(CR.a_bakiye, 2)+ SM.a_tuttop < 0 THEN 'B' ELSE 'A' END" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    END AS ONCEKIBAKIYETUR," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    a_fcari AS FATURACARI , SM.a_fadres1 AS FATURAADRES1, SM.a_fadres2 AS FATURAADRES2, SM.a_fvno AS FATURAVERGINO, SM.a_fvda AS FATURAVERGIDAIRESI, "
                SQL_Cmd = SQL_Cmd & "    CRADRES.a_adi AS SEVKADRESADI , CRADRES.a_adres1 AS SEVKADRES1, CRADRES.a_adres2 AS SEVKADRES2, CRADRES.a_adres3 AS SEVKADRES3," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CRADRES.a_tel AS SEVKTEL, CRADRES.a_fax AS SEVKFAX , CRADRES.a_gsm SEVKGSM , CRADRES.a_pkod SEVKPKOD, CRADRES.a_sehir AS SEVKSEHIR ,  " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    CRADRES.a_vdaire AS SEVKVERGIDAIRE , CRADRES.a_vnosu AS SEVKVERGINO ," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    STK.a_id AS STOKID, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    STK.a_reftip AS STOKTUR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    STK.a_kod AS STOKKODU, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    STK.a_adi AS STOKADI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_sbrmmik AS MIKTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_sbrm AS BIRIM, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_sbrmfiy AS BFIYAT, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_kdv AS KDVORAN, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_kdvtut AS SATIRKDVTUTARI, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_isk AS ISK1, SD.a_isk1 AS ISK2, SD.a_isk2 AS ISK3, SD.a_isk3 AS ISK4, SD.a_isk4 AS ISK5, SD.a_isk5 AS ISK6, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_isktut AS SATIRISKONTOTUTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_tutar AS SATIRTUTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_ack AS SATIRACIKLAMA , " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_brmfiy * SD.a_mik / SM.a_dkur AS DOVIZSATIRTUTAR, " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    SD.a_brmfiy / SM.a_dkur AS DOVIZBIRIMFIYAT," & vbCrLf
                SQL_Cmd = SQL_Cmd & "    PRS.a_adi AS PERSONEL , STK.a_reftip" & vbCrLf
                SQL_Cmd = SQL_Cmd & " FROM " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    " & eyaz.eyazdll4.KUL.tper & "stkhmas AS SM INNER JOIN" & vbCrLf
                ' Lines come from detail rows linked through a_fattur and a_fatid. The customer,
                ' stock and currency joins are inner, so a line whose stock or currency record is
                ' missing drops out, while the shipping address and staff are optional.
                SQL_Cmd = SQL_Cmd & "    " & eyaz.eyazdll4.KUL.tper & "stkhdet AS SD ON SM.a_tur = SD.a_fattur AND SM.a_id = SD.a_fatid INNER JOIN" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    " & eyaz.eyazdll4.KUL.tfrm & "cari AS CR ON SM.a_cari_id = CR.a_id INNER JOIN" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    " & eyaz.eyazdll4.KUL.tfrm & "stok AS STK ON SD.a_stok_id = STK.a_id INNER JOIN" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    tbl_doviz AS DVZ ON SM.a_did = DVZ.a_id LEFT OUTER JOIN" & vbCrLf
                SQL_Cmd = SQL_Cmd & "    " & eyaz.eyazdll4.KUL.tfrm & "cari_adres AS CRADRES ON CRADRES.a_id = SM.a_cari_id AND CRADRES.a_sira = SM.a_adresid " & vbCrLf
                SQL_Cmd = SQL_Cmd & "    LEFT JOIN  " & eyaz.eyazdll4.KUL.tfrm & "personel AS PRS ON SD.a_perid=PRS.a_id" & vbCrLf
                SQL_Cmd = SQL_Cmd & " " & vbCrLf
                SQL_Cmd = SQL_Cmd & " " & vbCrLf
                SQL_Cmd = SQL_Cmd & " WHERE     (SM.a_tur = " & Val(Me.FTUR.Tag) & ") AND (SM.a_id = " & Val(Me.K_ID.Text) & ") " & vbCrLf

                ' For type 15, every reference to the two tables, subqueries included, is switched
                ' to the stkcmas/stkcdet pair by plain text replacement.
                If Val(Me.FTUR.Tag) = 15 Then
                    SQL_Cmd = SQL_Cmd.Replace(eyaz.eyazdll4.KUL.tper & "stkhmas", eyaz.eyazdll4.KUL.tper & "stkcmas")
                    SQL_Cmd = SQL_Cmd.Replace(eyaz.eyazdll4.KUL.tper & "stkhdet", eyaz.eyazdll4.KUL.tper & "stkcdet")
                End If

                ' The same query runs twice to give the report two separate tables. The report
                ' file is named after the type, so type 10 opens r_fat_sat_10.frx.
                Tablo2 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "VERI", True, True, True)
                Tablo12 = eyaz.eyazdll4.SQL_TABLO(SQL_Cmd, "VERI", True, True, True)
                Dim FRM As New FR_Goster
                FRM.R_TUR = "DATA1"
                FRM.R_DOSYA = "r_fat_sat_" & Val(FTUR.Tag) & ".frx"
                FRM.R_VERI = Tablo2
                FRM.R_VERI1 = Tablo12
                FRM.R_SQL = ""
                FRM.MdiParent = F_ANA
                FRM.Show()
                FARE(Me, 0)
            End If
            ' The custom graphic route opens A_GRPYAZDIR modally, passing the raw tag and id text.
            If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Grafik Özel", L_LISAN) Then
                Dim FRM As New A_GRPYAZDIR
                FRM.TUR = FTUR.Tag
                FRM.IDD = K_ID.Text
                FRM.ShowDialog()
            End If
            ' The user-defined route opens the report picker with class type + 1000, so type 10
            ' gives 1010. Because this If carries the Else, every other choice, the graphic ones
            ' included, ends by focusing TextBox9.
            If Me.ComboBox13.Text = eyaz.eyazdll4.Sozlukde_Bul("Kullanıcı Tanımlı", L_LISAN) Then
                FARE(Me, 0)
                Dim Frm As New Fr_rapor_Sec
                Frm.X_SINIF = Val(FTUR.Tag) + 1000
                Frm.X_Tur = Val(FTUR.Tag)
                Frm.X_Id = Val(K_ID.Text)
                Frm.Show()
            Else
                TextBox9.Focus()
            End If
        End If
    End Sub

End Class

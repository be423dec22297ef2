' Mirrors the dimensional ("BOYUT") lines of an invoice into pairs of stock vouchers and keeps the
' stock counters in step with them. With Onay 0 it finds every type 51/52 voucher header in
' stkhmas tagged BOYUT for the given invoice type and id. It then reverses each detail line's
' effect on the stock and warehouse counters through BG and deletes the detail and header rows.
' With Onay 1, and only when parameter 079 is non-zero, it reads the invoice lines whose item
' references a parent item. For each line it writes a type 51 entry voucher and a type 52 exit
' voucher that convert between the child item's piece count and a dimension-derived quantity of
' the parent item. Case 1 never looks for vouchers that already exist, so running it twice without
' an Onay 0 in between writes a second set.
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList
Imports System.IO.Ports
Imports DevExpress.XtraEditors.ButtonPanel
Imports System.Xml.XPath

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Onay picks the action: 0 undoes, 1 creates, and any other value does nothing. Ftur and FId
    ''' identify the invoice whose lines are mirrored. They are stored on every generated header as
    ''' a_yertur and a_yerid, which is how Case 0 finds those headers again.
    ''' </summary>
    Public Sub Boyut_Yansit(Onay As Int64, Ftur As Int64, FId As Int64)
        Dim Ayar1 As Int64 = 0, Mak1$ = ""
        ' Mak1$ is reused for every SQL statement. TmpT1 holds voucher headers in Case 0 but
        ' invoice lines in Case 1, and TmpD1 is only used by Case 0.
        Dim TmpT1 As New DataTable, TmpD1 As New DataTable
        Dim TT1 As Int64 = 0, TD1 As Int64 = 0
        Dim YM As Int64 = 0, MM As Int64 = 0, Brmmik As Double = 0, BoyBrmmik As Double = 0
        ' Val turns the parameter text into a number, so text that does not start with a digit
        ' yields 0. Only Case 1 consults this switch; Case 0 always undoes.
        Ayar1 = Val(Parametre(-1, "079"))

        Select Case Onay
            ' Undo path. The stock reversal reads its quantities from the same detail rows that
            ' are deleted afterwards, so it has to come first.
            Case 0
                Mak1$ = ""
                Mak1$ = "SELECT a_gc, a_tur, a_id"
                Mak1$ += " FROM " + KUL.tper + "stkhmas"
                ' Only headers with source BOYUT, types 51 or 52 and this invoice's type and id
                ' match, so vouchers written by other code into the same tables are left alone.
                Mak1$ += " WHERE (a_yer = N'BOYUT') AND (a_yertur = " & Ftur & ")" &
                    " AND (a_yerid = " & FId & ")" &
                    " AND (a_tur IN (51, 52))"
                TmpT1 = SQL_TABLO(Mak1$, "T", False, False, False)

                ' Each matched header is handled on its own: reverse its lines, delete its lines,
                ' then delete the header. If no header matches, the loop body never runs and
                ' nothing changes.
                For TT1 = 0 To TmpT1.Rows.Count - 1

                    Mak1$ = ""
                    Mak1$ = "SELECT   a_tur, a_id, a_stok_id, a_ambar_id, a_mik"
                    Mak1$ += " FROM " + KUL.tper + "stkhdet"
                    ' Detail rows are tied to their header by the same a_tur and a_id pair.
                    Mak1$ += " WHERE  (a_tur = " & NULN(TmpT1, TT1, "a_tur") & ")" &
                        " AND (a_id = " & NULN(TmpT1, TT1, "a_id") & ")"
                    TmpD1 = SQL_TABLO(Mak1$, "T", False, False, False)

                    ' A header written by Case 1 has a single line with a_sira 1, but every line
                    ' found here is reversed.
                    For TD1 = 0 To TmpD1.Rows.Count - 1

                        Select Case NULA(TmpT1, TT1, "a_gc") 'geri alma
                            Case "G"
                                ' An entry voucher's quantity is taken back with G- on both the
                                ' overall stock counter and the per-warehouse counter. These are
                                ' the counterparts of the G+ calls made when the voucher was
                                ' created.
                                BG.stok_miktar(NULN(TmpD1, TD1, "a_stok_id"), NULD(TmpD1, TD1, "a_mik"), "G-")
                                BG.depo_stok_miktar(NULN(TmpD1, TD1, "a_ambar_id"), NULN(TmpD1, TD1, "a_stok_id"), NULD(TmpD1, TD1, "a_mik"), "G-")
                            ' Exit vouchers are reversed with C-. A header whose a_gc is neither G
                            ' nor C has its lines deleted without touching any counter.
                            Case "C"
                                BG.stok_miktar(NULN(TmpD1, TD1, "a_stok_id"), NULD(TmpD1, TD1, "a_mik"), "C-")
                                BG.depo_stok_miktar(NULN(TmpD1, TD1, "a_ambar_id"), NULN(TmpD1, TD1, "a_stok_id"), NULD(TmpD1, TD1, "a_mik"), "C-")
                        End Select

                    Next

                    ' Detail rows are deleted before the header. The stock was already reversed
                    ' above, so nothing still needs these rows.
                    Mak1$ = "DELETE "
                    Mak1$ += " FROM " + KUL.tper + "stkhdet"
                    Mak1$ += " WHERE  (a_tur = " & NULN(TmpT1, TT1, "a_tur") & ")" &
                        " AND (a_id = " & NULN(TmpT1, TT1, "a_id") & ")"
                    SQL_KOS(Mak1$)

                    ' The header is deleted last. SQL_KOS results are not checked here, so the
                    ' loop moves on to the next header either way.
                    Mak1$ = "DELETE "
                    Mak1$ += " FROM " + KUL.tper + "stkhmas"
                    Mak1$ += " WHERE  (a_tur = " & NULN(TmpT1, TT1, "a_tur") & ")" &
                        " AND (a_id = " & NULN(TmpT1, TT1, "a_id") & ")"
                    SQL_KOS(Mak1$)

                Next


            ' Create path: one entry voucher and one exit voucher for each qualifying invoice
            ' line.
            Case 1


                If Ayar1 = 0 Then Exit Sub

                ' For types 12 and 13 the parent item enters by the derived quantity and the child
                ' item leaves by pieces. Every other Ftur takes the Else branch, where the child
                ' enters by pieces and the parent leaves by the derived quantity.
                If Ftur = 12 Or
                    Ftur = 13 Then 'stok cikis

                    ' Loads each invoice line with the child item's dimensions and unit, plus the
                    ' parent item's id, unit and a_afiyat price. The inner joins drop any line
                    ' whose item or parent item is missing, and only child items with a_reftip 'S'
                    ' are kept.
                    Mak1$ = "SELECT "
                    Mak1$ += " DET.a_stok_id, "
                    Mak1$ += " DET.a_ambar_id, "
                    Mak1$ += " DET.a_mik, "
                    Mak1$ += " DET.a_brmfiy, "
                    Mak1$ += " STOK_YAVRU.a_kod, "
                    Mak1$ += " STOK_YAVRU.a_adi, "
                    Mak1$ += " STOK_YAVRU.a_birim, "
                    Mak1$ += " STOK_YAVRU.a_reftip, "
                    Mak1$ += " STOK_YAVRU.a_refstokid, "
                    Mak1$ += " STOK_YAVRU.a_xen, "
                    Mak1$ += " STOK_YAVRU.a_xboy, "
                    Mak1$ += " STOK_YAVRU.a_xyuk, "
                    Mak1$ += " STOK_ANA.a_id AS ANA_SID, "
                    Mak1$ += " STOK_ANA.a_kod AS ANA_SKOD, "
                    Mak1$ += " STOK_ANA.a_adi AS ANA_SAD, "
                    Mak1$ += " STOK_ANA.a_birim AS ANA_SBRM, "
                    Mak1$ += " STOK_ANA.a_afiyat AS ANA_SAFIY, "
                    Mak1$ += " STOK_ANA.a_sfiyat AS ANA_SSFIY "
                    Mak1$ += " FROM "
                    Mak1$ += " " + KUL.tper + "stkcdet AS DET INNER JOIN"
                    Mak1$ += " " + KUL.tfrm + "stok AS STOK_YAVRU ON DET.a_stok_id = STOK_YAVRU.a_id INNER JOIN"
                    Mak1$ += " " + KUL.tfrm + "stok AS STOK_ANA ON STOK_YAVRU.a_refstokid = STOK_ANA.a_id"
                    ' DET.a_fattur and DET.a_fatid tie the lines to the invoice passed in; the
                    ' same pair is stored as a_yertur/a_yerid on the headers.
                    Mak1$ += " WHERE  (DET.a_fattur = " & Ftur & ")" &
                                   " AND (DET.a_fatid = " & FId & ")" &
                                   " AND (STOK_YAVRU.a_reftip = N'S')"
                    TmpT1 = SQL_TABLO(Mak1$, "T", False, False, False)

                    ' Each invoice line gets its own voucher numbers. An invoice with three
                    ' qualifying lines therefore produces three type 51 and three type 52
                    ' vouchers.
                    For TT1 = 0 To TmpT1.Rows.Count - 1

                        ' The entry voucher's number is fetched fresh for each line from
                        ' TSAY.MAX_FIS_SC. The same value becomes the header's a_id and BOY- code
                        ' and the detail line's a_id and a_fatid.
                        MM = TSAY.MAX_FIS_SC(51, 1)
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhmas"
                        Mak1$ += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'BOYUT' as a_yer,"
                        Mak1$ += " " & Ftur & " as a_yertur,"
                        Mak1$ += " " & FId & " as a_yerid,"
                        Mak1$ += " 'G' as a_gc,"
                        Mak1$ += " 51 as a_tur,"
                        Mak1$ += " " & MM & " as a_id,"
                        Mak1$ += " N'BOY-" & MM & "' as a_kod,"
                        Mak1$ += " N'BOY-" & MM & "' as a_bno,"
                        Mak1$ += " N'Boyutlu Satış Üretimden Giriş' as a_ack,"
                        ' The voucher date comes from the form's TextBox5, converted by
                        ' TTAR.TR2UK, with single quotes doubled so the text stays inside the SQL
                        ' literal.
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " '' as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " 0 as a_isktop,"
                        Mak1$ += " 0 as a_kdvtop,"
                        Mak1$ += " 0 as a_tuttop,"
                        ' A zero branch id is stored as NULL rather than 0. The same switch is
                        ' repeated in every insert below.
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " " & KUL.KOD & " as a_cuser,"
                        ' The create and modify stamps both use the current user code and the
                        ' current clock, so a new voucher shows the same creator and modifier.
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                        Mak1$ += " " & KUL.KOD & " as a_muser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                        Mak1$ += " 0 as a_bloke,"
                        Mak1$ += " 0 as a_kesin;"
                        ' The header insert's result is not inspected; stock counters move only
                        ' after the detail insert below.
                        SQL_KOS(Mak1$)

                        ' Derived parent quantity: the product of the three child dimensions
                        ' divided by 1,000,000, times the invoice piece count. Example: 200 x 300
                        ' x 50 = 3,000,000, divided by 1,000,000 gives 3, and times an a_mik of 4
                        ' gives 12.
                        Brmmik = NULD(TmpT1, TT1, "a_xen") * NULD(TmpT1, TT1, "a_xboy") * NULD(TmpT1, TT1, "a_xyuk") / 1000000
                        Brmmik *= NULD(TmpT1, TT1, "a_mik")


                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhdet"
                        Mak1$ += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'G' as a_gc,"
                        Mak1$ += " " & 51 & " as a_tur,"
                        Mak1$ += " " & MM & " as a_id,"
                        Mak1$ += " " & 51 & " as a_fattur,"
                        Mak1$ += " " & MM & " as a_fatid,"
                        Mak1$ += " " & 1 & " as a_sira,"
                        Mak1$ += " " & Brmmik & " as a_sbrmmik, "
                        ' The entry line carries the parent item's unit and a_afiyat price rather
                        ' than the child's.
                        Mak1$ += " '" + Replace(NULA(TmpT1, TT1, "ANA_SBRM"), "'", "''") + "' as a_sbrm, "
                        Mak1$ += " " & 1 & " as a_sbrmcrp, "
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") & " as a_sbrmfiy, "
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " 0 as a_cari_id,"
                        ' The stock moved here is the parent item, not the item on the invoice
                        ' line.
                        Mak1$ += " " & NULN(TmpT1, TT1, "ANA_SID") & " as a_stok_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " " & Brmmik & " as a_mik,"
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") & " as a_brmfiy,"
                        Mak1$ += " 0 as a_kdv,"
                        Mak1$ += " 0 as a_kdvtut,"
                        Mak1$ += " 0 as a_isk,"
                        Mak1$ += " 0 as a_isktut,"
                        ' The total is computed in VB as parent price times derived quantity and
                        ' written into the SQL text as a literal; with a price of 10 and the 12
                        ' above it is 120.
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") * Brmmik & "  as a_tutar,"
                        Mak1$ += " N'" & "" & "' as a_ack,"
                        Mak1$ += " 0 as a_bloke,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " 0 as a_kesin"
                        ' Counters are raised only if the detail insert reports success. The
                        ' derived quantity is added to the parent item both overall and in the
                        ' invoice line's warehouse.
                        If SQL_KOS(Mak1$) Then
                            BG.stok_miktar(NULN(TmpT1, TT1, "ANA_SID"), Brmmik, "G+")
                            BG.depo_stok_miktar(NULN(TmpT1, TT1, "a_ambar_id"), NULN(TmpT1, TT1, "ANA_SID"), Brmmik, "G+")
                        End If
                        ' BoyBrmmik is the value of the converted quantity: derived quantity times
                        ' parent price, 12 x 10 = 120 in the example. It becomes the exit line's
                        ' total.
                        BoyBrmmik = NULD(TmpT1, TT1, "a_xen") * NULD(TmpT1, TT1, "a_xboy") * NULD(TmpT1, TT1, "a_xyuk") / 1000000
                        BoyBrmmik *= NULD(TmpT1, TT1, "a_mik")
                        BoyBrmmik *= NULD(TmpT1, TT1, "ANA_SAFIY")

                        ' The exit voucher gets its own number from the type 52 sequence, fetched
                        ' after the entry voucher has been written.
                        YM = TSAY.MAX_FIS_SC(52, 1)
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhmas"
                        Mak1$ += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'BOYUT' as a_yer,"
                        Mak1$ += " " & Ftur & " as a_yertur,"
                        Mak1$ += " " & FId & " as a_yerid,"
                        Mak1$ += " 'C' as a_gc,"
                        Mak1$ += " 52 as a_tur,"
                        Mak1$ += " " & YM & " as a_id,"
                        Mak1$ += " N'BOY-" & YM & "' as a_kod,"
                        Mak1$ += " N'BOY-" & YM & "' as a_bno,"
                        Mak1$ += " N'Boyutlu Satış Üretime Çıkış' as a_ack,"
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " '' as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " 0 as a_isktop,"
                        Mak1$ += " 0 as a_kdvtop,"
                        Mak1$ += " 0 as a_tuttop,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " " & KUL.KOD & " as a_cuser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                        Mak1$ += " " & KUL.KOD & " as a_muser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                        Mak1$ += " 0 as a_bloke,"
                        Mak1$ += " 0 as a_kesin;"
                        SQL_KOS(Mak1$)

                        ' The exit line moves the child item by the plain invoice piece count, in
                        ' the child's own unit.
                        Brmmik = NULD(TmpT1, TT1, "a_mik")
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhdet"
                        Mak1$ += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'C' as a_gc,"
                        Mak1$ += " " & 52 & " as a_tur,"
                        Mak1$ += " " & YM & " as a_id,"
                        Mak1$ += " " & 52 & " as a_fattur,"
                        Mak1$ += " " & YM & " as a_fatid,"
                        Mak1$ += " " & 1 & " as a_sira,"
                        Mak1$ += " " & Brmmik & " as a_sbrmmik, "
                        Mak1$ += " '" + Replace(NULA(TmpT1, TT1, "a_birim"), "'", "''") + "' as a_sbrm, "
                        Mak1$ += " " & 1 & " as a_sbrmcrp, "
                        ' A zero piece count writes 0 instead of dividing by zero.
                        If Brmmik = 0 Then
                            Mak1$ += " " & 0 & " as a_sbrmfiy, "
                        Else
                            ' The unit price spreads the converted value over the pieces: 120 / 4
                            ' = 30 per piece in the example. Quantity times price then equals the
                            ' a_tutar of 120 written below.
                            Mak1$ += " " & BoyBrmmik / Brmmik & " as a_sbrmfiy, "
                        End If
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " 0 as a_cari_id,"
                        ' The stock moved here is the invoice line's own child item.
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_stok_id") & " as a_stok_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " " & Brmmik & " as a_mik,"
                        If Brmmik = 0 Then
                            Mak1$ += " " & 0 & " as a_brmfiy,"
                        Else
                            Mak1$ += " " & BoyBrmmik / Brmmik & " as a_brmfiy,"
                        End If
                        Mak1$ += " 0 as a_kdv,"
                        Mak1$ += " 0 as a_kdvtut,"
                        Mak1$ += " 0 as a_isk,"
                        Mak1$ += " 0 as a_isktut,"
                        Mak1$ += " " & BoyBrmmik & "  as a_tutar,"
                        Mak1$ += " N'" & "" & "' as a_ack,"
                        Mak1$ += " 0 as a_bloke,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " 0 as a_kesin"
                        ' On success the child item is booked with C+ by the piece count, overall
                        ' and per warehouse. Case 0 later undoes this with C-.
                        If SQL_KOS(Mak1$) Then
                            BG.stok_miktar(NULN(TmpT1, TT1, "a_stok_id"), Brmmik, "C+")
                            BG.depo_stok_miktar(NULN(TmpT1, TT1, "a_ambar_id"), NULN(TmpT1, TT1, "a_stok_id"), Brmmik, "C+")
                        End If
                    Next

                Else

                    ' Same query as in the 12/13 branch; only the direction of the two vouchers
                    ' differs below.
                    Mak1$ = "SELECT "
                    Mak1$ += " DET.a_stok_id, "
                    Mak1$ += " DET.a_ambar_id, "
                    Mak1$ += " DET.a_mik, "
                    Mak1$ += " DET.a_brmfiy, "
                    Mak1$ += " STOK_YAVRU.a_kod, "
                    Mak1$ += " STOK_YAVRU.a_adi, "
                    Mak1$ += " STOK_YAVRU.a_birim, "
                    Mak1$ += " STOK_YAVRU.a_reftip, "
                    Mak1$ += " STOK_YAVRU.a_refstokid, "
                    Mak1$ += " STOK_YAVRU.a_xen, "
                    Mak1$ += " STOK_YAVRU.a_xboy, "
                    Mak1$ += " STOK_YAVRU.a_xyuk, "
                    Mak1$ += " STOK_ANA.a_id AS ANA_SID, "
                    Mak1$ += " STOK_ANA.a_kod AS ANA_SKOD, "
                    Mak1$ += " STOK_ANA.a_adi AS ANA_SAD, "
                    Mak1$ += " STOK_ANA.a_birim AS ANA_SBRM, "
                    Mak1$ += " STOK_ANA.a_afiyat AS ANA_SAFIY, "
                    Mak1$ += " STOK_ANA.a_sfiyat AS ANA_SSFIY "
                    Mak1$ += " FROM "
                    Mak1$ += " " + KUL.tper + "stkcdet AS DET INNER JOIN"
                    Mak1$ += " " + KUL.tfrm + "stok AS STOK_YAVRU ON DET.a_stok_id = STOK_YAVRU.a_id INNER JOIN"
                    Mak1$ += " " + KUL.tfrm + "stok AS STOK_ANA ON STOK_YAVRU.a_refstokid = STOK_ANA.a_id"
                    Mak1$ += " WHERE  (DET.a_fattur = " & Ftur & ")" &
                                   " AND (DET.a_fatid = " & FId & ")" &
                                   " AND (STOK_YAVRU.a_reftip = N'S')"
                    TmpT1 = SQL_TABLO(Mak1$, "T", False, False, False)

                    ' As above, each invoice line gets its own pair of vouchers, numbered
                    ' separately.
                    For TT1 = 0 To TmpT1.Rows.Count - 1

                        ' The value is computed before anything is written here because the entry
                        ' voucher now needs it. With the example dimensions, 4 pieces and a parent
                        ' price of 10, it is 120.
                        BoyBrmmik = NULD(TmpT1, TT1, "a_xen") * NULD(TmpT1, TT1, "a_xboy") * NULD(TmpT1, TT1, "a_xyuk") / 1000000
                        BoyBrmmik *= NULD(TmpT1, TT1, "a_mik")
                        BoyBrmmik *= NULD(TmpT1, TT1, "ANA_SAFIY")

                        ' The entry voucher number again comes from the type 51 sequence, once per
                        ' invoice line.
                        MM = TSAY.MAX_FIS_SC(51, 1)
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhmas"
                        Mak1$ += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'BOYUT' as a_yer,"
                        Mak1$ += " " & Ftur & " as a_yertur,"
                        Mak1$ += " " & FId & " as a_yerid,"
                        Mak1$ += " 'G' as a_gc,"
                        Mak1$ += " 51 as a_tur,"
                        Mak1$ += " " & MM & " as a_id,"
                        Mak1$ += " N'BOY-" & MM & "' as a_kod,"
                        Mak1$ += " N'BOY-" & MM & "' as a_bno,"
                        Mak1$ += " N'Boyutlu Satış Üretimden Giriş' as a_ack,"
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " '' as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " 0 as a_isktop,"
                        Mak1$ += " 0 as a_kdvtop,"
                        Mak1$ += " 0 as a_tuttop,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " " & KUL.KOD & " as a_cuser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                        Mak1$ += " " & KUL.KOD & " as a_muser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                        Mak1$ += " 0 as a_bloke,"
                        Mak1$ += " 0 as a_kesin;"
                        SQL_KOS(Mak1$)

                        ' The entry side now books the child item by pieces at the per-piece
                        ' value, for example 4 pieces at 30 each for a total of 120.
                        Brmmik = NULD(TmpT1, TT1, "a_mik")
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhdet"
                        Mak1$ += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'G' as a_gc,"
                        Mak1$ += " " & 51 & " as a_tur,"
                        Mak1$ += " " & MM & " as a_id,"
                        Mak1$ += " " & 51 & " as a_fattur,"
                        Mak1$ += " " & MM & " as a_fatid,"
                        Mak1$ += " " & 1 & " as a_sira,"
                        Mak1$ += " " & Brmmik & " as a_sbrmmik, "
                        ' Unlike the 12/13 branch, the entry line here uses the child item's own
                        ' unit.
                        Mak1$ += " '" + Replace(NULA(TmpT1, TT1, "a_birim"), "'", "''") + "' as a_sbrm, "
                        Mak1$ += " " & 1 & " as a_sbrmcrp, "
                        ' A zero piece count writes 0 instead of dividing by zero.
                        If Brmmik = 0 Then
                            Mak1$ += " " & 0 & " as a_sbrmfiy, "
                        Else
                            Mak1$ += " " & BoyBrmmik / Brmmik & " as a_sbrmfiy, "
                        End If
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " 0 as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_stok_id") & " as a_stok_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " " & Brmmik & " as a_mik,"
                        If Brmmik = 0 Then
                            Mak1$ += " " & 0 & " as a_brmfiy,"
                        Else
                            Mak1$ += " " & BoyBrmmik / Brmmik & " as a_brmfiy,"
                        End If
                        Mak1$ += " 0 as a_kdv,"
                        Mak1$ += " 0 as a_kdvtut,"
                        Mak1$ += " 0 as a_isk,"
                        Mak1$ += " 0 as a_isktut,"
                        Mak1$ += " " & BoyBrmmik & "  as a_tutar,"
                        Mak1$ += " N'" & "" & "' as a_ack,"
                        Mak1$ += " 0 as a_bloke,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " 0 as a_kesin"
                        ' G+ raises the child item's stock by the piece count, overall and in the
                        ' line's warehouse, and only after a successful insert.
                        If SQL_KOS(Mak1$) Then
                            BG.stok_miktar(NULN(TmpT1, TT1, "a_stok_id"), Brmmik, "G+")
                            BG.depo_stok_miktar(NULN(TmpT1, TT1, "a_ambar_id"), NULN(TmpT1, TT1, "a_stok_id"), Brmmik, "G+")
                        End If

                        ' The exit voucher for the parent item is numbered from the type 52
                        ' sequence.
                        YM = TSAY.MAX_FIS_SC(52, 1)
                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhmas"
                        Mak1$ += " (a_yer, a_yertur, a_yerid, a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_sube_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'BOYUT' as a_yer,"
                        Mak1$ += " " & Ftur & " as a_yertur,"
                        Mak1$ += " " & FId & " as a_yerid,"
                        Mak1$ += " 'C' as a_gc,"
                        Mak1$ += " 52 as a_tur,"
                        Mak1$ += " " & YM & " as a_id,"
                        Mak1$ += " N'BOY-" & YM & "' as a_kod,"
                        Mak1$ += " N'BOY-" & YM & "' as a_bno,"
                        Mak1$ += " N'Boyutlu Satış Üretime Çıkışı' as a_ack,"
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " '' as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " 0 as a_isktop,"
                        Mak1$ += " 0 as a_kdvtop,"
                        Mak1$ += " 0 as a_tuttop,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " " & KUL.KOD & " as a_cuser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                        Mak1$ += " " & KUL.KOD & " as a_muser,"
                        Mak1$ += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                        Mak1$ += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                        Mak1$ += " 0 as a_bloke,"
                        Mak1$ += " 0 as a_kesin;"
                        SQL_KOS(Mak1$)

                        ' Brmmik is reused here. It held the piece count for the entry line and is
                        ' now recomputed as the derived parent quantity, 12 in the example.
                        Brmmik = NULD(TmpT1, TT1, "a_xen") * NULD(TmpT1, TT1, "a_xboy") * NULD(TmpT1, TT1, "a_xyuk") / 1000000
                        Brmmik *= NULD(TmpT1, TT1, "a_mik")

                        Mak1$ = ""
                        Mak1$ = "INSERT INTO " + KUL.tper + "stkhdet"
                        Mak1$ += " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sbrmmik, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_sube_id, a_kesin) "
                        Mak1$ += " Select "
                        Mak1$ += " 'C' as a_gc,"
                        Mak1$ += " " & 52 & " as a_tur,"
                        Mak1$ += " " & YM & " as a_id,"
                        Mak1$ += " " & 52 & " as a_fattur,"
                        Mak1$ += " " & YM & " as a_fatid,"
                        Mak1$ += " " & 1 & " as a_sira,"
                        Mak1$ += " " & Brmmik & " as a_sbrmmik, "
                        ' The exit line uses the parent's unit, price and id. Its total is price
                        ' times derived quantity, 10 x 12 = 120, matching the entry's value.
                        Mak1$ += " '" + Replace(NULA(TmpT1, TT1, "ANA_SBRM"), "'", "''") + "' as a_sbrm, "
                        Mak1$ += " " & 1 & " as a_sbrmcrp, "
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") & " as a_sbrmfiy, "
                        Mak1$ += " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
                        Mak1$ += " 0 as a_cari_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "ANA_SID") & " as a_stok_id,"
                        Mak1$ += " " & NULN(TmpT1, TT1, "a_ambar_id") & " as a_ambar_id,"
                        Mak1$ += " " & Brmmik & " as a_mik,"
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") & " as a_brmfiy,"
                        Mak1$ += " 0 as a_kdv,"
                        Mak1$ += " 0 as a_kdvtut,"
                        Mak1$ += " 0 as a_isk,"
                        Mak1$ += " 0 as a_isktut,"
                        Mak1$ += " " & NULD(TmpT1, TT1, "ANA_SAFIY") * Brmmik & "  as a_tutar,"
                        Mak1$ += " N'" & "" & "' as a_ack,"
                        Mak1$ += " 0 as a_bloke,"
                        If KUL.ID_SUBE = 0 Then
                            Mak1$ += "  Null As a_sube_id, "
                        Else
                            Mak1$ += "  " & KUL.ID_SUBE & " as a_sube_id, "
                        End If
                        Mak1$ += " 0 as a_kesin"
                        ' C+ books the parent item by the derived quantity, overall and per
                        ' warehouse, only after a successful detail insert; Case 0 reverses it
                        ' with C-.
                        If SQL_KOS(Mak1$) Then
                            BG.stok_miktar(NULN(TmpT1, TT1, "ANA_SID"), Brmmik, "C+")
                            BG.depo_stok_miktar(NULN(TmpT1, TT1, "a_ambar_id"), NULN(TmpT1, TT1, "ANA_SID"), Brmmik, "C+")
                        End If

                    Next
                End If

        End Select

    End Sub

End Class

' Repairs links between rows of the nakitgc, caritaksit, csislem and cskart tables through a
' series of SQL passes. Each pass reads rows into a DataTable with SQL_TABLO and then issues one
' statement per row with SQL_KOS. Taksit_Evrak_Baglantiları first calls KREDI_SATIS_DUZENLE to
' relink installment cash rows, then writes one caritaksit row per grouped takdet row, reporting
' progress through pb1, TLOG and TextBox1. CS_DURUM moves status 7 to 12 for some transaction
' types and groups, then copies each card's latest transaction status onto the card.
' fatura_cari_bag deletes invoice cash rows whose stkhmas header is gone and passes each deleted
' amount to cari_guncelle.
Imports eyaz.eyazdll4
Partial Public Class A_BAKIM_H
    Inherits Form

    ''' <summary>
    ''' Relinks nakitgc rows in three passes. Installment rows are made to point at themselves, with
    ''' their old link kept inside the a_yer text. Rows named by takdetode are pointed at their KASA
    ''' or BANKA owner.
    ''' </summary>
    Sub KREDI_SATIS_DUZENLE()
        Dim sql As String = ""
        Dim DT As New DataTable
        Dim DTS As New DataTable
        Dim sayac As Integer = 0

        sql = ""

        ' First pass covers every TAKSITVADE row. The loop changes a_yer, so each row matches this
        ' filter only once, and a second run finds nothing left to rewrite.
        sql = "SELECT    a_tur, a_id, a_yer, a_yertur, a_yerid"
        sql += " FROM " & KUL.tper & "nakitgc"
        sql += " WHERE (a_yer = N'TAKSITVADE')"

        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        For sayac = 0 To DT.Rows.Count - 1

            sql = ""
            sql = "UPDATE " & KUL.tper & "nakitgc"
            sql += " SET "
            ' The old target is packed into the text before a_yertur/a_yerid are overwritten. For
            ' example, a row with a_tur 5, a_id 10, a_yertur 29 and a_yerid 7 becomes a_yer
            ' 'TVF-29/7', a_yertur 5, a_yerid 10.
            sql += " a_yer    = N'TVF-" & eyaz.eyazdll4.NULN(DT, sayac, "a_yertur") & "/" & eyaz.eyazdll4.NULN(DT, sayac, "a_yerid") & "' , "
            sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_tur") & " , "
            sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & "  "
            sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_tur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & ""

            eyaz.eyazdll4.SQL_KOS(sql, False)

        Next

        '------------------

        sql = ""

        ' Second pass does the same for TAKSITPESK rows, with the prefix 'TPK-'. It also relinks
        ' the TAKSITPESC row that shared the same original target.
        sql = "SELECT   a_tur, a_id, a_yer, a_yertur, a_yerid"
        sql += " FROM " & KUL.tper & "nakitgc"
        sql += " WHERE (a_yer = N'TAKSITPESK')"

        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        For sayac = 0 To DT.Rows.Count - 1

            sql = ""
            sql = "UPDATE " & KUL.tper & "nakitgc"
            sql += " SET "
            sql += " a_yer    = N'TPK-" & eyaz.eyazdll4.NULN(DT, sayac, "a_yertur") & "/" & eyaz.eyazdll4.NULN(DT, sayac, "a_yerid") & "' , "
            sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_tur") & " , "
            sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & "  "
            sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_tur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & ""

            eyaz.eyazdll4.SQL_KOS(sql, False)

            sql = ""

            sql = "SELECT   a_tur, a_id, a_yer, a_yertur, a_yerid"
            sql += " FROM " & KUL.tper & "nakitgc"
            sql += " WHERE (a_yer = N'TAKSITPESC') and (a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_yertur") & ") and (a_yerid = " & eyaz.eyazdll4.NULN(DT, sayac, "a_yerid") & ")"

            DTS = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

            '----------------
            sql = ""
            sql = "UPDATE " & KUL.tper & "nakitgc"
            sql += " SET "
            sql += " a_yer    = N'KASA' , "
            sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_tur") & " , "
            sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & "  "
            ' Only the first partner row found is relinked. It becomes a KASA row that points at
            ' the TPK row just rewritten.
            sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DTS, 0, "a_tur") & " and a_id = " & eyaz.eyazdll4.NULN(DTS, 0, "a_id") & ""

            eyaz.eyazdll4.SQL_KOS(sql, False)

        Next '-----------------
        sql = ""
        ' Third pass: each takdetode row names an owner (a_otur/a_oid) and a cash row
        ' (a_ctur/a_cid) to attach to that owner.
        sql = "SELECT  a_tur, a_id, a_sira, a_osira, a_otur, a_oid, a_ctur, a_cid"
        sql += " FROM " & KUL.tper & "takdetode"
        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
        For sayac = 0 To DT.Rows.Count - 1
            ' Owner type 29 is labelled KASA and type 65 is labelled BANKA. Rows with any other
            ' a_otur are left untouched.
            Select Case eyaz.eyazdll4.NULN(DT, sayac, "a_otur")
                Case 29
                    sql = ""
                    sql = "UPDATE " & KUL.tper & "nakitgc"
                    sql += " SET "
                    sql += " a_yer    = N'KASA' , "
                    sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " , "
                    sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & "  "
                    ' The owner's own nakitgc row is made to point at itself.
                    sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & ""
                    eyaz.eyazdll4.SQL_KOS(sql, False)
                    sql = ""
                    sql = "UPDATE " & KUL.tper & "nakitgc"
                    sql += " SET "
                    sql += " a_yer    = N'KASA' , "
                    sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " , "
                    sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & "  "
                    ' The cash row named by a_ctur/a_cid is pointed at the owner. For example,
                    ' a_otur 29, a_oid 3, a_ctur 40, a_cid 8 sets row 40/8 to KASA, 29, 3.
                    sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_ctur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_cid") & ""
                    eyaz.eyazdll4.SQL_KOS(sql, False)
                Case 65
                    sql = ""
                    sql = "UPDATE " & KUL.tper & "nakitgc"
                    sql += " SET "
                    sql += " a_yer    = N'BANKA' , "
                    sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " , "
                    sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & "  "
                    sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & ""
                    eyaz.eyazdll4.SQL_KOS(sql, False)
                    sql = ""
                    sql = "UPDATE " & KUL.tper & "nakitgc"
                    sql += " SET "
                    sql += " a_yer    = N'BANKA' , "
                    sql += " a_yertur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_otur") & " , "
                    sql += " a_yerid  = " & eyaz.eyazdll4.NULN(DT, sayac, "a_oid") & "  "
                    sql += " WHERE a_tur = " & eyaz.eyazdll4.NULN(DT, sayac, "a_ctur") & " and a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_cid") & ""
                    eyaz.eyazdll4.SQL_KOS(sql, False)
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Runs the nakitgc relinking first, then makes sure each grouped takdet row has a matching
    ''' caritaksit row. It inserts the row when missing and overwrites it when present.
    ''' </summary>
    Sub Taksit_Evrak_Baglantiları()
        Dim sql As String
        Dim sayac As Long
        Dim DT As New DataTable
        Dim DT1 As New DataTable
        Dim DT_BUL As New DataTable

        sayac = 0
        '*************************************************************************************************************
        N_Value(pb1, 0)
        KREDI_SATIS_DUZENLE()
        sql = "SELECT a_tur, a_id, a_cari, a_tutar, a_tbtarih"
        sql += " FROM " & KUL.tper & "takdet"
        ' Only a_tur values from 1 to 999999 are taken. GROUP BY over all selected columns acts as
        ' DISTINCT, so repeated installment lines with identical values produce one row.
        sql += " WHERE a_tur > 0 and a_tur < 1000000"
        sql += " GROUP BY a_tur, a_id, a_cari, a_tutar, a_tbtarih"

        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        sayac = DT.Rows.Count
        If sayac = 0 Then
            N_TextEkle(TextBox1, "Taksit Satırları Bulunamadı.")
            Exit Sub
        End If
        ' The bar maximum is capped at 32000, so with larger tables the bar stops advancing while
        ' the loop continues.
        If sayac > 32000 Then sayac = 32000
        ' Any failure while setting the bar range is ignored, so the repair still runs.
        Try
            N_MinMax(pb1, 0, CInt(sayac))
        Catch ex As Exception
        End Try
        Dim sayi As Long = 0
        sayac = DT.Rows.Count - 1
        For sayi = 0 To sayac
            ' sayac now holds the last index, so 5 rows are logged as 0/4 through 4/4.
            N_Text(TLOG, "Taksit Satırları Evrak Bağlantısı Oluşturuluyor. " & sayi & "/" & sayac)
            sql = ""

            sql = "SELECT a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
            sql += " FROM " & KUL.tfrm & "caritaksit"
            sql += " WHERE "
            sql += " a_cari_id = " & eyaz.eyazdll4.NULN(DT, sayi, "a_cari") & " "
            sql += " and a_tur = " & eyaz.eyazdll4.NULN(DT, sayi, "a_tur") & " "
            sql += " and  a_id = " & eyaz.eyazdll4.NULN(DT, sayi, "a_id") & " "

            DT1 = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
            ' The key is cari, type and id. If takdet yields two grouped rows with the same key
            ' but a different amount or date, the second one updates the row the first inserted,
            ' so the last row read wins.
            If DT1.Rows.Count = 0 Then
                sql = ""
                sql = "INSERT INTO " & KUL.tfrm & "caritaksit (a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut)"
                sql += " VALUES "
                sql += " ( "
                sql += " " & eyaz.eyazdll4.NULN(DT, sayi, "a_cari") & ", "
                sql += " " & eyaz.eyazdll4.NULN(DT, sayi, "a_tur") & ", "
                sql += " " & eyaz.eyazdll4.NULN(DT, sayi, "a_id") & ", "
                ' The takdet date is read as text and converted with TTAR.TR2UK before being
                ' quoted into the SQL.
                sql += " N'" & TTAR.TR2UK(eyaz.eyazdll4.NULA(DT, sayi, "a_tbtarih")) & "', "
                sql += " " & eyaz.eyazdll4.NULD(DT, sayi, "a_tutar") & ", "
                ' Each link is stored as a single installment, so a_taktut equals the full
                ' a_tutar.
                sql += " " & 1 & ", "
                sql += " " & eyaz.eyazdll4.NULD(DT, sayi, "a_tutar") & " "
                sql += " ) "

                eyaz.eyazdll4.SQL_KOS(sql, False)
            Else
                sql = ""
                sql = "UPDATE " & KUL.tfrm & "caritaksit "
                sql += " SET "
                sql += " a_tarih  = N'" & TTAR.TR2UK(eyaz.eyazdll4.NULA(DT, sayi, "a_tbtarih")) & "', "
                sql += " a_tutar  = " & eyaz.eyazdll4.NULD(DT, sayi, "a_tutar") & ", "
                sql += " a_taksay = " & 1 & ", "
                sql += " a_taktut = " & eyaz.eyazdll4.NULD(DT, sayi, "a_tutar") & " "
                sql += " WHERE "
                sql += " a_cari_id = " & eyaz.eyazdll4.NULN(DT, sayi, "a_cari") & " "
                sql += " and a_tur = " & eyaz.eyazdll4.NULN(DT, sayi, "a_tur") & " "
                sql += " and  a_id = " & eyaz.eyazdll4.NULN(DT, sayi, "a_id") & " "

                eyaz.eyazdll4.SQL_KOS(sql, False)

            End If
            ' Increments only while the bar stays below its 32000 cap.
            If pb1.Value + 1 < 32000 Then N_ValueEkle(pb1, 1)
        Next
        N_TextEkle(Me.TextBox1, "Taksit Satırları Evrak Bağlantısı Oluşturuldu.")
        N_Value(pb1, 0)

    End Sub
    ''' <summary>
    ''' Normalises cheque/note statuses: some status 7 rows become 12, then each card takes the
    ''' status of its newest transaction.
    ''' </summary>
    Sub CS_DURUM()
        Dim sql As String = ""
        Dim DT As New DataTable
        Dim DTK As New DataTable

        Dim sayac As Long
        Dim sayim As Long = 0
        sql = ""
        ' Transactions of type 32 or 34 in status 7 move to status 12. This runs before the copy
        ' loop below, so cards pick up the new status.
        sql = "UPDATE " & KUL.tper & "csislem"
        sql += " SET "
        sql += " a_durum = 12 "
        sql += " WHERE "
        sql += " a_isturid = 32 and a_durum = 7 "

        eyaz.eyazdll4.SQL_KOS(sql, False)

        sql = ""
        sql = "UPDATE " & KUL.tper & "csislem"
        sql += " SET "
        sql += " a_durum = 12 "
        sql += " WHERE "
        sql += " a_isturid = 34 and a_durum = 7 "

        eyaz.eyazdll4.SQL_KOS(sql, False)
        '---------------------------------------
        sql = ""
        ' Cards in groups 3 and 4 in status 7 move to 12. The loop below overwrites this for any
        ' card that has at least one transaction, so it lasts only for cards without any.
        sql = "UPDATE " & KUL.tper & "cskart"
        sql += " SET "
        sql += " a_durum = 12"
        sql += " WHERE a_grpid = 3 and a_durum = 7"

        eyaz.eyazdll4.SQL_KOS(sql, False)
        '-------------------------------------------------
        sql = ""
        sql = "UPDATE " & KUL.tper & "cskart"
        sql += " SET "
        sql += " a_durum = 12"
        sql += " WHERE a_grpid = 4 and a_durum = 7"

        eyaz.eyazdll4.SQL_KOS(sql, False)
        '-------------------------------------------------
        sql = ""

        ' Every card is revisited, whatever its group or status.
        sql = "SELECT a_id, a_durum"
        sql += " FROM " & KUL.tper & "cskart"

        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)

        For sayac = 0 To DT.Rows.Count - 1

            ' The highest a_id is taken as the card's latest transaction.
            sql = "SELECT  TOP 1 a_id, a_kartid, a_durum"
            sql += " FROM " & KUL.tper & "csislem"
            sql += " WHERE(a_kartid = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & ")"
            sql += " ORDER BY a_id DESC"

            DTK = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
            ' Cards with no transactions keep their current status.
            If DTK.Rows.Count = 0 Then Continue For

            sql = ""
            sql = "UPDATE " & KUL.tper & "cskart"
            sql += " SET "
            sql += " a_durum = " & eyaz.eyazdll4.NULN(DTK, 0, "a_durum") & ""
            sql += " WHERE a_id = " & eyaz.eyazdll4.NULN(DT, sayac, "a_id") & ""
            eyaz.eyazdll4.SQL_KOS(sql, False)

        Next
        N_TextEkle(TextBox1, "Çek Senet Durum Ataması ")

    End Sub
    ''' <summary>
    ''' Removes FATURA cash rows whose target invoice header no longer exists in stkhmas, and passes
    ''' each removed amount to cari_guncelle.
    ''' </summary>
    Sub fatura_cari_bag()
        Dim sql As String
        Dim DT As New DataTable
        Dim sayac As Long
        sql = "SELECT " & KUL.tper & "nakitgc.a_yer, " & KUL.tper & "stkhmas.a_tur, " & KUL.tper & "stkhmas.a_id, " & KUL.tper & "nakitgc.a_tur AS CTUR, " & KUL.tper & "nakitgc.a_id AS CID, "
        sql += " " & KUL.tper & "nakitgc.a_gc, " & KUL.tper & "nakitgc.a_cari_id, " & KUL.tper & "nakitgc.a_mebla"
        sql += " FROM " & KUL.tper & "nakitgc LEFT OUTER JOIN"
        sql += " " & KUL.tper & "stkhmas ON " & KUL.tper & "nakitgc.a_yertur = " & KUL.tper & "stkhmas.a_tur AND "
        sql += " " & KUL.tper & "nakitgc.a_yerid = " & KUL.tper & "stkhmas.a_id"
        ' The LEFT JOIN with IS NULL keeps only cash rows that have no matching stkhmas row for
        ' their a_yertur/a_yerid pair.
        sql += " WHERE (" & KUL.tper & "nakitgc.a_yer = N'FATURA') AND (" & KUL.tper & "stkhmas.a_tur IS NULL) AND (" & KUL.tper & "stkhmas.a_id IS NULL)"
        DT = eyaz.eyazdll4.SQL_TABLO(sql, "T", False, False, False)
        For sayac = 0 To DT.Rows.Count - 1

            sql = ""
            sql = "DELETE "
            sql += " FROM " & KUL.tper & "nakitgc "
            ' The cash row is deleted by its own type and id, selected as CTUR/CID to avoid
            ' clashing with the stkhmas columns.
            sql += " WHERE a_tur=" & eyaz.eyazdll4.NULN(DT, sayac, "CTUR") & " AND a_id=" & eyaz.eyazdll4.NULN(DT, sayac, "CID") & ";"
            ' The account call runs only when the delete reports success.
            If eyaz.eyazdll4.SQL_KOS(sql) = True Then
                ' a_gc C is passed with "A-" and G with "B-". Any other value deletes the row
                ' without an account call.
                If eyaz.eyazdll4.NULA(DT, sayac, "a_gc") = "C" Then
                    eyaz.eyazdll4.BG.cari_guncelle(eyaz.eyazdll4.NULN(DT, sayac, "a_cari_id"), eyaz.eyazdll4.NULD(DT, sayac, "a_mebla"), "A-")
                End If
                If eyaz.eyazdll4.NULA(DT, sayac, "a_gc") = "G" Then
                    eyaz.eyazdll4.BG.cari_guncelle(eyaz.eyazdll4.NULN(DT, sayac, "a_cari_id"), eyaz.eyazdll4.NULD(DT, sayac, "a_mebla"), "B-")
                End If
            End If
        Next
        ' After the For loop sayac equals DT.Rows.Count, so the message gives the number of orphan
        ' rows found; with 3 rows it reports 3.
        N_TextEkle(Me.TextBox1, "Fatura Cari Bağlantısı " & sayac & " adet kayıt onarıldı")
    End Sub
End Class

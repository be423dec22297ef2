' Finds and repairs broken links between cash movements, stock invoice headers and details, stock
' cards and cheque/note bordro lines through a fixed sequence of SQL passes in stok_fis_kontrol.
' Each pass reads orphan rows with an outer join through SQL_TABLO, then loops over them, sending
' one statement per row through SQL_KOS and writing a progress line to TLOG with N_Text. The order
' matters. Cash movements with no live cari, kasa, banka or personel link are deleted first.
' Invoice headers with a missing cari are then removed together with their details, stock cards
' missing for detail lines are recreated as placeholders, and cheque/note lines with no matching
' movement get one inserted. Table names are built by putting KUL.tper or KUL.tfrm in front of a
' fixed name, and SqlMetinDegeri escapes the text values quoted into the final inserts.
#Region "Imports"

Imports DevExpress
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports System.Security
Imports System.Security.Permissions

Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlException
Imports System.Array
Imports System.Collections.Stack
Imports System.Collections.ArrayList
Imports System.Collections.Queue
Imports System.Data.DataTable
Imports System.Data.DataTableReader
Imports System.Data.DataRow

Imports DevExpress.XtraCharts
Imports System.Drawing.Printing

Imports eyaz.eyazdll4
Imports GALBEREX.TSET_KULLANICI

Imports System.Net.Sockets


#End Region

Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

#Region "Funtions/Prosedure"
    ''' <summary>
    ''' Runs every pass in order and finally reports completion in TextBox1. Later passes see the
    ''' database as the earlier ones left it, so moving a block changes which rows it finds.
    ''' </summary>
    Public Sub stok_fis_kontrol()
        ' dt is overwritten by each of the nine card and invoice passes in turn. dt_pr is used
        ' only by the bordro pass at the end.
        Dim dt As New DataTable
        Dim dt_pr As New DataTable

        Dim Str_sql As String
        ' esa_id and tur_id hold the a_id and a_tur key of the row being handled. In the three
        ' stock passes esa_id holds the detail's a_stok_id instead.
        Dim i, esa_id, tur_id As Long
        Dim gc As String = ""


        Str_sql = ""
        ' First pass is for cash movements tied to a cari. The left join leaves the Expr1 column
        ' null when no cari card has the movement's a_cari_id.
        Str_sql = "SELECT " & _
                  KUL.tper & "nakitgc.a_tur,  " & _
                  KUL.tper & "nakitgc.a_id,  " & _
                  KUL.tfrm & "cari.a_id AS Expr1,  " & _
                  KUL.tper & "nakitgc.a_cari_id,  " & _
                  KUL.tper & "nakitgc.a_kasa_id, "

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "nakitgc.a_banka_id,  " & _
                  KUL.tper & "nakitgc.a_personel_id"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "nakitgc LEFT OUTER JOIN"

        Str_sql = Str_sql & "   " & _
                  KUL.tfrm & "cari ON  " & _
                  KUL.tper & "nakitgc.a_cari_id =  " & _
                  KUL.tfrm & "cari.a_id"
        ' A row qualifies only when the cari join fails and its kasa, banka and personel ids are
        ' all null. A movement whose a_cari_id is itself null also passes the cari test.
        Str_sql = Str_sql & " WHERE     ( " & _
                  KUL.tfrm & "cari.a_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_kasa_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_banka_id IS NULL) AND "

        Str_sql = Str_sql & " ( " & _
                  KUL.tper & "nakitgc.a_personel_id IS NULL)"

        ' SQL_TABLO is used as a function returning a DataTable, and the Count test skips the loop
        ' when nothing qualifies.
        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' The counter is zero-based: with 5 orphan rows the log runs from "0/5" to "4/5".
                Call N_Text(TLOG, "Cari Kart Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")

                Str_sql = ""
                ' Deletes by the pair a_tur and a_id, so exactly the key read from the orphan row
                ' is removed.
                Str_sql = "DELETE FROM " & KUL.tper & "nakitgc"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)
            Next
        End If

        Str_sql = ""
        ' Second pass is the kasa counterpart. The kasa join fails when no kasa card has the
        ' movement's a_kasa_id, including when that id is null.
        Str_sql = "SELECT  " & _
                  KUL.tper & "nakitgc.a_tur,  " & _
                  KUL.tper & "nakitgc.a_id,  " & _
                  KUL.tper & "nakitgc.a_cari_id,  " & _
                  KUL.tper & "nakitgc.a_kasa_id,  " & _
                  KUL.tper & "nakitgc.a_banka_id, "

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "nakitgc.a_personel_id,  " & _
                  KUL.tfrm & "kasa.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "nakitgc LEFT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tfrm & "kasa ON  " & _
                  KUL.tper & "nakitgc.a_kasa_id =  " & _
                  KUL.tfrm & "kasa.a_id"
        ' Rows already deleted by the cari pass are gone by now. So a movement with all four ids
        ' null is removed there and never reaches this pass.
        Str_sql = Str_sql & " WHERE ( " & _
                  KUL.tper & "nakitgc.a_banka_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_personel_id IS NULL) AND ( " & _
                  KUL.tfrm & "kasa.a_id IS NULL) AND "

        Str_sql = Str_sql & " ( " & _
                  KUL.tper & "nakitgc.a_cari_id IS NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Call N_Text(TLOG, "Kasa Kart Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")

                Str_sql = ""
                Str_sql = "DELETE FROM " & KUL.tper & "nakitgc"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)
            Next
        End If

        Str_sql = ""
        ' Third pass applies the same test to banka: the other three ids are null and the banka
        ' join finds nothing.
        Str_sql = "SELECT  " & _
                  KUL.tper & "nakitgc.a_tur,  " & _
                  KUL.tper & "nakitgc.a_id,  " & _
                  KUL.tper & "nakitgc.a_cari_id,  " & _
                  KUL.tper & "nakitgc.a_kasa_id,  " & _
                  KUL.tper & "nakitgc.a_banka_id, "

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "nakitgc.a_personel_id,  " & _
                  KUL.tfrm & "banka.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "nakitgc LEFT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tfrm & "banka ON  " & _
                  KUL.tper & "nakitgc.a_banka_id =  " & _
                  KUL.tfrm & "banka.a_id"
        Str_sql = Str_sql & " WHERE     ( " & _
                  KUL.tper & "nakitgc.a_personel_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_cari_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_kasa_id IS NULL) AND "

        Str_sql = Str_sql & " ( " & _
                  KUL.tfrm & "banka.a_id IS NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Call N_Text(TLOG, "Banka Kart Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")

                Str_sql = ""
                Str_sql = "DELETE FROM " & KUL.tper & "nakitgc"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)
            Next
        End If

        Str_sql = ""
        ' Fourth pass is for personel and repeats the pattern. It is the last of the cash movement
        ' deletes.
        Str_sql = "SELECT  " & _
                  KUL.tper & "nakitgc.a_tur,  " & _
                  KUL.tper & "nakitgc.a_id,  " & _
                  KUL.tper & "nakitgc.a_cari_id,  " & _
                  KUL.tper & "nakitgc.a_kasa_id,  " & _
                  KUL.tper & "nakitgc.a_banka_id, "

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "nakitgc.a_personel_id,  " & _
                  KUL.tfrm & "personel.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "nakitgc LEFT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tfrm & "personel ON  " & _
                  KUL.tper & "nakitgc.a_personel_id =  " & _
                  KUL.tfrm & "personel.a_id"
        Str_sql = Str_sql & " WHERE ( " & _
                  KUL.tper & "nakitgc.a_cari_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_kasa_id IS NULL) AND ( " & _
                  KUL.tper & "nakitgc.a_banka_id IS NULL) AND "

        Str_sql = Str_sql & " ( " & _
                  KUL.tfrm & "personel.a_id IS NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                Call N_Text(TLOG, "Personel Kart Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")

                Str_sql = ""
                Str_sql = "DELETE FROM " & KUL.tper & "nakitgc"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"
                Call SQL_KOS(Str_sql)
            Next
        End If

        'stok carili işlemler
        Str_sql = ""
        ' Sales invoice headers whose cari join fails are selected. Unlike the cash passes, no
        ' other link is checked, so every header without a matching cari card qualifies.
        Str_sql = "SELECT  " & _
                  KUL.tper & "stkcmas.a_tur,  " & _
                  KUL.tper & "stkcmas.a_id,  " & _
                  KUL.tper & "stkcmas.a_cari_id,  " & _
                  KUL.tfrm & "cari.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "stkcmas LEFT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tfrm & "cari ON  " & _
                  KUL.tper & "stkcmas.a_cari_id =  " & _
                  KUL.tfrm & "cari.a_id"
        Str_sql = Str_sql & " WHERE( " & _
                  KUL.tfrm & "cari.a_id Is NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then

            For i = 0 To dt.Rows.Count - 1
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")

                Call N_Text(TLOG, "Satış Faturası Cari Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                Str_sql = ""
                ' Detail rows share the header's a_tur and a_id and are deleted before the header.
                ' This leaves no detail keyed to a header that is gone.
                Str_sql = "DELETE FROM " & KUL.tper & "stkcdet"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"
                Call SQL_KOS(Str_sql)


                Str_sql = ""
                ' The header itself is removed last with the same key pair.
                Str_sql = "DELETE FROM " & KUL.tper & "stkcmas"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)
            Next

        End If


        Str_sql = ""
        ' Purchase invoice headers (stkgmas) go through the same check. Their detail rows in
        ' stkgdet are deleted before each header.
        Str_sql = "SELECT  " & _
                  KUL.tper & "stkgmas.a_tur,  " & _
                  KUL.tper & "stkgmas.a_id,  " & _
                  KUL.tper & "stkgmas.a_cari_id,  " & _
                  KUL.tfrm & "cari.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tper & "stkgmas LEFT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tfrm & "cari ON  " & _
                  KUL.tper & "stkgmas.a_cari_id =  " & _
                  KUL.tfrm & "cari.a_id"
        Str_sql = Str_sql & " WHERE( " & _
                  KUL.tfrm & "cari.a_id Is NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then

            For i = 0 To dt.Rows.Count - 1
                esa_id = NULN(dt, i, "a_id")
                tur_id = NULN(dt, i, "a_tur")
                Call N_Text(TLOG, "Alış Faturası Cari Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                Str_sql = ""
                Str_sql = "DELETE FROM " & KUL.tper & "stkgdet"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)

                Str_sql = ""
                Str_sql = "DELETE FROM " & KUL.tper & "stkgmas"
                Str_sql = Str_sql & " WHERE (a_tur = " & tur_id & ") AND (a_id = " & esa_id & ")"

                Call SQL_KOS(Str_sql)
            Next

        End If
        'stok 

        Str_sql = ""
        ' The right outer join keeps every sales detail row. stok.a_id comes back null when no
        ' stock card has that detail's a_stok_id.
        Str_sql = "SELECT " & _
                  KUL.tper & "stkcdet.a_tur,  " & _
                  KUL.tper & "stkcdet.a_id,  " & _
                  KUL.tper & "stkcdet.a_stok_id,  " & _
                  KUL.tfrm & "stok.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tfrm & "stok RIGHT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "stkcdet ON  " & _
                  KUL.tfrm & "stok.a_id =  " & _
                  KUL.tper & "stkcdet.a_stok_id"
        ' Details with a null a_stok_id are excluded here, so only details pointing at a stock id
        ' that has no card are handled.
        Str_sql = Str_sql & " WHERE( " & _
                  KUL.tfrm & "stok.a_id Is NULL) AND (" & _
                  KUL.tper & "stkcdet.a_stok_id IS NOT NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Only the stock id is used from each row. A placeholder card is created under
                ' that id, so the detail's link becomes valid again.
                esa_id = NULN(dt, i, "a_stok_id")
                Call N_Text(TLOG, "Satış Faturası Stok Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                Str_sql = ""
                ' Several detail rows can point to the same missing id. With two rows for stock
                ' 42, the first statement inserts the card and the EXISTS guard turns the second
                ' into a no-op.
                Str_sql = "IF NOT EXISTS (SELECT a_id FROM " & KUL.tfrm & "stok WHERE a_id = " & esa_id & ") INSERT INTO " & KUL.tfrm & "stok"
                Str_sql = Str_sql & " (a_id, a_adi, a_kod)"
                ' The placeholder gets the id itself as both name and code with an @ prefix: stock
                ' 42 gets a_adi and a_kod '@42'.
                Str_sql = Str_sql & " VALUES (" & esa_id & ", '@" & esa_id & "', '@" & esa_id & "')"
                Call SQL_KOS(Str_sql)
            Next
        End If


        Str_sql = ""
        ' Purchase details are checked after the sales pass has inserted its placeholders. A stock
        ' id already recreated there now joins and does not show up again.
        Str_sql = "SELECT " & _
                  KUL.tper & "stkgdet.a_tur,  " & _
                  KUL.tper & "stkgdet.a_id,  " & _
                  KUL.tper & "stkgdet.a_stok_id,  " & _
                  KUL.tfrm & "stok.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tfrm & "stok RIGHT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "stkgdet ON  " & _
                  KUL.tfrm & "stok.a_id =  " & _
                  KUL.tper & "stkgdet.a_stok_id"
        ' This filter only requires that the join find no stock card.
        Str_sql = Str_sql & " WHERE( " & _
                  KUL.tfrm & "stok.a_id Is NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                esa_id = NULN(dt, i, "a_stok_id")
                Call N_Text(TLOG, "Alış Faturası Stok Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                Str_sql = ""
                Str_sql = "INSERT INTO " & KUL.tfrm & "stok"
                Str_sql = Str_sql & " (a_id, a_adi, a_kod)"
                Str_sql = Str_sql & " VALUES (" & esa_id & ", '@" & esa_id & "', '@" & esa_id & "')"
                Call SQL_KOS(Str_sql)
            Next
        End If

        Str_sql = ""
        ' Stock movement details (stkhdet) get the same placeholder treatment, again after the
        ' earlier passes have inserted their cards.
        Str_sql = "SELECT " & _
                  KUL.tper & "stkhdet.a_tur,  " & _
                  KUL.tper & "stkhdet.a_id,  " & _
                  KUL.tper & "stkhdet.a_stok_id,  " & _
                  KUL.tfrm & "stok.a_id AS Expr1"
        Str_sql = Str_sql & " FROM  " & _
                  KUL.tfrm & "stok RIGHT OUTER JOIN"

        Str_sql = Str_sql & "  " & _
                  KUL.tper & "stkhdet ON  " & _
                  KUL.tfrm & "stok.a_id =  " & _
                  KUL.tper & "stkhdet.a_stok_id"
        Str_sql = Str_sql & " WHERE( " & _
                  KUL.tfrm & "stok.a_id Is NULL)"

        dt = SQL_TABLO(Str_sql)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                esa_id = NULN(dt, i, "a_stok_id")
                Call N_Text(TLOG, "Stok Faturası Hareket Tutarlılığı :: " & i & "/" & dt.Rows.Count)
                Str_sql = ""
                Str_sql = "INSERT INTO " & KUL.tfrm & "stok"
                Str_sql = Str_sql & " (a_id, a_adi, a_kod)"
                Str_sql = Str_sql & " VALUES (" & esa_id & ", '@" & esa_id & "', '@" & esa_id & "')"
                Call SQL_KOS(Str_sql)
            Next
        End If


        'Gün Sonlarında Çek/Senet Carili hareketin atılıp atılmadığına baktık...
        Str_sql = ""
        ' This runs after the cash deletes, so a movement removed above comes back here if its
        ' cheque/note line belongs to a bordro whose cari still exists. The inner join to cari
        ' skips bordros whose cari is gone. nakitgc.a_id is null only when no movement has the
        ' line's a_yertur/a_yerid.
        Str_sql = "SELECT " & _
                  KUL.tfrm & "bordrodetay.a_yertur, " & _
                  KUL.tfrm & "bordrodetay.a_yerid, " & _
                  KUL.tper & "nakitgc.a_cari_id, " & _
                  KUL.tfrm & "bordrodetay.a_portno, " & _
                  " " & KUL.tfrm & "bordrodetay.a_vadetar, " & _
                  KUL.tfrm & "bordrodetay.a_tanzimtar, " & _
                  KUL.tfrm & "bordrodetay.a_tutar, " & _
                  KUL.tfrm & "bordro.a_cariid, " & _
                  KUL.tfrm & "cari.a_kod, " & _
                  " " & KUL.tfrm & "cari.a_adi, " & _
                  KUL.tfrm & "bordro.a_tur, " & _
                  " " & KUL.tfrm & "bordrodetay.a_banka, " & _
                  " " & KUL.tfrm & "bordrodetay.a_sube "

        Str_sql = Str_sql & " FROM " & KUL.tfrm & "bordrodetay INNER JOIN"

        Str_sql = Str_sql & " " & KUL.tfrm & "bordro ON " & _
                  KUL.tfrm & "bordrodetay.a_tur = " & KUL.tfrm & "bordro.a_tur AND " & KUL.tfrm & "bordrodetay.a_masterid = " & KUL.tfrm & "bordro.a_id INNER JOIN"

        Str_sql = Str_sql & " " & KUL.tfrm & "cari ON " & KUL.tfrm & "bordro.a_cariid = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"

        Str_sql = Str_sql & " " & KUL.tper & "nakitgc ON " & KUL.tfrm & "bordrodetay.a_yertur = " & KUL.tper & "nakitgc.a_tur AND " & KUL.tfrm & "bordrodetay.a_yerid = " & KUL.tper & "nakitgc.a_id"

        Str_sql = Str_sql & " WHERE(" & KUL.tper & "nakitgc.a_id Is NULL)"

        dt_pr = SQL_TABLO(Str_sql)
        If dt_pr.Rows.Count > 0 Then
            For i = 0 To dt_pr.Rows.Count - 1
                Call N_Text(TLOG, "Çek/Senet Cari Dekont. :: " & i & "/" & dt_pr.Rows.Count)
                ' gc is the trimmed value VT_BILGI returns for the maxid table, a_id, a_gc and
                ' this line's a_yertur. It is stored as the new movement's a_gc.
                gc = Trim(VT_BILGI(KUL.tper & "maxid", "a_id", "a_gc", CDbl(NULN(dt_pr, i, "a_yertur"))))
                Str_sql = ""
                Str_sql = "INSERT INTO " & KUL.tper & "nakitgc ( " & _
                          "a_tur, a_id, a_gc, a_cari_id, a_islemno, a_belgeno, a_ref_id, a_tarih, " & _
                          "a_vtarih, a_ack, a_mebla, a_yer, a_yerid, a_yertur, a_tip, a_cuser, a_cdate, a_ctime, " & _
                          "a_muser, a_mdate, a_mtime )"
                ' INSERT ... SELECT with literal values and no FROM clause inserts exactly one row
                ' per bordro line.
                Str_sql = Str_sql & " SELECT "

                ' The new movement takes the line's a_yertur/a_yerid as its own a_tur/a_id. It
                ' also carries the bordro's existing cari id. On the next run the left join
                ' matches it, so the line is not inserted again.
                Str_sql = Str_sql & " " & NULN(dt_pr, i, "a_yertur") & " AS a_tur, "
                Str_sql = Str_sql & " " & NULN(dt_pr, i, "a_yerid") & " AS a_id, "
                Str_sql = Str_sql & " N'" & SqlMetinDegeri(gc) & "' AS a_gc, "
                Str_sql = Str_sql & " " & NULN(dt_pr, i, "a_cariid") & " AS a_cari_id, "
                ' Document and transaction numbers come from the loop index. The third line of a
                ' run gets 'ÇSB-2', and numbering starts again at 0 on each run.
                Str_sql = Str_sql & " N'ÇSB-" & i & "' AS a_islemno, "
                Str_sql = Str_sql & " N'ÇSB-" & i & "' AS a_belgeno, "
                Str_sql = Str_sql & " " & NULN(dt_pr, i, "a_cariid") & "  AS a_ref_id, "
                ' The issue date (a_tanzimtar) becomes a_tarih and the due date (a_vadetar)
                ' becomes a_vtarih. Each passes through TTAR.TR2UK and then SqlMetinDegeri before
                ' being quoted.
                Str_sql = Str_sql & " N'" & SqlMetinDegeri(TTAR.TR2UK(NULA(dt_pr, i, "a_tanzimtar"))) & "' AS a_tarih, "
                Str_sql = Str_sql & " N'" & SqlMetinDegeri(TTAR.TR2UK(NULA(dt_pr, i, "a_vadetar"))) & "' AS a_vtarih, "

                ' The description joins bordro type, due date, portfolio number, bank and branch,
                ' for example "ÇG-Vade:<due date>-Nosu:12/<bank>/<branch>". Only the assembled
                ' text is escaped.
                Str_sql = Str_sql & " N'" & SqlMetinDegeri(Trim(NULA(dt_pr, i, "a_tur")) & "-Vade:" & NULA(dt_pr, i, "a_vadetar") & "-Nosu:" & Trim(NULA(dt_pr, i, "a_portno")) & "/" & Trim(NULA(dt_pr, i, "a_banka")) & "/" & Trim(NULA(dt_pr, i, "a_sube"))) & "' AS a_ack, "


                ' The amount read by NULD is written without quotes as a numeric literal.
                Str_sql = Str_sql & " " & NULD(dt_pr, i, "a_tutar") & " AS a_mebla, "

                ' The bordro type chooses the a_yer label: "ÇG" gives 'ÇEK GİRİŞİ', "SÇC" gives
                ' 'SENET ÇIKIŞI', and any type outside the four listed gets 'ÇEK/SENET'.
                Select Case NULA(dt_pr, i, "a_tur")
                    Case "SG"
                        Str_sql = Str_sql & " N'SENET GİRİŞİ' AS a_yer, "
                    Case "SÇC"
                        Str_sql = Str_sql & " N'SENET ÇIKIŞI' AS a_yer, "
                    Case "ÇG"
                        Str_sql = Str_sql & " N'ÇEK GİRİŞİ' AS a_yer, "
                    Case "ÇÇC"
                        Str_sql = Str_sql & " N'ÇEK ÇIKIŞI' AS a_yer, "
                    Case Else
                        Str_sql = Str_sql & " N'ÇEK/SENET' AS a_yer, "
                End Select

                ' The new movement points to no further source, so its own a_yerid and a_yertur
                ' are 0.
                Str_sql = Str_sql & " " & 0 & " AS a_yerid, "
                Str_sql = Str_sql & " " & 0 & " AS a_yertur, "

                Str_sql = Str_sql & " N'" & "" & "' AS a_tip, "

                ' Creation and modification stamps are both the current user code and the current
                ' time. Date and time come from separate Date.Now calls.
                Str_sql = Str_sql & " N'" & SqlMetinDegeri(KUL.KOD) & "' AS a_cuser, "
                Str_sql = Str_sql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_cdate, "
                Str_sql = Str_sql & " N'" & Date.Now.ToShortTimeString & "' AS a_ctime, "

                Str_sql = Str_sql & " N'" & SqlMetinDegeri(KUL.KOD) & "' AS a_muser, "
                Str_sql = Str_sql & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString).ToString & "' AS a_mdate, "
                ' The statement ends with a semicolon after the last column alias and is then run
                ' by SQL_KOS.
                Str_sql = Str_sql & " N'" & Date.Now.ToShortTimeString & "' AS a_mtime;"

                Call SQL_KOS(Str_sql)
            Next
        End If

        ' Written to TextBox1 only after all passes have run. The per-row progress went to TLOG.
        Call N_TextEkle(TextBox1, "Kart/Fiş Bağlantıları Kontrol Edildi.")

    End Sub

    ''' <summary>
    ''' Prepares a text value for placing inside an N'...' SQL literal. Nothing becomes a
    ''' zero-length string, so callers can concatenate the result without a null check.
    ''' </summary>
    Private Shared Function SqlMetinDegeri(ByVal deger As String) As String
        If deger Is Nothing Then Return ""
        ' Each apostrophe is doubled, so a'b becomes a''b and the literal is not closed early.
        Return deger.Replace("'", "''")
    End Function

#End Region

End Class

' Fills a report form's grids for the date range in Ttextbox1 and Ttextbox2. Button2_Click runs
' separate queries for cash-box, bank and current-account movements from the nakitgc table, and
' totals each one into debit, credit and balance labels. It then binds two master-detail grids of
' purchase and sales documents from stkhmas. The quick-range buttons only rewrite the two date
' boxes and then call Button2.PerformClick, so all of that loading goes through one handler.
' Button9_Click separately lists every cash box with its balance before the start date, its
' movement inside the range and a combined total.
Imports eyaz.eyazdll4

Partial Public Class rapor_ykonsol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Queries and rebinds every grid and total on the form for the current date range. Each of the
    ''' three movement sections repeats one pattern: build the SQL, fetch it into a DataTable, bind
    ''' it, then sum Borc and Alacak row by row.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim str1 As String = ""
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim dt4 As New DataTable
        Dim dt5 As New DataTable
        Dim dt6 As New DataTable
        Dim dt7 As New DataTable
        Dim GenelBorc As Double = 0
        Dim GenelAlacak As Double = 0
        Dim GenelBakiye As Double = 0
        Dim CCX As Long = 0
        Genel_Durum()

        ' FARE is called with 1 here and with 0 as the handler's last step, so the two calls
        ' bracket all of the loading below.
        eyaz.eyazdll4.FARE(Me, 1)

        CekSenetYukle()


        str1 = ""
        ' Cash-box movements keep only a_tur 29, 30, 114 and 115. Each row is joined to its kasa
        ' record and to maxid for the type name shown as ISLEM. The inner joins drop any movement
        ' whose kasa or maxid row is missing.
        str1 = "SELECT TOP 100 PERCENT "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tarih ," & KUL.tper & "nakitgc.a_belgeno , " & KUL.tper & "nakitgc.a_islemno , " & KUL.tper & "nakitgc.a_mebla , " & KUL.tper & "nakitgc.a_ack , "
        ' Splits a_mebla by direction: a 'G' row puts the amount in Borc and 0 in Alacak, and a
        ' 'C' row does the reverse. Any other a_gc value matches neither branch, so both columns
        ' come back NULL.
        str1 = str1 & " Borc = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN " & KUL.tper & "nakitgc.a_mebla END,  "
        str1 = str1 & " Alacak = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN " & KUL.tper & "nakitgc.a_mebla WHEN 'G' THEN 0 END , "
        str1 = str1 & " " & KUL.tfrm & "kasa.a_kod, " & KUL.tfrm & "kasa.a_adi, " & KUL.tper & "maxid.a_adi AS ISLEM,"
        str1 = str1 & " " & KUL.tper & "nakitgc.a_yer, " & KUL.tper & "nakitgc.a_yerid, " & KUL.tper & "nakitgc.a_yertur, " & KUL.tper & "nakitgc.a_tur, " & KUL.tper & "nakitgc.a_id"
        str1 = str1 & " FROM " & KUL.tper & "nakitgc INNER JOIN "
        str1 = str1 & " " & KUL.tfrm & "kasa ON " & KUL.tper & "nakitgc.a_kasa_id = " & KUL.tfrm & "kasa.a_id INNER JOIN"
        str1 = str1 & " " & KUL.tper & "maxid ON " & KUL.tper & "nakitgc.a_tur = " & KUL.tper & "maxid.a_id"
        str1 = str1 & " WHERE ("
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur IN(29, 30, 114, 115) "
        str1 = str1 & ")"
        ' BETWEEN is inclusive at both ends, so movements dated exactly on the start or end date
        ' are included. SqlMetin doubles quotes so the date text cannot end the N'' literal early.
        str1 = str1 & " AND (" & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "')"
        ' Descending a_gc puts 'G' rows before 'C' rows on the same date, because G sorts after C.
        str1 = str1 & " ORDER BY " & KUL.tper & "nakitgc.a_tarih, " & KUL.tper & "nakitgc.a_gc DESC"

        dt1 = SQL_TABLO(str1, "Tablo", False, False, False)
        DG5.DataSource = dt1

        GenelBorc = 0
        GenelAlacak = 0
        GenelBakiye = 0
        ' Totals are taken from the fetched table rather than the grid. Example: rows G 100 and C
        ' 40 give Borc 100, Alacak 40 and a balance of 60 in Label14.
        For CCX = 0 To dt1.Rows.Count - 1
            GenelBorc = GenelBorc + NULD(dt1, CCX, "Borc")
            GenelAlacak = GenelAlacak + NULD(dt1, CCX, "Alacak")
        Next
        GenelBakiye = GenelBorc - GenelAlacak

        Label10.Text = Format(GenelBorc, "##,###.#0")
        Label12.Text = Format(GenelAlacak, "##,###.#0")
        Label14.Text = Format(GenelBakiye, "##,###.#0")

        Label61.Text = dt1.Rows.Count

        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        'BANKA HAREKETLERI DG6
        str1 = ""
        ' Bank movements use the same column layout as the cash query, but join banka through
        ' a_banka_id and keep a_tur 25 to 28, 65, 66 and 74. The OR chain acts as an IN list.
        str1 = "SELECT TOP 100 PERCENT "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tarih , " & KUL.tper & "nakitgc.a_belgeno , " & KUL.tper & "nakitgc.a_islemno , " & KUL.tper & "nakitgc.a_mebla , " & KUL.tper & "nakitgc.a_ack , "
        str1 = str1 & " Borc = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN " & KUL.tper & "nakitgc.a_mebla END,  "
        str1 = str1 & " Alacak = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN " & KUL.tper & "nakitgc.a_mebla WHEN 'G' THEN 0 END , "
        str1 = str1 & " " & KUL.tfrm & "banka.a_kod, " & KUL.tfrm & "banka.a_adi, " & KUL.tper & "maxid.a_adi AS ISLEM ,"
        str1 = str1 & " " & KUL.tper & "nakitgc.a_yer, " & KUL.tper & "nakitgc.a_yerid, " & KUL.tper & "nakitgc.a_yertur, " & KUL.tper & "nakitgc.a_tur, " & KUL.tper & "nakitgc.a_id"
        str1 = str1 & " FROM " & KUL.tper & "nakitgc INNER JOIN "
        str1 = str1 & " " & KUL.tfrm & "banka ON " & KUL.tper & "nakitgc.a_banka_id = " & KUL.tfrm & "banka.a_id INNER JOIN"
        str1 = str1 & " " & KUL.tper & "maxid ON " & KUL.tper & "nakitgc.a_tur = " & KUL.tper & "maxid.a_id"
        str1 = str1 & " WHERE ("
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 25 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 26 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 27 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 28 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 65 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 66 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 74 "
        str1 = str1 & ")"
        str1 = str1 & " AND (" & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "')"
        str1 = str1 & " ORDER BY " & KUL.tper & "nakitgc.a_tarih, " & KUL.tper & "nakitgc.a_gc DESC"

        dt2 = SQL_TABLO(str1, "Tablo", False, False, False)
        DG6.DataSource = dt2

        ' The running totals are reset before reuse; without this the bank figures would include
        ' the cash sums from the section above.
        GenelBorc = 0
        GenelAlacak = 0
        GenelBakiye = 0
        For CCX = 0 To dt2.Rows.Count - 1
            GenelBorc = GenelBorc + NULD(dt2, CCX, "Borc")
            GenelAlacak = GenelAlacak + NULD(dt2, CCX, "Alacak")
        Next
        GenelBakiye = GenelBorc - GenelAlacak

        Label20.Text = Format(GenelBorc, "##,###.#0")
        Label18.Text = Format(GenelAlacak, "##,###.#0")
        Label16.Text = Format(GenelBakiye, "##,###.#0")

        Label63.Text = dt2.Rows.Count

        'cari HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7
        'CARİ HAREKETLERI DG7

        str1 = ""
        ' Current-account movements keep only a_tur 23 and 24 and also require a_yer = 'CARI'. A
        ' type 23 or 24 row recorded with another a_yer is therefore excluded even if it has a
        ' cari link. Here a_tur and a_id come first in the column order.
        str1 = "SELECT TOP 100 PERCENT "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur, " & KUL.tper & "nakitgc.a_id ," & KUL.tper & "nakitgc.a_tarih , " & KUL.tper & "nakitgc.a_islemno ,"
        str1 = str1 & " " & KUL.tper & "nakitgc.a_belgeno , " & KUL.tper & "nakitgc.a_mebla , " & KUL.tper & "nakitgc.a_ack , "
        str1 = str1 & " Borc = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN " & KUL.tper & "nakitgc.a_mebla END,  "
        str1 = str1 & " Alacak = CASE " & KUL.tper & "nakitgc.a_gc WHEN 'C' THEN " & KUL.tper & "nakitgc.a_mebla WHEN 'G' THEN 0 END , "
        str1 = str1 & " " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tper & "maxid.a_adi AS ISLEM"
        str1 = str1 & " FROM " & KUL.tper & "nakitgc INNER JOIN "
        str1 = str1 & " " & KUL.tfrm & "cari ON " & KUL.tper & "nakitgc.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
        str1 = str1 & " " & KUL.tper & "maxid ON " & KUL.tper & "nakitgc.a_tur = " & KUL.tper & "maxid.a_id"
        str1 = str1 & " WHERE ("
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 23 OR "
        str1 = str1 & " " & KUL.tper & "nakitgc.a_tur = 24 "
        str1 = str1 & ")"
        str1 = str1 & " AND (" & KUL.tper & "nakitgc.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "')"
        str1 = str1 & " AND (" & KUL.tper & "nakitgc.a_yer = N'CARI')"
        str1 = str1 & " ORDER BY " & KUL.tper & "nakitgc.a_tarih, " & KUL.tper & "nakitgc.a_gc DESC"

        dt3 = SQL_TABLO(str1, "Tablo", False, False, False)
        DG7.DataSource = dt3

        GenelBorc = 0
        GenelAlacak = 0
        GenelBakiye = 0
        For CCX = 0 To dt3.Rows.Count - 1
            GenelBorc = GenelBorc + NULD(dt3, CCX, "Borc")
            GenelAlacak = GenelAlacak + NULD(dt3, CCX, "Alacak")
        Next
        GenelBakiye = GenelBorc - GenelAlacak

        Label26.Text = Format(GenelBorc, "##,###.#0")
        Label24.Text = Format(GenelAlacak, "##,###.#0")
        Label22.Text = Format(GenelBakiye, "##,###.#0")

        Label65.Text = dt3.Rows.Count

        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        'EVRAKLAR
        Dim sTBLX(2) As String

        Dim Dtblx As New DataSet
        ' ALIŞ FATURALARI
        ' ALIŞ FATURALARI
        ' ALIŞ FATURALARI
        ' ALIŞ FATURALARI

        sTBLX(1) = ""
        ' Purchase side: documents whose maxid type has a_deger = 1, grouped by type into a count
        ' and sums of a_isktop, a_kdvtop, a_otvtop and a_tuttop. This query in element 1 becomes
        ' the master level, and the per-document query in element 2 becomes its detail.
        sTBLX(1) = "SELECT maxid.a_adi, stkhmas.a_tur, COUNT(1) AS ADET, SUM(stkhmas.a_isktop) AS ISKONTO, SUM(stkhmas.a_kdvtop) AS KDV, SUM(stkhmas.a_otvtop) AS OTV, SUM(stkhmas.a_tuttop) AS TUTAR"
        sTBLX(1) = sTBLX(1) & " FROM "
        sTBLX(1) = sTBLX(1) & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        sTBLX(1) = sTBLX(1) & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id"
        sTBLX(1) = sTBLX(1) & " WHERE (stkhmas.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "') AND (maxid.a_deger = 1)"
        sTBLX(1) = sTBLX(1) & " GROUP BY maxid.a_adi, stkhmas.a_tur"


        sTBLX(2) = ""
        ' Detail rows for the same filter, one per document. The cari and sube joins are LEFT
        ' OUTER, so a document with no matching current account or branch still appears with those
        ' name columns NULL; only the maxid join can drop rows.
        sTBLX(2) = "SELECT "
        sTBLX(2) = sTBLX(2) & " Sube.a_adi As Sube_Adi, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_tur As Evrak_Tur, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_id As Evrak_Id, "
        sTBLX(2) = sTBLX(2) & " maxid.a_adi As Evrak_Adi, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_tarih As Tarih, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_kod As Islem_No, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_bno As Belge_No, "
        sTBLX(2) = sTBLX(2) & " cari.a_kod AS Cari_Kodu, "
        sTBLX(2) = sTBLX(2) & " cari.a_adi AS Cari_Adi, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_isktop As Iskonto_Toplami, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_kdvtop As Kdv_Toplami, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_otvtop as Otv_Toplami, "
        sTBLX(2) = sTBLX(2) & " stkhmas.a_tuttop as Tutar_Toplami "

        sTBLX(2) = sTBLX(2) & " FROM "
        sTBLX(2) = sTBLX(2) & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        sTBLX(2) = sTBLX(2) & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id LEFT OUTER JOIN"
        sTBLX(2) = sTBLX(2) & " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id LEFT OUTER JOIN"
        sTBLX(2) = sTBLX(2) & " " & KUL.tfrm & "sube AS Sube ON stkhmas.a_sube_id = Sube.a_id"
        sTBLX(2) = sTBLX(2) & " WHERE     (stkhmas.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "') AND (maxid.a_deger = 1)"

        ' The array overload returns a DataSet, and the code below expects it to hold tables named
        ' T1 and T2 for the summary and detail queries.
        Dtblx = SQL_TABLO(sTBLX, False)


        ' Links each summary row to its documents by matching a_tur to Evrak_Tur. If adding the
        ' relation throws, the error text is shown and loading carries on without that relation.
        Try
            Dtblx.Relations.Add("Evraklar", Dtblx.Tables("T1").Columns("a_tur"), Dtblx.Tables("T2").Columns("Evrak_Tur"))
        Catch ex As Exception
            MKUTU(ex.ToString & "  hata", "T", "Uyarı")
        End Try
        ' Both views are registered with the grid. The level-tree node is keyed by the relation
        ' name Evraklar, which is how the grid finds child rows for DG8_YAVRU's view, so the two
        ' names must stay identical.
        DG8.GridControl1.MainView = DG8.GridView1
        DG8.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {DG8.GridView1, DG8_YAVRU.GridView1})

        DG8.GridControl1.LevelTree.Nodes.Add("Evraklar", DG8_YAVRU.GridView1)
        ' Only the master table is bound; detail rows are reached through the relation.
        DG8.DataSource = Dtblx.Tables("T1")

        Personel_Hareket()

        ' SATIŞ FATURALARI
        ' SATIŞ FATURALARI
        ' SATIŞ FATURALARI
        ' SATIŞ FATURALARI

        Dim sTBLY(2) As String

        Dim Dtbly As New DataSet


        sTBLY(1) = ""
        ' The sales side repeats the purchase block with a_deger = -1. It uses its own DataSet, so
        ' the two relations can both be named Evraklar, since relation names only need to be
        ' unique within one DataSet.
        sTBLY(1) = "SELECT maxid.a_adi, stkhmas.a_tur, COUNT(1) AS ADET, SUM(stkhmas.a_isktop) AS ISKONTO, SUM(stkhmas.a_kdvtop) AS KDV, SUM(stkhmas.a_otvtop) AS OTV, SUM(stkhmas.a_tuttop) AS TUTAR"
        sTBLY(1) = sTBLY(1) & " FROM "
        sTBLY(1) = sTBLY(1) & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        sTBLY(1) = sTBLY(1) & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id"
        sTBLY(1) = sTBLY(1) & " WHERE (stkhmas.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "') AND (maxid.a_deger = -1)"
        sTBLY(1) = sTBLY(1) & " GROUP BY maxid.a_adi, stkhmas.a_tur"


        sTBLY(2) = ""
        sTBLY(2) = "SELECT "
        sTBLY(2) = sTBLY(2) & " Sube.a_adi as Sube_Adi , "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_tur As Evrak_Tur, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_id As Evrak_Id, "
        sTBLY(2) = sTBLY(2) & " maxid.a_adi As Evrak_Adi, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_tarih As Tarih, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_kod As Islem_No, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_bno As Belge_No, "
        sTBLY(2) = sTBLY(2) & " cari.a_kod AS Cari_Kodu, "
        sTBLY(2) = sTBLY(2) & " cari.a_adi AS Cari_Adi, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_isktop As Iskonto_Toplami, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_kdvtop As Kdv_Toplami, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_otvtop as Otv_Toplami, "
        sTBLY(2) = sTBLY(2) & " stkhmas.a_tuttop as Tutar_Toplami "

        sTBLY(2) = sTBLY(2) & " FROM "
        sTBLY(2) = sTBLY(2) & " " & KUL.tper & "stkhmas AS stkhmas INNER JOIN"
        sTBLY(2) = sTBLY(2) & " " & KUL.tper & "maxid AS maxid ON stkhmas.a_tur = maxid.a_id LEFT OUTER JOIN"
        sTBLY(2) = sTBLY(2) & " " & KUL.tfrm & "cari AS cari ON stkhmas.a_cari_id = cari.a_id LEFT OUTER JOIN "
        sTBLY(2) = sTBLY(2) & " " & KUL.tfrm & "sube AS Sube ON stkhmas.a_sube_id = Sube.a_id"
        sTBLY(2) = sTBLY(2) & " WHERE     (stkhmas.a_tarih BETWEEN N'" & SqlMetin(Ttextbox1.TarihUk) & "' AND N'" & SqlMetin(Ttextbox2.TarihUk) & "') AND (maxid.a_deger = -1)"

        Dtbly = SQL_TABLO(sTBLY, False)

        Try
            Dtbly.Relations.Add("Evraklar", Dtbly.Tables("T1").Columns("a_tur"), Dtbly.Tables("T2").Columns("Evrak_Tur"))

        Catch ex As Exception
            MKUTU(ex.ToString & "  hata", "T", "Uyarı")
        End Try


        ' Same grid wiring as DG8, with DG10_YAVRU supplying the detail view.
        DG10.GridControl1.MainView = DG10.GridView1
        DG10.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {DG10.GridView1, DG10_YAVRU.GridView1})

        DG10.GridControl1.LevelTree.Nodes.Add("Evraklar", DG10_YAVRU.GridView1)
        DG10.DataSource = Dtbly.Tables("T1")

        eyaz.eyazdll4.FARE(Me, 0)


    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Each quick-range button sets the start to the date TTAR.TARIH returns minus a fixed
        ' interval, sets the end to that date, and reruns Button2. Here the start is seven days
        ' back, so day 15 of a month gives day 8.
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Day, -7, CDate(TTAR.TARIH()))
        Ttextbox2.TextBox1.Text = TTAR.TARIH()

        Button2.PerformClick()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' DateAdd by months clamps to the target month's last day, so one month back from the 31st
        ' lands on the 30th when the previous month has 30 days.
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Month, -1, CDate(TTAR.TARIH()))
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Button2.PerformClick()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Three months back, with the same month-end clamping as the one-month button.
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Month, -3, CDate(TTAR.TARIH()))
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Button2.PerformClick()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Six months back; the end date again comes from TTAR.TARIH.
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Month, -6, CDate(TTAR.TARIH()))
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Button2.PerformClick()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' One year back; from 29 February this lands on 28 February.
        Ttextbox1.TextBox1.Text = DateAdd(DateInterval.Year, -1, CDate(TTAR.TARIH()))
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Button2.PerformClick()

    End Sub

    ''' <summary>
    ''' Builds a per-cash-box balance table. For each kasa row it runs four SUM queries on nakitgc,
    ''' two before the start date and two inside the range. It writes the results into the
    ''' placeholder columns and accumulates a grand total in FEVIZBAKIYE.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim str1 As String = ""
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable
        Dim dt3 As New DataTable
        Dim double1 As Double = 0
        Dim double2 As Double = 0
        Dim double3 As Double = 0
        Dim FEVIZBAKIYE As Double = 0
        Dim YSAY As Integer = 0

        str1 = ""
        ' The 0.0 literals create numeric columns in the fetched table, so SetRowCellValue below
        ' has cells to write the computed sums into.
        str1 = "SELECT a_id, a_kod, a_adi, " &
               "0.0 As a_dtah, 0.0 As a_dode, 0.0 As a_dkal, " &
               "0.0 As a_tah, 0.0 As a_ode, 0.0 As a_kal, " &
               "0.0 As a_top "
        str1 = str1 & " FROM " & KUL.tfrm & "kasa"
        str1 = str1 & " ORDER BY a_kod "

        dt1 = SQL_TABLO(str1, "T", False, True, False)
        DGV1.DataSource = dt1

        ' The loop walks grid rows by index and reads each kasa's a_id from the grid, so it relies
        ' on the grid showing rows in dt1's order.
        For YSAY = 0 To DGV1.Rows.Count - 1
            str1 = ""
            str1 = "SELECT SUM(a_mebla) AS ALACAK"
            str1 = str1 & " FROM " & KUL.tper & "nakitgc"
            ' a_tarih < start date means movements on the start day itself go into the in-range
            ' sums below, not into the carried-over balance. The date comes from the TextBox1 text
            ' converted by TR2UK, not from TarihUk as in Button2.
            str1 = str1 & " WHERE (a_kasa_id = " & NULN(DGV1, YSAY, "a_id") & ") AND (a_tarih < N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "') AND (a_gc = N'C')"
            dt2 = SQL_TABLO(str1, "T", False, False, False)
            ' When a kasa has no earlier movements, SUM still returns one row holding NULL, and
            ' that row is read through NULD.
            double1 = NULD(dt2, 0, "ALACAK")

            str1 = ""
            str1 = "SELECT SUM(a_mebla) AS BORC"
            str1 = str1 & " FROM " & KUL.tper & "nakitgc"
            str1 = str1 & " WHERE (a_kasa_id = " & NULN(DGV1, YSAY, "a_id") & ") AND (a_tarih < N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "') AND (a_gc = N'G')"
            dt2 = SQL_TABLO(str1, "T", False, False, False)
            double2 = NULD(dt2, 0, "BORC")

            ' The carried-over balance is the G total minus the C total, the same sign rule as
            ' Borc minus Alacak in Button2.
            double3 = double2 - double1
            DGV1.GridView1.SetRowCellValue(YSAY, "a_dtah", double2)
            DGV1.GridView1.SetRowCellValue(YSAY, "a_dode", double1)
            DGV1.GridView1.SetRowCellValue(YSAY, "a_dkal", double3)

            str1 = ""
            str1 = "SELECT SUM(a_mebla) AS ALACAK"
            str1 = str1 & " FROM " & KUL.tper & "nakitgc"
            ' BETWEEN includes both the start and the end date, matching the range used by
            ' Button2's queries.
            str1 = str1 & " WHERE (a_kasa_id = " & NULN(DGV1, YSAY, "a_id") & ") AND (a_tarih between N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "') AND (a_gc = N'C')"
            dt2 = SQL_TABLO(str1, "T", False, False, False)
            double1 = NULD(dt2, 0, "ALACAK")

            str1 = ""
            str1 = "SELECT SUM(a_mebla) AS BORC"
            str1 = str1 & " FROM " & KUL.tper & "nakitgc"
            str1 = str1 & " WHERE (a_kasa_id = " & NULN(DGV1, YSAY, "a_id") & ") AND (a_tarih between N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text)) & "' and N'" & SqlMetin(eyaz.eyazdll4.TTAR.TR2UK(Ttextbox2.TextBox1.Text)) & "') AND (a_gc = N'G')"
            dt2 = SQL_TABLO(str1, "T", False, False, False)
            double2 = NULD(dt2, 0, "BORC")

            double3 = double2 - double1
            DGV1.GridView1.SetRowCellValue(YSAY, "a_tah", double2)
            DGV1.GridView1.SetRowCellValue(YSAY, "a_ode", double1)
            DGV1.GridView1.SetRowCellValue(YSAY, "a_kal", double3)
            ' a_top adds the carried-over and in-range balances read back from the grid. Example:
            ' earlier G 500 and C 200 give a_dkal 300; in range G 100 and C 150 give a_kal -50;
            ' a_top is 250, and that 250 is added to FEVIZBAKIYE.
            double3 = DGV1.Item("a_dkal", YSAY).Value + DGV1.Item("a_kal", YSAY).Value
            DGV1.GridView1.SetRowCellValue(YSAY, "a_top", double3)
            FEVIZBAKIYE = FEVIZBAKIYE + double3
        Next
        ' Label77 shows the sum of a_top over all cash boxes listed in the grid.
        Label77.Text = Format(FEVIZBAKIYE, "##,###.#0")
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside an N'' literal; a text holding one
    ''' quote comes back with two. It does nothing else, so callers still wrap the result in the
    ''' quotes themselves.
    ''' </summary>
    Private Function SqlMetin(ByVal deger As String) As String
        Return Replace(deger, "'", "''")
    End Function
End Class

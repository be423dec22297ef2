' Form that lists order detail rows for one stock item chosen in the HL_LISTE3 control, filling
' two grids. The Load handler defines the grid columns, and their field names must match the
' column aliases in the queries built by Button2. Button2 reads the chosen item's id from
' HL_LISTE3.T_Kod.Tag and runs two queries over the same joins. DG1 gets rows with a_tur 34 and
' DG2 gets rows with a_tur 33. The three radio buttons re-run that search through PerformClick,
' which narrows the rows by remaining quantity.
Imports System.Windows.Forms
Imports System.Data
Public Class SIPARIS_BUL
    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        ' Disposing the form closes it and releases its controls.
        Me.Dispose()
    End Sub

    Private Sub SIPARIS_BUL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The header label is looked up through Sozlukde_Bul using the current L_LISAN value.
        HL_LISTE3.T_BASLIK.Text = eyaz.eyazdll4.Sozlukde_Bul("Stok Kodu", eyaz.eyazdll4.L_LISAN)
        HL_LISTE3.T_BASLIK.Tag = "STOK_Y"
        ' Hands Button2 to the picker control, so the picker can reach the same search the button
        ' runs.
        HL_LISTE3.T_ENT_GIT = Button2
        Dim ssip As New eyaz.eyazdll4.IZGARA
        ' The name "SIPVER" is passed again to SQL_TABLO when DG1 is filled, so the two uses
        ' should stay the same.
        ssip.Yeni("SIPVER", 15)
        ' Each field name here, such as "tarih" or "kalan", matches an AS alias in the Button2
        ' query. Renaming one side without the other leaves that grid column unbound.
        ssip.Kolon_Ekle("Sip.Tar", "tarih", 70, "", "", 0, True)
        ssip.Kolon_Ekle("Stok Kodu", "skod", 60, "", "", 0, True)
        ssip.Kolon_Ekle("Stok Adı", "sadi", 60, "", "", 0, True)
        ssip.Kolon_Ekle("Miktar", "miktar", 60, "0", "", 1, True)
        ssip.Kolon_Ekle("Kapanan", "kapanan", 60, "0", "", 1, True)
        ssip.Kolon_Ekle("Kalan", "kalan", 60, "0", "", 1, True)
        ssip.Kolon_Ekle("Cari Kodu", "ckod", 60, "", "", 0, True)
        ssip.Kolon_Ekle("Cari Adı", "cadi", 120, "", "", 0, True)
        ssip.Kolon_Ekle("Yazar", "yazar", 60, "", "", 0, True)
        ssip.Kolon_Ekle("Yayın Evi", "yayinevi", 60, "", "", 0, True)
        ssip.Kolon_Ekle("Açıklama", "a_ack", 60, "", "", 0, True)
        ssip.Yukle(DG1, True, "Verilen Siparişler Listesi", True)

        Dim sal As New eyaz.eyazdll4.IZGARA
        ' This grid mirrors the DG1 layout column for column, and its name "SIPAL" is reused when
        ' DG2 is filled.
        sal.Yeni("SIPAL", 15)
        sal.Kolon_Ekle("Sip.Tar", "tarih", 70, "", "", 0, True)
        sal.Kolon_Ekle("Stok Kodu", "skod", 60, "", "", 0, True)
        sal.Kolon_Ekle("Stok Adı", "sadi", 60, "", "", 0, True)
        sal.Kolon_Ekle("Miktar", "miktar", 60, "0", "", 1, True)
        sal.Kolon_Ekle("Kapanan", "kapanan", 60, "0", "", 1, True)
        sal.Kolon_Ekle("Kalan", "kalan", 60, "0", "", 1, True)
        sal.Kolon_Ekle("Cari Kodu", "ckod", 60, "", "", 0, True)
        sal.Kolon_Ekle("Cari Adı", "cadi", 120, "", "", 0, True)
        sal.Kolon_Ekle("Yazar", "yazar", 60, "", "", 0, True)
        sal.Kolon_Ekle("Yayın Evi", "yayinevi", 60, "", "", 0, True)
        sal.Kolon_Ekle("Açıklama", "a_ack", 60, "", "", 0, True)
        sal.Yukle(DG2, True, "Alınan Siparişler Listesi", True)

        ' Places the form at the top-left corner of the screen.
        Me.Location = New Point(0, 0)
        eyaz.eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim IQ As String
        Dim dttbl As New DataTable
        ' Val turns a tag that is non-numeric or zero into 0, so the search stops with a warning
        ' until a stock item has been picked.
        If Val(HL_LISTE3.T_Kod.Tag) = 0 Then
            eyaz.eyazdll4.SORU("Uyarı", "Stok Seçilmemiş", "T")
            HL_LISTE3.Focus()

            Exit Sub
        End If

        IQ = ""
        ' The kalan column is computed in SQL as a_mik minus a_kapamik. For example, a_mik 10 with
        ' a_kapamik 4 gives kalan 6.
        IQ = "SELECT " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih AS tarih, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod AS skod, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi AS sadi, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik AS miktar, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kapanan, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kalan, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_kod AS ckod, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_adi AS cadi, " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_adi AS yazar, " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_ack "
        ' The KUL.tper and KUL.tfrm values are prefixed onto every table name, so each table
        ' reference must carry the same prefix as its join partner.
        IQ = IQ & " FROM         " & eyaz.eyazdll4.KUL.tper & "sipdet INNER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id INNER JOIN"
        ' The INNER JOINs on stok and cari drop order rows that have no matching stock or cari
        ' record. The LEFT OUTER JOINs on yayinevi and yazar keep rows with no author or
        ' publisher, and those columns come back null.
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "cari ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_cari_id = " & eyaz.eyazdll4.KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "yayinevi ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yayinevi = " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "yazar ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yazar = " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_id"
        IQ = IQ & " WHERE  (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur = " & 34 & ") "
        ' RadioButton5 keeps rows with something still open, and RadioButton4 keeps rows that are
        ' fully closed. For example, 10 ordered with 4 closed passes only the first filter, while
        ' 10 with 10 closed passes only the second. With RadioButton3 no remaining-quantity filter
        ' is added.
        If RadioButton5.Checked Then
            IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik > 0) "
        End If
        If RadioButton4.Checked Then
            IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik = 0) "
        End If
        If RadioButton3.Checked Then
        End If
        ' Because the id goes through Val, only numeric text is placed into the query.
        IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & Val(HL_LISTE3.T_Kod.Tag) & ") "
        IQ = IQ & " ORDER BY " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih"
        dttbl = eyaz.eyazdll4.SQL_TABLO(IQ, "SIPVER", False, False, False)
        ' Each search replaces the grid's DataSource with a fresh table.
        DG1.DataSource() = dttbl


        IQ = ""
        ' This query repeats the one above except for a_tur 33, and its result goes to DG2. The
        ' two query blocks must be edited together to keep both grids alike.
        IQ = "SELECT " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih AS tarih, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_kod AS skod, " & eyaz.eyazdll4.KUL.tfrm & "stok.a_adi AS sadi, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik AS miktar, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kapanan, " & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik AS kalan, " & eyaz.eyazdll4.KUL.tfrm & "cari.a_kod AS ckod, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "cari.a_adi AS cadi, " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_adi AS yazar, " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tper & "sipdet.a_ack "
        IQ = IQ & " FROM         " & eyaz.eyazdll4.KUL.tper & "sipdet INNER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "stok ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & eyaz.eyazdll4.KUL.tfrm & "stok.a_id INNER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "cari ON " & eyaz.eyazdll4.KUL.tper & "sipdet.a_cari_id = " & eyaz.eyazdll4.KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "yayinevi ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yayinevi = " & eyaz.eyazdll4.KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        IQ = IQ & " " & eyaz.eyazdll4.KUL.tfrm & "yazar ON " & eyaz.eyazdll4.KUL.tfrm & "stok.a_yazar = " & eyaz.eyazdll4.KUL.tfrm & "yazar.a_id"
        IQ = IQ & " WHERE  (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_tur = " & 33 & ") "
        If RadioButton5.Checked Then
            IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik > 0) "
        End If
        If RadioButton4.Checked Then
            IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_mik - " & eyaz.eyazdll4.KUL.tper & "sipdet.a_kapamik = 0) "
        End If
        If RadioButton3.Checked Then
        End If
        IQ = IQ & " AND (" & eyaz.eyazdll4.KUL.tper & "sipdet.a_stok_id = " & Val(HL_LISTE3.T_Kod.Tag) & ") "
        IQ = IQ & " ORDER BY " & eyaz.eyazdll4.KUL.tper & "sipdet.a_tarih"
        dttbl = eyaz.eyazdll4.SQL_TABLO(IQ, "SIPAL", False, False, False)
        DG2.DataSource() = dttbl


    End Sub

    ''' <summary>
    ''' Each radio button re-runs the whole search, so changing the filter refreshes both grids at
    ''' once, or shows the missing-stock warning.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Button2.PerformClick()
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Button2.PerformClick()
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Button2.PerformClick()
    End Sub

    Private Sub HL_LISTE3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles HL_LISTE3.Load

    End Sub
End Class

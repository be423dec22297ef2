' Shows saved conversation records for a date range and a set of selected users. Load puts today's
' date (TTAR.TARIH) in both date boxes, defines the grid columns and fills the multi-select user
' list with an extra id 0 entry. Button2 runs a short query into XGrid2. Button1 runs a wide query
' that adds every customer column and passes the table to FR_Goster to show r_cari_gorusme.frx.
' Both queries use the same WHERE clause, built from the CbM_Sube selection and the two dates
' after SqlMetin escapes them, so a change to one filter must also be made in the other.
Imports eyaz.eyazdll4
Imports eyaz
Public Class rapor_cari_gorusme
    Private Sub rapor_cari_gorusme_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        Dim TBL As New DataTable
        Dim ID As Long = 0

        ' Both boxes start on the same date, so a first click covers that one day only, from its
        ' midnight up to the next day's midnight.
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih2.TextBox1.Text = TTAR.TARIH
        ' Each ENT_GIT points at the control that follows it, forming the chain TbTarih1,
        ' TbTarih2, Button2.
        TbTarih1.ENT_GIT = TbTarih2
        TbTarih2.ENT_GIT = Button2
        Dim dataFont As New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Bold)

        ' The fourth argument of each column (USERID, GORID, CARIID, USERAD, CARIAD, TAR, NOTU)
        ' matches an alias in Button2's SELECT. If you rename an alias there, rename it here too,
        ' or that column gets no data from the bound table.
        XGrid2.X_Kolon_Ekle("T", 0, "USERID", "USERID", 150, 150, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 1, "GORID", "GORID", 150, 150, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 2, "CARIID", "CARIID", 150, 150, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 3, "Kullanıcı Adı", "USERAD", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 4, "MÜşteri Adı", "CARIAD", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 5, "Tarih", "TAR", 80, 80, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Kolon_Ekle("T", 6, "Not", "NOTU", 200, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, dataFont)
        XGrid2.X_Tasarim_Yukle()

        ' Rows.Add(0, "Hiçbiri") relies on the column order a_id, a_adi set by this SELECT. The
        ' added id 0 is the value that ISNULL(Kullanici.a_id, 0) gives in both queries, so ticking
        ' it picks the conversations whose user id finds no row in tbl_user.
        SQL = "SELECT  a_id, a_adi FROM tbl_user"
        TBL = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)
        TBL.Rows.Add(0, "Hiçbiri")
        CbM_Sube.Ekle_Data(TBL, "a_id", "a_adi", True)
    End Sub
    ''' <summary>
    ''' The INNER JOIN to the customer table drops any conversation whose a_cari_id has no matching
    ''' customer row. Button1 uses a LEFT OUTER JOIN instead, so the printed report can hold rows
    ''' that this grid does not show.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        SQL = ""

        SQL = " SELECT Kullanici.a_adi AS USERAD,Kullanici.a_id AS USERID, "
        SQL = SQL & " Telgor.a_tarih AS TAR, "
        SQL = SQL & " Telgor.a_not AS NOTU, "
        SQL = SQL & " Telgor.a_id AS GORID, "
        ' KUL.tfrm is put in front of the table names "cari" and "cari_telgor", so the query reads
        ' whichever tables that prefix selects. The customer table has no alias, so the full
        ' prefixed name must also qualify each of its columns.
        SQL = SQL & " " & KUL.tfrm & "cari.a_adi AS CARIAD, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_id AS CARIID "

        SQL = SQL & " FROM " & KUL.tfrm & "cari_telgor AS Telgor INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "cari ON Telgor.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        SQL = SQL & " tbl_user AS Kullanici ON Telgor.a_kul_id = Kullanici.a_id"
        ' The user filter sits in WHERE on the outer-joined user table; conversations with no
        ' matching user row count as id 0, the added 'none' entry, here and in the report.
        SQL = SQL & " WHERE  (ISNULL(Kullanici.a_id, 0) IN (" & CbM_Sube.X_Secilenler("ID") & ")) "
        ' For 01.03 to 05.03 the range runs from 01.03 00:00:00 up to, but not including,
        ' 06.03 00:00:00, so every time on the last day falls inside it.
        SQL = SQL & " AND (Telgor.a_tarih >= '" & SqlMetin(TbTarih1.TarihUk()) & " 00:00:00' AND Telgor.a_tarih < DATEADD(DAY, 1, '" & SqlMetin(TbTarih2.TarihUk) & " 00:00:00'))"

        ' Each click gives the grid a new table in place of the last result. Rows from an earlier
        ' date range or user choice are not kept.
        TBL = SQL_TABLO(SQL, "T", False, False, False)
        XGrid2.DataSource = TBL
    End Sub
    ''' <summary>
    ''' Dispose closes this form and frees its controls, so the form cannot be used again after
    ''' this.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Each single quote becomes two, so the value can sit inside a T-SQL string literal. For
    ''' example, O'Neil becomes O''Neil. Both date strings pass through here before they are put
    ''' into the query text.
    ''' </summary>
    Private Shared Function SqlMetin(ByVal deger As String) As String
        Return Convert.ToString(deger).Replace("'", "''")
    End Function

    ''' <summary>
    ''' The table returned here has two columns named a_id, one from the conversation table and one
    ''' from the customer table. It also renames both a_adi columns, to kullaniciAd and cariAd.
    ''' Changing any of these names changes the column names that the report receives.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim SQL As String = ""
        Dim TBL As New DataTable
        SQL = ""

        SQL = " SELECT Kullanici.a_adi as kullaniciAd, Telgor.a_id, Telgor.a_tarih, Telgor.a_not, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_id, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kod, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_adi as cariAd, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_aadi, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ilgili, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_unvan1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_unvan2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fadres1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fadres2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fadres3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ftel, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ffax, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fgsm, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fsehir, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_femail, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fweb, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sadres1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sadres2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sadres3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_stel, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sfax, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sgsm, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ssehir, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_semail, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sweb, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_vn, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_vd, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_htur, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_hgrp, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_risklim, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_risk, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_iskmeb, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_iskoran, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ack, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_barkod, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_cuser, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_cdate, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ctime, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_muser, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_mdate, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_mtime, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_abakiye, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_bbakiye, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_bakiye, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_bakiyetur, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_bloke, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ack2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_grup1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_grup2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_grup3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_issicno, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_issicaltar, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_hpid, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_hpidsat, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_vguna, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_vguns, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_puan, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fistel1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fistel2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fgsm2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_perid, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_dborc, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_dalacak, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_seviye, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sevnot, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_dborcvadetar, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_dalacakvadetar, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ayvadeor, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_akpas, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_tck, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_adi, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_tlf, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_gsm, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_adr1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_adr2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_adr3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_baba, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_ana, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_dyer, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef1_dtar, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_tck, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_adi, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_tlf, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_gsm, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_adr1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_adr2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_adr3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_baba, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_ana, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_dyer, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_kef2_dtar, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_aonk, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_aon, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_son, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sonk, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ogrup1, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ogrup2, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ogrup3, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_ogrup4, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fpkod, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_fulke, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_spkod, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_sulke, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_resim, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_mahid, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_crisklim, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_crisk, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_srisklim, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_srisk, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_subeid, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_hpiduv, "
        SQL = SQL & " " & KUL.tfrm & "cari.a_hpidsatuv"

        ' Unlike Button2, the customer table is outer-joined here. A conversation with no customer
        ' row still appears, and all its customer columns are null.
        SQL = SQL & " FROM " & KUL.tfrm & "cari_telgor AS Telgor LEFT OUTER JOIN"
        SQL = SQL & " " & KUL.tfrm & "cari ON Telgor.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        SQL = SQL & " tbl_user AS Kullanici ON Telgor.a_kul_id = Kullanici.a_id"
        ' This is the same user filter and the same half-open date range as in Button2, just
        ' written on one line. The two must be changed together, or the grid and the report will
        ' show different rows.
        SQL = SQL & " WHERE  (ISNULL(Kullanici.a_id, 0) IN (" & CbM_Sube.X_Secilenler("ID") & ")) AND (Telgor.a_tarih >= '" & SqlMetin(TbTarih1.TarihUk()) & " 00:00:00' AND Telgor.a_tarih < DATEADD(DAY, 1, '" & SqlMetin(TbTarih2.TarihUk) & " 00:00:00'))"

        ' The query runs in full before the report form is created, so an error in the SQL stops
        ' this handler before any report window opens.
        TBL = SQL_TABLO(SQL, "VERI", True, True, True)

        ' Show returns at once because the viewer is modeless. So FARE(Me, 0) runs as soon as the
        ' viewer has opened, not when it is closed.
        FARE(Me, 1)
        Dim bForm As New FR_Goster
        ' The viewer gets the filled table through R_VERI, the report file name through R_DOSYA,
        ' an empty R_SQL, and "DATA" in R_TUR.
        bForm.R_TUR = "DATA"
        bForm.R_DOSYA = "r_cari_gorusme.frx"
        bForm.R_VERI = TBL
        bForm.R_SQL = ""
        ' Setting MdiParent makes the viewer a child window of F_ANA. F_ANA must be an MDI
        ' container for this assignment to succeed.
        bForm.MdiParent = F_ANA
        bForm.Show()
        FARE(Me, 0)
    End Sub
End Class

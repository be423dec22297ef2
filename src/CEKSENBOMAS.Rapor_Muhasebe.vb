' Runs the menu, grid and button handlers for one csbmas header record, whose id is read from
' VAL(KKON.Tag) by every handler that touches the database. Two print handlers build joined SQL
' over the header, its csbdet detail rows and their cskart cards, and pass the resulting
' DataTables to FR_Goster with a report file chosen by FTUR.Tag. The accounting handlers read
' a_muhtur and a_muhid on the header to decide whether to start MUH_ENTEGRE or to print the
' accounting slip. The cost-centre panel Panel7 is filled from the selected grid row and stores
' the nakitgc keys in label tags for the later UPDATE. Table names always get the KUL.tper or
' KUL.tfrm prefix.
Option Strict Off
Imports eyaz.eyazdll4
Imports DevExpress.XtraEditors

Imports DevExpress.XtraEditors.Controls
Imports System.Drawing
Imports System
Imports System.IO.Directory
Imports System.IO.File


Partial Public Class CEKSENBOMAS
    Inherits System.Windows.Forms.Form

#Region "Tanımlamalar"

    ''' <summary>
    ''' Builds two tables for the report. MAS holds the header row joined with its type name,
    ''' branch, bank and account. DET holds the header's detail rows in detail-id order. The report
    ''' file name ends in the numeric FTUR.Tag, so tag 102 selects r_ycsbrdet_102.frx.
    ''' </summary>
    Private Sub ReporToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReporToolStripMenuItem.Click
        Dim P As String = ""
        Dim MAS As New DataTable
        Dim DET As New DataTable

        P = ""
        P = "SELECT     csbmas.a_id, csbmas.a_kod, csbmas.a_aciklama, csbmas.a_tarih, csbmas.a_istar, csbmas.a_tutar, csbmas.a_tur, maxid.a_adi AS tur_adi, cari.a_id AS c_id, "
        P = P & " cari.a_kod AS c_kod, cari.a_adi AS c_adi, cari.a_aadi, cari.a_ilgili, cari.a_unvan1, cari.a_unvan2, cari.a_fadres1, cari.a_fadres2, cari.a_fadres3, cari.a_ftel, cari.a_ffax, "
        P = P & " cari.a_fgsm, cari.a_fsehir, cari.a_femail, cari.a_fweb, cari.a_fpkod, cari.a_fulke, cari.a_sadres1, cari.a_sadres2, cari.a_sadres3, cari.a_stel, cari.a_sfax, cari.a_sgsm, "
        P = P & " cari.a_ssehir, cari.a_semail, cari.a_sweb, cari.a_spkod, cari.a_sulke, cari.a_vn, cari.a_vd, cari.a_htur, cari.a_hgrp, cari.a_risklim, cari.a_risk, cari.a_iskmeb, "
        P = P & " cari.a_iskoran, cari.a_ack, cari.a_barkod, cari.a_abakiye, cari.a_bbakiye, cari.a_bakiye, cari.a_bakiyetur, cari.a_bloke, cari.a_ack2, cari.a_grup1, cari.a_grup2, "
        P = P & " cari.a_grup3, cari.a_issicno, cari.a_issicaltar, cari.a_hpid, cari.a_hpidsat, cari.a_vguna, cari.a_vguns, cari.a_puan, cari.a_fistel1, cari.a_fistel2, cari.a_fgsm2, "
        P = P & " cari.a_perid, cari.a_dborc, cari.a_dalacak, cari.a_seviye, cari.a_sevnot, cari.a_dborcvadetar, cari.a_dalacakvadetar, cari.a_ayvadeor, cari.a_akpas, cari.a_kef1_tck, "
        P = P & " cari.a_kef1_adi, cari.a_kef1_tlf, cari.a_kef1_gsm, cari.a_kef1_adr1, cari.a_kef1_adr2, cari.a_kef1_adr3, cari.a_kef1_baba, cari.a_kef1_ana, cari.a_kef1_dyer, "
        P = P & " cari.a_kef1_dtar, cari.a_kef2_tck, cari.a_kef2_adi, cari.a_kef2_tlf, cari.a_kef2_gsm, cari.a_kef2_adr1, cari.a_kef2_adr2, cari.a_kef2_adr3, cari.a_kef2_baba, "
        P = P & " cari.a_kef2_ana, cari.a_kef2_dyer, cari.a_kef2_dtar, cari.a_aonk, cari.a_aon, cari.a_son, cari.a_sonk, cari.a_ogrup1, cari.a_ogrup2, cari.a_ogrup3, cari.a_ogrup4, "
        P = P & " cari.a_resim, cari.a_mahid, cari.a_subeid, cari.a_crisklim, cari.a_crisk, cari.a_srisklim, cari.a_srisk, banka.a_id AS a_bid, banka.a_kod AS c_bkod, "
        P = P & " banka.a_adi AS a_badi, banka.a_skod, banka.a_sadi, banka.a_bbakiye AS b_bbakiye, banka.a_abakiye AS b_abakiye, banka.a_bakiye AS b_bakiye, "
        P = P & " banka.a_bakiyetur AS b_bakiyetur, banka.a_ilgili AS b_ilgili, banka.a_gsm, banka.a_tel, banka.a_fax, banka.a_adres, banka.a_iban, banka.a_bnkid, banka.a_subid, "
        P = P & " banka.a_sube_id, sube.a_id AS s_id, sube.a_kod AS s_kod, sube.a_adi AS s_adi, sube.a_adres1, sube.a_adres2, sube.a_adres3, sube.a_telefon, sube.a_vno, "
        P = P & " SUBE.a_vda "
        ' The average-due text boxes go into the SQL as string literals, with each single quote
        ' doubled, so a value such as O'x stays one literal; they come back as the ort_vade and
        ' ort_gun columns on every row.
        P = P & " , '" & ORT_VADE_TAR.Text.Replace("'", "''") & "' as ort_vade "
        P = P & " , '" & ORT_VADE.Text.Replace("'", "''") & "' as ort_gun "
        P = P & " FROM "
        ' The INNER JOIN to maxid means a header whose a_tur has no maxid row gives an empty MAS.
        ' Branch, bank and account are LEFT joins, so when they are missing their columns are null
        ' and the header row is kept.
        P = P & " " & KUL.tper & "csbmas AS csbmas INNER JOIN"
        P = P & " " & KUL.tper & "maxid AS maxid ON csbmas.a_tur = maxid.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "sube AS sube ON csbmas.a_subeid = sube.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "banka AS banka ON csbmas.a_bid = banka.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "cari AS cari ON csbmas.a_cid = cari.a_id"
        ' The numeric id from KKON.Tag is concatenated straight into the filter, so the tag must
        ' hold the saved header id before this menu is used.
        P = P & " WHERE(csbmas.a_id = " & VAL(KKON.Tag) & ")"

        MAS = SQL_TABLO_2005(B_SQL, P, "T", False, False, False, False)

        P = "SELECT     csbdet.a_id AS d_id, csbdet.a_masid, csbdet.a_kartid, csbdet.a_isturid, csbdet.a_islemid, csbdet.a_masmer, csbdet.a_masyer, cskart.a_id, cskart.a_tur, "
        P = P & " cskart.a_grpid, cskart.a_cid, cskart.a_vadetar, cskart.a_tanzimtar, cskart.a_portno, cskart.a_ilsube, cskart.a_odyeri, cskart.a_serino, cskart.a_borclu, cskart.a_kefil1, "
        P = P & " cskart.a_kefil2, cskart.a_tutar, cskart.a_banka, cskart.a_sube, cskart.a_hesap, cskart.a_puladet, cskart.a_bankaid, cskart.a_did, cskart.a_dkur, cskart.a_dtut, "
        P = P & " cskart.a_vnosu, cskart.a_vdairesi, cskart.a_tcnosu, cskart.a_iban, cskart.a_durum, cari.a_id AS c_id, cari.a_kod, cari.a_adi, cari.a_aadi, cari.a_ilgili, cari.a_unvan1, "
        P = P & " cari.a_unvan2, cari.a_fadres1, cari.a_fadres2, cari.a_fadres3, cari.a_ftel, cari.a_ffax, cari.a_fgsm, cari.a_fsehir, cari.a_femail, cari.a_fweb, cari.a_fpkod, cari.a_fulke, "
        P = P & " cari.a_sadres1, cari.a_sadres2, cari.a_sadres3, cari.a_stel, cari.a_sfax, cari.a_sgsm, cari.a_ssehir, cari.a_semail, cari.a_sweb, cari.a_spkod, cari.a_sulke, cari.a_vn, "
        P = P & " cari.a_vd, cari.a_htur, cari.a_hgrp, cari.a_risklim, cari.a_risk, cari.a_iskmeb, cari.a_iskoran, cari.a_ack, cari.a_barkod, cari.a_cuser, cari.a_cdate, cari.a_ctime, "
        P = P & " cari.a_muser, cari.a_mdate, cari.a_mtime, cari.a_abakiye, cari.a_bbakiye, cari.a_bakiye, cari.a_bakiyetur, cari.a_bloke, cari.a_ack2, cari.a_grup1, cari.a_grup2, "
        P = P & " cari.a_grup3, cari.a_issicno, cari.a_issicaltar, cari.a_hpid, cari.a_hpidsat, cari.a_vguna, cari.a_vguns, cari.a_puan, cari.a_fistel1, cari.a_fistel2, cari.a_fgsm2, "
        P = P & " cari.a_perid, cari.a_dborc, cari.a_dalacak, cari.a_seviye, cari.a_sevnot, cari.a_dborcvadetar, cari.a_dalacakvadetar, cari.a_ayvadeor, cari.a_akpas, cari.a_kef1_tck, "
        P = P & " cari.a_kef1_adi, cari.a_kef1_tlf, cari.a_kef1_gsm, cari.a_kef1_adr1, cari.a_kef1_adr2, cari.a_kef1_adr3, cari.a_kef1_baba, cari.a_kef1_ana, cari.a_kef1_dyer, "
        P = P & " cari.a_kef1_dtar, cari.a_kef2_tck, cari.a_kef2_adi, cari.a_kef2_tlf, cari.a_kef2_gsm, cari.a_kef2_adr1, cari.a_kef2_adr2, cari.a_kef2_adr3, cari.a_kef2_baba, "
        P = P & " cari.a_kef2_ana, cari.a_kef2_dyer, cari.a_kef2_dtar, cari.a_aonk, cari.a_aon, cari.a_son, cari.a_sonk, cari.a_ogrup1, cari.a_ogrup2, cari.a_ogrup3, cari.a_ogrup4, "
        P = P & " cari.a_resim, cari.a_mahid, cari.a_subeid, cari.a_crisklim, cari.a_crisk, cari.a_srisklim, cari.a_srisk, csistur.a_id AS i_id, csistur.a_grp, csistur.a_adi AS i_adi, "
        ' csdurum is joined twice under two aliases: once through csistur.a_durumid for the state
        ' set by that row's operation type (ISLEM_DURUM), and once through cskart.a_durum for the
        ' card's current state (SON_DURUM).
        P = P & " csistur.a_durumid, csistur.a_cs, csistur.a_bc, csdurum.a_adi AS ISLEM_DURUM, SON_csdurum.a_adi AS SON_DURUM"
        P = P & " FROM "
        ' Every join in this query is INNER, so a detail row whose card, account, operation type
        ' or either state row is missing is left out of DET.
        P = P & " " & KUL.tper & "csbdet AS csbdet INNER JOIN"
        P = P & " " & KUL.tper & "cskart AS cskart ON csbdet.a_kartid = cskart.a_id INNER JOIN"
        P = P & " " & KUL.tfrm & "cari AS cari ON cskart.a_cid = cari.a_id INNER JOIN"
        P = P & " " & KUL.tper & "csistur AS csistur ON csbdet.a_isturid = csistur.a_id INNER JOIN"
        P = P & " " & KUL.tper & "csdurum AS csdurum ON csistur.a_durumid = csdurum.a_id INNER JOIN"
        P = P & " " & KUL.tper & "csdurum AS SON_csdurum ON cskart.a_durum = SON_csdurum.a_id"
        P = P & " WHERE(csbdet.a_masid = " & VAL(KKON.Tag) & ")"

        P = P & " ORDER BY csbdet.a_id"

        DET = SQL_TABLO_2005(B_SQL, P, "T", False, False, False, False)

        ' The header table is passed as R_VERI and the details as R_VERI1; the report reads data
        ' only from these tables because R_SQL is empty.
        Dim R_GOSTER As New FR_Goster
        R_GOSTER.R_TUR = "DATA1"
        R_GOSTER.R_DOSYA = "r_ycsbrdet_" & VAL(FTUR.Tag) & ".frx"
        R_GOSTER.R_VERI = MAS
        R_GOSTER.R_VERI1 = DET
        R_GOSTER.R_SQL = ""
        R_GOSTER.MdiParent = F_ANA
        R_GOSTER.Show()
        FARE(Me, 0)


    End Sub

    ''' <summary>
    ''' Builds a one-row-per-card header query plus a one-row summary table built in memory, and
    ''' opens the r_csbordrotek_ report chosen by FTUR.Tag.
    ''' </summary>
    Private Sub DetaylıRaporToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetaylıRaporToolStripMenuItem.Click
        Dim P As String = ""
        Dim MAS As New DataTable
        Dim DET As New DataTable
        Dim ACK As String = ""
        Dim ACK1 As String = ""

        Dim rbaslik As String = FTUR.Text
        ' islemCS equal to "C" after trimming gives "Çek"; any other value, including empty, gives
        ' "Senet".
        If islemCS.Trim = "C" Then
            ACK1 = "Çek"
        Else
            ACK1 = "Senet"
        End If

        Dim MIK As Double = 0

        ' Nets the grid's TUTAR values by a_ngc_tur: type 23 subtracts, type 24 adds, and other
        ' types are ignored. For example, a 23 row of 500 and a 24 row of 200 give MIK = -300,
        ' which gives ack "Alacak".
        For x = 0 To XGrid2.GridView1.RowCount - 1
            If XGrid2.X_NULN(x, "a_ngc_tur") = 23 Then
                MIK -= XGrid2.X_NULD(x, "TUTAR")
            ElseIf XGrid2.X_NULN(x, "a_ngc_tur") = 24 Then
                MIK += XGrid2.X_NULD(x, "TUTAR")
            End If
        Next

        ' When MIK is exactly 0, ACK stays empty and the report gets an empty ack.
        If MIK < 0 Then
            ACK = "Alacak"
        ElseIf MIK > 0 Then
            ACK = "Borç"
        End If

        P = ""
        P = "SELECT     csbmas.a_kod AS bno, csbmas.a_tarih AS btar, cari.a_adi, cskart.a_portno, cskart.a_vadetar, cskart.a_tanzimtar, cskart.a_serino, cskart.a_borclu, cskart.a_tutar, "
        P = P & " csbmas.a_tutar AS a_toplam,  cari.a_kod, cari.a_fadres1, cari.a_fadres2, cari.a_fadres3, cari.a_fsehir, cari.a_vd, cari.a_vn, cskart.a_sube, "
        P = P & " cskart.a_hesap, banka.a_adi AS a_banka, Cekbanka.a_adi AS a_cekbanka, csbdet.a_isturid"

        ' Tags 100, 104, 106 and 108 take the bank name typed on the card (cskart.a_banka). Tags
        ' 102 and 110 take the name of the bank linked by cskart.a_bankaid. Tags 101 through 111
        ' with odd numbers give an empty string. Any tag outside 100–111 adds no Banka_Adi column
        ' at all.
        Select Case VAL(FTUR.Tag)

            Case 100
                P = P & " , cskart.a_banka as Banka_Adi "
            Case 101
                P = P & " , '' as Banka_Adi "
            Case 102
                P = P & " , Cekbanka.a_adi as Banka_Adi "
            Case 103
                P = P & " , '' as Banka_Adi "
            Case 104
                P = P & " , cskart.a_banka as Banka_Adi "
            Case 105
                P = P & " , '' as Banka_Adi "
            Case 106
                P = P & " , cskart.a_banka as Banka_Adi "
            Case 107
                P = P & " , '' as Banka_Adi "
            Case 108
                P = P & " , cskart.a_banka as Banka_Adi "
            Case 109
                P = P & " , '' as Banka_Adi "
            Case 110
                P = P & " , Cekbanka.a_adi as Banka_Adi "
            Case 111
                P = P & " , '' as Banka_Adi "

        End Select


        ' Company name, average-due values and the form caption are quoted with single quotes
        ' doubled. ACK and ACK1 are not escaped, but they only ever hold the fixed words set
        ' above.
        P = P & " ,'" & KUL.FIRAD.Replace("'", "''") & "' AS firma"
        P = P & " , '" & ORT_VADE_TAR.Text.Replace("'", "''") & "' as Ort_Vade_Tar "
        P = P & " , '" & ORT_VADE.Text.Replace("'", "''") & "' as Ort_Vade_Gun "
        ' The trailing comma here is needed because the ack and ack1 columns follow.
        P = P & " , '" & rbaslik.Replace("'", "''") & "' AS rapbaslik, "

        P = P & " '" & ACK & "' AS ack, "
        P = P & " '" & ACK1 & "' AS ack1"

        ' The joins are nested: csbmas INNER JOIN maxid forms one unit, which is then RIGHT OUTER
        ' JOINed to the card/detail chain on csbdet.a_masid. As a result, a header with no detail
        ' rows still returns one row, with null card columns.
        P = P & " FROM " & KUL.tper & "cskart AS cskart INNER JOIN"
        P = P & " " & KUL.tper & "csbdet AS csbdet ON cskart.a_id = csbdet.a_kartid LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "banka AS Cekbanka ON cskart.a_bankaid = Cekbanka.a_id RIGHT OUTER JOIN"
        P = P & " " & KUL.tper & "csbmas AS csbmas INNER JOIN"
        P = P & " " & KUL.tper & "maxid AS maxid ON csbmas.a_tur = maxid.a_id ON csbdet.a_masid = csbmas.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "banka AS banka ON csbmas.a_bid = banka.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tfrm & "cari AS cari ON csbmas.a_cid = cari.a_id"
        P = P & " WHERE(csbmas.a_id = " & VAL(KKON.Tag) & ")"

        MAS = SQL_TABLO_2005(B_SQL, P, "T", False, False, False, False)

        ' DET is built by hand with a single row: the grid row count, the average-due text and
        ' date, and the same ACK and ACK1 values the query embeds.
        DET.Columns.Add("sayi", GetType(Integer))
        DET.Columns.Add("ORT_VADE", GetType(String))
        DET.Columns.Add("ORT_VADE_TAR", GetType(String))
        DET.Columns.Add("ACK", GetType(String))
        DET.Columns.Add("ACK1", GetType(String))


        DET.Rows.Add(New Object() {XGrid2.Rows.Count, ORT_VADE.Text, ORT_VADE_TAR.Text, ACK, ACK1})

        Dim R_GOSTER As New FR_Goster
        R_GOSTER.R_TUR = "DATA1"
        R_GOSTER.R_DOSYA = "r_csbordrotek_" & VAL(FTUR.Tag) & ".frx"
        R_GOSTER.R_VERI = MAS
        R_GOSTER.R_VERI1 = DET
        R_GOSTER.R_SQL = ""
        R_GOSTER.MdiParent = F_ANA
        R_GOSTER.Show()

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the record info display for this header, passing the prefixed csbmas table name
        ' and the header id.
        INFO_GORSER(KUL.tper & "csbmas", "H3", 0, CLng(VAL(KKON.Tag)))
    End Sub

    ''' <summary>
    ''' Runs accounting integration for the header once. It stops if the document is not yet
    ''' confirmed, and it stops if the header already has accounting keys. Otherwise it drives
    ''' MUH_ENTEGRE through its buttons and then re-reads the header to report success.
    ''' </summary>
    Private Sub BordroyuMuhasebeleştirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BordroyuMuhasebeleştirToolStripMenuItem.Click
        ' The approve button still showing XL_ONAYLA is treated as an unconfirmed document, which
        ' is refused here.
        If B_ONAY.Text = XL_ONAYLA Then
            SORU("Uyarı", "Kesinleşmemiş belge Entegre Edilemez.", "T")
            Exit Sub
        End If

        Dim DTT As New DataTable
        Dim P As String

        P = ""
        P = "SELECT a_muhtur, a_muhid"
        P = P & " FROM " & KUL.tper & "csbmas"
        P = P & " WHERE a_id=" & VAL(KKON.Tag)
        DTT = SQL_TABLO(P, "T", False, False, False)

        ' The header counts as already integrated only when both a_muhtur and a_muhid are nonzero;
        ' if either one is zero, integration is allowed to run again.
        If NULN(DTT, 0, "a_muhtur") <> 0 And NULN(DTT, 0, "a_muhid") <> 0 Then
            MKUTU("Evrak Zaten Muhasebeleştirilmiştir..", "T", "Uyarı")
            Exit Sub
        End If

        Dim FRMN As New MUH_ENTEGRE
        FRMN.GELEN_YER = "CEKSEN"
        FRMN.GELEN_IDD = CLng(VAL(KKON.Tag))

        ' The form is shown first so that it is loaded, and then its buttons are clicked in this
        ' order, with the saving button B_KAYIT after SimpleButton1; swapping the order would save
        ' before the first button's step had run.
        FRMN.MdiParent = F_ANA
        FRMN.Show()
        FRMN.SimpleButton1.PerformClick()
        FRMN.B_KAYIT.PerformClick()

        ' The header is re-read after the integration form has run. Success is reported only when
        ' both keys are now set; otherwise the handler ends with no message.
        P = ""
        P = "SELECT a_muhtur, a_muhid"
        P = P & " FROM " & KUL.tper & "csbmas"
        P = P & " WHERE a_id=" & VAL(KKON.Tag)
        DTT = SQL_TABLO(P, "T", False, False, False)

        If NULN(DTT, 0, "a_muhtur") <> 0 And NULN(DTT, 0, "a_muhid") <> 0 Then
            MKUTU("Muhasebe Entegrasyonu tamamlandı.", "T", "Bilgi")
            Exit Sub
        End If
    End Sub

    Private Sub MuhasebeFişiYazdırToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MuhasebeFişiYazdırToolStripMenuItem.Click
        Dim P As String
        Dim DTT As New DataTable

        P = ""
        P = "SELECT a_muhtur, a_muhid"
        P = P & " FROM " & KUL.tper & "csbmas"
        P = P & " WHERE a_id=" & VAL(KKON.Tag)
        DTT = SQL_TABLO(P, "T", False, False, False)

        ' Printing is refused only when both keys are zero. If just one key is set, both values
        ' are still passed on to YAZDIR.
        If NULN(DTT, 0, "a_muhtur") = 0 And NULN(DTT, 0, "a_muhid") = 0 Then
            MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı")
            Exit Sub
        End If

        Dim sbt As New sinifmatbu
        ' The accounting type and id read from the header, plus the batch name "yaz.bat", are
        ' passed to sinifmatbu.YAZDIR; focus then returns to TM_KOD.
        sbt.YAZDIR(NULN(DTT, 0, "a_muhtur"), NULN(DTT, 0, "a_muhid"), "yaz.bat")
        TM_KOD.Focus()
    End Sub

    Private Sub XGrid2_XGrid_RowCellClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        ' A right click opens ContextMenuStrip2 at the click point relative to the grid; other
        ' mouse buttons do nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim sm As New Point(e.X, e.Y)
            ContextMenuStrip2.Show(XGrid2, sm)
        Else

        End If
    End Sub
    Private Sub MasrafMerkeziVeYeriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MasrafMerkeziVeYeriToolStripMenuItem.Click
        Dim ID As Long = 0
        Dim KART_ID As Long = 0
        Dim CSMAS_ID As Long = 0

        Dim P As String = ""
        Dim DT As New DataTable

        ' Any exception while reading the selected row's values sets ID to 0, and the check below
        ' then exits without opening the panel.
        Try
            ID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_id")
            KART_ID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "KID")
            CSMAS_ID = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "a_masid")

        Catch ex As Exception
            ID = 0
        End Try

        If ID = 0 Then Exit Sub

        P = ""
        ' Follows the detail row to its csislem operation and then to the nakitgc row that matches
        ' on both type and id, to read that row's current centre and place.
        P = "SELECT CsIslem.a_ngc_tur, CsIslem.a_ngc_id, CsIslem.a_id, NakitGC.a_masmer, NakitGC.a_masyer"
        P = P & " FROM " & KUL.tper & "csbdet AS CsDet INNER JOIN"
        P = P & " " & KUL.tper & "csislem AS CsIslem ON CsDet.a_islemid = CsIslem.a_id LEFT OUTER JOIN"
        P = P & " " & KUL.tper & "nakitgc as NakitGC On CsIslem.a_ngc_tur = NakitGC.a_tur AND "
        P = P & "  CsIslem.a_ngc_id = NakitGC.a_id"
        P = P & " WHERE CsDet.a_id=" & ID

        DT = SQL_TABLO(P, "T", False, False, False)

        Label17.Text = NULA(XGrid2, XGrid2.X_Secili_Satir, "a_ack")
        ' The nakitgc id and type are stored in Label17.Tag and Label18.Tag; SimpleButton5 reads
        ' them back for its UPDATE, so the panel must be opened through this handler before
        ' saving.
        Label17.Tag = NULN(DT, 0, "a_ngc_id")
        Label18.Tag = NULN(DT, 0, "a_ngc_tur")

        ' The centre is set before the place. If this raises CB_MMerkez's SelectedIndexChanged,
        ' CB_MYeri's list is rebuilt for that centre first, and only then is the place selected
        ' from it.
        CB_MMerkez.SelectedValue = NULN(DT, 0, "a_masmer")
        CB_MYeri.SelectedValue = NULN(DT, 0, "a_masyer")

        Panel7.Visible = True

    End Sub
    ''' <summary>
    ''' Hides the panel without writing anything.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Panel7.Visible = False
    End Sub
    ''' <summary>
    ''' Writes the chosen centre and place into the nakitgc row identified by the id and type stored
    ''' in the label tags. The panel closes only when the update succeeds; otherwise a warning is
    ''' shown and the panel stays open.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click

        Dim P As String
        Dim DT As New DataTable

        P = ""
        P = "UPDATE " & KUL.tper & "nakitgc "
        P = P & " SET "
        P = P & " a_masmer = " & VAL(CB_MMerkez.SelectedValue) & ","
        P = P & " a_masyer = " & VAL(CB_MYeri.SelectedValue) & ""
        P = P & " WHERE a_id = " & VAL(Label17.Tag) & ""
        P = P & " AND a_tur =" & VAL(Label18.Tag) & ""

        If SQL_KOS_2005(B_SQL, P, False) = True Then
            Panel7.Visible = False

        Else
            MKUTU("Masraf Merkezi ve Yeri Kaydedilemedi", "T", "Uyarı")

        End If
    End Sub
    ''' <summary>
    ''' Reloads the place combo with the masyer rows whose a_merid equals the chosen centre, sorted
    ''' by name. Display and value members are set before DataSource, and the previous place
    ''' selection is lost.
    ''' </summary>
    Private Sub CB_MMerkez_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_MMerkez.SelectedIndexChanged


        Dim P As String = ""

        Dim DT As New DataTable

        Dim su_an As Integer = 0

        P = ""
        P = "SELECT a_merid, a_id, a_kod, a_adi"
        P = P & " FROM " & KUL.tfrm & "masyer"
        P = P & " WHERE  a_merid = " & VAL(CB_MMerkez.SelectedValue) & ""
        P = P & " ORDER BY a_adi"

        DT = SQL_TABLO(P, "T", False, False, False)

        CB_MYeri.DisplayMember = "a_adi"
        CB_MYeri.ValueMember = "a_id"
        CB_MYeri.DataSource = DT

    End Sub

    Private Sub ParçalıTahsilatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParçalıTahsilatToolStripMenuItem.Click
        ' Çek senet karşılıksız işlemi
        Dim P As String = ""
        Dim DT As New DataTable

        ' The selected row's KID is read before the header-id check, so it is read even when the
        ' handler then exits.
        Dim CS_KART_ID As Long = XGrid2.X_NULN(XGrid2.X_Secili_Satir, "KID")

        If VAL(KKON.Tag) = 0 Then Exit Sub


        P = ""
        ' TOP 1 with ORDER BY csislem.a_id DESC keeps only the card's newest operation, so only
        ' the card's current state decides whether partial collection is allowed.
        P = "SELECT  TOP 1 cskart.a_id, csislem.a_durum, csislem.a_id as islem_id, csbmas.a_tur"
        P = P & " FROM         "
        P = P & " " & KUL.tper & "cskart AS cskart INNER JOIN"
        P = P & " " & KUL.tper & "csislem AS csislem ON cskart.a_id = csislem.a_kartid INNER JOIN"
        P = P & " " & KUL.tper & "csbmas AS csbmas ON csislem.a_masid = csbmas.a_id"
        P = P & " WHERE (cskart.a_id = " & CS_KART_ID.ToString & ")"
        P = P & " ORDER BY csislem.a_id DESC"

        DT = SQL_TABLO_2005(B_SQL, P, "T", False, False, False, False)

        Dim CS_ISLEM_DURUM As Long = NULN(DT, 0, "a_durum")

        ' Only states 8, 9 and 10 continue; any other state, including a card with no operation
        ' rows, gets the warning and stops.
        Select Case CS_ISLEM_DURUM
            Case 8, 9, 10
            Case Else
                ' 08	Karşılıksız Çek / Senet
                ' 09	Çek / Senet İade Edildi
                ' 10	Protestolu Çek / Senet
                MKUTU("Sadece Karşılıksız / İade Edildi / Protestolu Durumlarında Geçerlidir.", "T", "Uyarı")
                Exit Sub
        End Select


        ' The dialog receives the card id, the newest operation id and the type of the header that
        ' operation belongs to. ShowDialog blocks until the dialog closes, and the form is then
        ' disposed.
        Dim FRM_TAH As New CEKSENTAH
        FRM_TAH.CS_Kart_Id = CS_KART_ID
        FRM_TAH.CS_Islem_Id = NULN(DT, 0, "islem_id")
        FRM_TAH.CS_Mas_Tur = NULN(DT, 0, "a_tur")


        FRM_TAH.ShowDialog()
        FRM_TAH.Dispose()

        Exit Sub

    End Sub


#End Region

    ''' <summary>
    ''' Pairs an integer ID with a text AD.
    ''' </summary>
    Public Structure SiraliSenetYazdirmaBicimi
        Public ID As Integer
        Public AD As String
    End Structure

End Class

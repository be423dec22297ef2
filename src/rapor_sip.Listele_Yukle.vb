' Produces order reports. The Load handler fills the filter controls from database lookups.
' Button1_Click reads those controls and builds one large SQL query over order detail lines, their
' customer and stock records, and per-customer stock movement totals. It then shows the result
' either in an FR_Goster report window under F_ANA or in the DGV1 grid. ver_sip builds a separate
' report of a_kdvtut totals per a_kdv rate. Table names are always prefixed at run time with
' KUL.tper or KUL.tfrm, and the Enter-key handlers chain focus between the inputs.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports eyaz.eyazdll4

Partial Public Class rapor_sip
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums stkhdet a_kdvtut per a_kdv rate between the TbTarih1 and TbTarih2 dates and sends the
    ''' grouped table to r_versip.frx. For example, rows at rate 18 with amounts 10 and 5 become one
    ''' row with a_kdv 18 and toplam 15.
    ''' </summary>
    Public Sub ver_sip()
        Dim TUM As New DataTable

        Dim SQL As String = ""
        Dim TUR As String = ""
        Dim SERBEST As String = ""

        ' FARE is called with 1 here and with 0 after the report window is shown.
        FARE(Me, 1)
        SQL = ""
        'satirlari sec
        SQL = SQL + "SELECT SUM(a_kdvtut) AS toplam, " & "N'" & KUL.FIRAD & "' AS firma, '' AS depo, N'" & TbTarih1.TextBox1.Text.Replace("'", "''") & "' AS itar, N'" & TbTarih2.TextBox1.Text.Replace("'", "''") & "' AS star, a_kdv"
        SQL = SQL + " FROM dbo." & KUL.tper & "stkhdet"
        ' The WHERE clause uses the TR2UK-converted dates. BETWEEN includes both end dates.
        SQL = SQL + " WHERE (dbo." & KUL.tper & "stkhdet.a_tur = " & TUR & ")" & " AND " & "(a_tarih BETWEEN N'" & CStr(TTAR.TR2UK(TbTarih1.TextBox1.Text)).Replace("'", "''") & "' AND N'" & CStr(TTAR.TR2UK(TbTarih2.TextBox1.Text)).Replace("'", "''") & "')" & SERBEST & ""
        SQL += " GROUP BY a_kdv"
        SQL += " ORDER BY a_kdv"
        TUM = SQL_TABLO(SQL, "VERI", True, True, True)

        ' R_TUR "DATA" with an empty R_SQL hands FR_Goster the already loaded table rather than a
        ' query, and the window opens as an MDI child of F_ANA.
        Dim FR_Goster_1 As New FR_Goster
        FR_Goster_1.R_TUR = "DATA"
        FR_Goster_1.R_DOSYA = "r_versip.frx"
        FR_Goster_1.R_VERI = TUM
        FR_Goster_1.R_SQL = ""
        FR_Goster_1.MdiParent = F_ANA
        FR_Goster_1.Show()

        FARE(Me, 0)

        TbTarih1.Focus()
    End Sub

    ''' <summary>
    ''' Runs in this order: read the multi-select filters, divert the two detailed closed-order
    ''' choices, pick the order type, optionally resolve an invoice, append every active filter and
    ''' the sort, run the query, then show it as a report or in the grid.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim SQL As String = "", SIPTUR As String = ""
        Dim s_Tur As Long = 0
        Dim TUM As New DataTable
        Dim TUM2 As New DataTable
        Dim s_Ambar As String = ""

        Dim si_Turu As Long = 0
        Dim s_Id As Long = 0

        Dim CikisLbl As String = ""
        Dim CikisTur As String = ""

        ' X_Secilenler("ID") gives the chosen IDs as text that goes straight into IN(...), empty
        ' when nothing is chosen. For example, "3,5" becomes " AND (a_tur IN (3,5)) ", and an
        ' empty selection adds nothing.
        CikisLbl = CbMs1.X_Secilenler("ID")
        If CikisLbl <> "" Then
            CikisLbl = " AND (a_tur IN (" & CikisLbl & ")) "
        End If

        CikisTur = CbMs2.X_Secilenler("ID")
        If CikisTur <> "" Then
            CikisTur = " AND (a_tur IN (" & CikisTur & ")) "
        End If

        ' These checks come before any query is built, so the detailed closed-order choices go to
        ' Alinan_Detay with type 33 or 34 and skip the rest of this handler.
        If ComboBox4.Text = Sozlukde_Bul("Alınan Siparişler Kapanan Detaylı", L_LISAN) Then
            Alinan_Detay(33)
            Exit Sub
        End If
        If ComboBox4.Text = Sozlukde_Bul("Verilen Siparişler Kapanan Detaylı", L_LISAN) Then
            Alinan_Detay(34)
            Exit Sub
        End If

        ' An empty depot selection leaves s_Ambar empty, so no warehouse condition is appended
        ' later.
        Dim DepoSec As String = "" : DepoSec = CBM_Depo.X_Secilenler("ID")
        If DepoSec <> "" Then
            s_Ambar = "AND (D.a_ambar_id IN( " & DepoSec & "))"
        Else
            s_Ambar = ""
        End If
        ' If ComboBox4 matches neither label, SIPTUR stays empty and s_Tur stays 0, and that 0 is
        ' used unchanged in the D.a_tur condition.
        If ComboBox4.Text = Sozlukde_Bul("Verilen Siparişler", L_LISAN) Then
            SIPTUR = Sozlukde_Bul("Verilen Siparişler", L_LISAN)
            s_Tur = 34
        End If
        If ComboBox4.Text = Sozlukde_Bul("Alınan Siparişler", L_LISAN) Then
            SIPTUR = Sozlukde_Bul("Alınan Siparişler", L_LISAN)
            s_Tur = 33
        End If

        ' TextBox11 holds an invoice code, and ComboBox7 gives its type. The matching stkhmas
        ' header's a_id is read from the first row. If the result is 0, a warning is shown and
        ' s_Id stays 0, which skips the invoice join and its conditions below.
        If TextBox11.Text <> "" Then
            si_Turu = Val(Trim(ComboBox7.SelectedValue.ToString))
            SQL = "SELECT a_tur, a_kod, a_id"
            SQL = SQL + " FROM " & KUL.tper & "stkhmas"
            SQL = SQL + " WHERE (a_tur = " & si_Turu & ") AND (a_kod = N'" & TextBox11.Text.Replace("'", "''") & "')"
            TUM2 = SQL_TABLO(SQL, "T", False, False, False)
            s_Id = NULN(TUM2, 0, "a_id")
            If s_Id = 0 Then
                MKUTU("Fatura Bulunamadı Tüm Siparişler Listelenecek.", "T", "Uyarı")
            End If
        End If

        ' Aliases used below: D is the order detail, C the customer, S the stock, M the order
        ' header, Y the publisher, P the staff member and AMBR the warehouse. Giris and Cikis are
        ' the movement-total subqueries.
        SQL = "SELECT "
        SQL = SQL + " N'" & KUL.FIRAD & "' AS firma, "
        SQL = SQL + " N'" & SIPTUR & "' AS siptur, "
        ' hareketler
        SQL += " D.a_tur, "
        SQL += " D.a_id, "
        SQL += " D.a_tarih, "
        SQL += " D.a_teslim, "
        SQL += " D.a_cari_id, "
        SQL += " D.a_stok_id, "
        SQL += " D.a_mik, "
        SQL += " D.a_kapamik, "
        ' The remaining quantity is ordered minus closed. For example, a_mik 10 and a_kapamik 4
        ' give kalan 6.
        SQL += " D.a_mik - D.a_kapamik AS kalan, "
        SQL += " C.a_kod AS ckod, "
        SQL += " C.a_adi AS cad, "
        SQL += " S.a_kod AS skod, "
        SQL += " S.a_adi AS sad, "
        SQL += " D.a_ack, "
        SQL += " D.a_tel, "
        SQL += " Y.a_kod, "
        SQL += " Y.a_adi, "
        ' The chosen depot names are embedded as one constant column, with quotes removed here
        ' rather than doubled.
        SQL = SQL + " N'" & CBM_Depo.X_Secilenler("ADI").Replace("'", "") & "' As Depo_Adi , "
        SQL += " S.a_kalan AS SKalan_Miktar, "
        SQL += " M.a_kod AS Islem_No, "
        SQL += " M.a_bno AS Belge_No, "
        SQL += " M.a_ack AS Aciklama, "
        SQL += " M.a_tarih AS Kay_Tarih, "
        SQL += " M.a_teslim AS Teslim_Tar, "
        SQL += " M.a_isktop, "
        SQL += " M.a_kdvtop, "
        SQL += " M.a_tuttop, "
        SQL += " M.a_cyansit, "
        SQL += " M.a_is_odesek, "
        SQL += " M.a_is_sevsek, "
        SQL += " M.a_is_ambsek, "
        SQL += " M.a_is_naksek, "
        SQL += " D.a_brmfiy, "
        SQL += " D.a_kdv, "
        SQL += " D.a_kdvtut, "
        SQL += " D.a_isk, "
        SQL += " D.a_isktut, "
        SQL += " D.a_tutar, "
        SQL += " D.a_sbrm, "
        SQL += " D.a_sbrmcrp, "
        SQL += " D.a_sbrmmik, "
        SQL += " D.a_sbrmfiy, "
        ' cari
        SQL += " C.a_aadi, "
        SQL += " C.a_ilgili, "
        SQL += " C.a_unvan1, "
        SQL += " C.a_unvan2, "
        SQL += " C.a_fadres1, "
        SQL += " C.a_fadres2, "
        SQL += " C.a_fadres3, "
        SQL += " C.a_ftel, "
        SQL += " C.a_ffax, "
        SQL += " C.a_fgsm, "
        SQL += " C.a_fsehir, "
        SQL += " C.a_femail, "
        SQL += " C.a_fweb, "
        SQL += " C.a_sadres1, "
        SQL += " C.a_sadres2, "
        SQL += " C.a_sadres3, "
        SQL += " C.a_stel, "
        SQL += " C.a_sfax, "
        SQL += " C.a_sgsm, "
        SQL += " C.a_ssehir, "
        SQL += " C.a_semail, "
        SQL += " C.a_sweb, "
        SQL += " C.a_vn, "
        SQL += " C.a_vd, "
        SQL += " C.a_htur, "
        SQL += " C.a_hgrp, "
        SQL += " C.a_risklim, "
        SQL += " C.a_risk, "
        SQL += " C.a_iskmeb, "
        SQL += " C.a_iskoran, "
        SQL += " C.a_ack AS Cari_Aciklama, "
        SQL += " C.a_barkod, "
        SQL += " C.a_abakiye, "
        SQL += " C.a_bbakiye, "
        SQL += " C.a_bakiye, "
        SQL += " C.a_bakiyetur, "
        SQL += " C.a_ack2, "
        SQL += " C.a_grup1, "
        SQL += " C.a_grup2, "
        SQL += " C.a_grup3, "
        SQL += " C.a_vguna, "
        SQL += " C.a_vguns, "
        SQL += " C.a_fistel1, "
        SQL += " C.a_fgsm2, "
        SQL += " C.a_fistel2, "
        SQL += " C.a_dborc, "
        SQL += " C.a_dalacak, "
        ' stok
        SQL += " S.a_birim, "
        SQL += " S.a_tur AS Stok_Tur, "
        SQL += " S.a_okod, "
        SQL += " S.a_barkod AS Stok_Barkod, "
        SQL += " S.a_giren, "
        SQL += " S.a_cikan, "
        SQL += " S.a_afiyat, "
        SQL += " S.a_sfiyat, "
        SQL += " S.a_grup1 AS Stok_Grup1, "
        SQL += " S.a_grup2 AS Stok_Grup2, "
        SQL += " S.a_grup3 AS Stok_Grup3, "
        SQL += " S.a_ofiyat1, "
        SQL += " S.a_ofiyat2, "
        SQL += " S.a_ofiyat3, "
        SQL += " S.a_ofiyat4, "
        SQL += " S.a_ofiyat5, "
        SQL += " S.a_ofiyat6, "
        SQL += " S.a_marka, "
        SQL += " S.a_model, "
        SQL += " S.a_raf, "
        SQL += " S.a_grup4, "
        SQL += " S.a_grup5, "
        SQL += " S.a_grup6, "
        SQL += " S.a_akpas, "
        SQL += " S.a_xen, "
        SQL += " S.a_xboy, "
        SQL += " S.a_xyuk, "
        SQL += " S.a_xagir, "
        SQL += " S.a_xrenk, "
        SQL += " S.a_xursur, "
        ' perosnel kodadi
        SQL += " P.a_kod AS Per_Kodu, "
        SQL += " P.a_adi AS Per_Adi ,"
        'ambar adi
        SQL += " AMBR.a_adi as a_ambar_adi, "

        ' C_Top and G_Top come from LEFT JOINs, so they are NULL when the customer/stock pair has
        ' no movement in the TbTarih3 to TbTarih4 range.
        SQL += " Cikis.C_Top, "
        SQL += " Giris.G_Top "

        SQL += " FROM            "
        SQL += "   " & KUL.tper & "sipdet AS D INNER JOIN"
        SQL += "   " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id INNER JOIN"
        SQL += "   " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id INNER JOIN"
        ' The detail joins the header on both a_tur and a_id, so an a_id alone does not identify
        ' an order.
        SQL += "   " & KUL.tper & "sipmas AS M ON D.a_tur = M.a_tur AND D.a_id = M.a_id LEFT OUTER JOIN"

        'Giris toplam  stok  cari bazında
        SQL += "       (SELECT        a_cari_id AS G_Cari, a_stok_id AS G_Stok, SUM(a_mik) AS G_Top"
        SQL += "         FROM            " & KUL.tper & "stkhdet AS SHDG"
        SQL += "         WHERE        (a_tarih Between '" & TbTarih3.TarihUk & "' and '" & TbTarih4.TarihUk & "') " & CikisTur & " "
        SQL += "         GROUP BY a_cari_id, a_stok_id) AS Giris ON D.a_cari_id = Giris.G_Cari AND D.a_stok_id = Giris.G_Stok LEFT OUTER JOIN"

        'Cikis toplam  stok  cari bazında
        SQL += "       (SELECT        a_cari_id AS C_Cari, a_stok_id AS C_Stok, SUM(a_mik) AS C_Top"
        SQL += "         FROM            " & KUL.tper & "stkhdet AS SHDC"
        SQL += "         WHERE        (a_tarih Between '" & TbTarih3.TarihUk & "' and '" & TbTarih4.TarihUk & "') " & CikisLbl & " "
        SQL += "         GROUP BY a_cari_id, a_stok_id) AS Cikis ON D.a_stok_id = Cikis.C_Stok AND D.a_cari_id = Cikis.C_Cari LEFT OUTER JOIN"

        ' LEFT JOINs keep order lines that have no publisher, staff member or warehouse.
        SQL += "   " & KUL.tfrm & "yayinevi AS Y ON S.a_yayinevi = Y.a_id LEFT OUTER JOIN"
        SQL += "   " & KUL.tfrm & "personel AS P ON D.a_perid = P.a_id LEFT OUTER JOIN"
        SQL += "   " & KUL.tfrm & "ambar AS AMBR ON D.a_ambar_id = AMBR.a_id"

        ' Only when an invoice was found is stkhdet joined on stock id. The conditions appended
        ' further down then limit it to that invoice's type and id, so only lines whose stock
        ' appears on the invoice remain.
        If s_Id <> 0 Then
            SQL += " INNER JOIN " & KUL.tper & "stkhdet ON D.a_stok_id = " & KUL.tper & "stkhdet.a_stok_id"
        End If
        SQL += " WHERE (D.a_tarih BETWEEN N'" & CStr(TTAR.TR2UK(TbTarih1.TextBox1.Text)).Replace("'", "''") & "' AND N'" & CStr(TTAR.TR2UK(TbTarih2.TextBox1.Text)).Replace("'", "''") & "')"
        SQL += " AND (D.a_tur = " & s_Tur & ") "
        ' With branches chosen, lines from those branches or with no branch are kept. With none
        ' chosen, only lines with no branch are kept.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            SQL += " AND (D.a_sube_id IN( " & CbM_Sube.X_Secilenler("ID") & ") OR D.a_sube_id IS NULL )"
        Else
            SQL += " AND (D.a_sube_id IS NULL)"
        End If

        If s_Id <> 0 Then
            SQL += " AND (" & KUL.tper & "stkhdet.a_tur = " & si_Turu & ") "
            SQL += " AND (" & KUL.tper & "stkhdet.a_id  = " & s_Id & ")"
        End If
        SQL += " " & s_Ambar & ""
        ' Only headers with a_kesin = 1 are listed.
        SQL += "  AND (M.a_kesin = 1)"

        ' The sub-type filter applies only while CheckBox3 is ticked, and it uses Val of
        ' ComboBox10's a_id value.
        If CheckBox3.Checked = True Then
            SQL += " AND (M.a_sipaltur  = " & Val(ComboBox10.SelectedValue) & ")  "
        End If
        'stok grup
        If CheckBox2.Checked = True Then
            ' Group filters apply only while CheckBox2 is ticked. Each of the four levels is
            ' skipped when it shows XL_Tumu, and groups 5 and 6 are skipped when their box is
            ' empty.
            If SGruplar1.G1.Text <> XL_Tumu Then
                SQL += " AND (S.a_grup1 = N'" & Trim(SGruplar1.G1.Text).Replace("'", "''") & "') "
            End If
            If SGruplar1.G2.Text <> XL_Tumu Then
                SQL += " AND (S.a_grup2 = N'" & Trim(SGruplar1.G2.Text).Replace("'", "''") & "') "
            End If
            If SGruplar1.G3.Text <> XL_Tumu Then
                SQL += " AND (S.a_grup3 = N'" & Trim(SGruplar1.G3.Text).Replace("'", "''") & "') "
            End If
            If SGruplar1.G4.Text <> XL_Tumu Then
                SQL += " AND (S.a_grup4 = N'" & Trim(SGruplar1.G4.Text).Replace("'", "''") & "') "
            End If
            If TextBox10.Text <> "" Then
                SQL += " AND (S.a_grup5 = N'" & (TextBox10.Text.Replace("'", "''")) & "') "
            End If
            If TextBox9.Text <> "" Then
                SQL += " AND (S.a_grup6 = N'" & (TextBox9.Text.Replace("'", "''")) & "') "
            End If
        End If

        'Cari Hareket tipi
        If TextBox20.Text <> "" Then
            SQL += " AND (C.a_htur = N'" & TextBox20.Text.Replace("'", "''") & "') "
        End If
        'cari grup

        If TextBox21.Text <> "" Then
            SQL += " AND (C.a_hgrp = N'" & TextBox21.Text.Replace("'", "''") & "') "
        End If


        If CheckBox1.Checked = True Then
            ' This is an exact match on the delivery date after TR2UK conversion.
            SQL += " AND (D.a_teslim = N'" & CStr(TTAR.TR2UK(TextBox2.Text)).Replace("'", "''") & "') "
        End If
        ' The customer is taken from TextBox4.Tag. A Val of 0 means no customer is chosen and no
        ' condition is added.
        If Val(TextBox4.Tag) <> 0 Then
            SQL += " AND (D.a_cari_id = " & Val(TextBox4.Tag) & ")"
        End If
        ' The stock code range applies only when both bounds are filled. It compares as text, so
        ' "A10" sorts before "A2".
        If TextBox1.Text <> "" And TextBox12.Text <> "" Then
            SQL += " AND (S.a_kod BETWEEN N'" & TextBox1.Text.Replace("'", "''") & "' AND N'" & TextBox12.Text.Replace("'", "''") & "')"
        End If
        If TextBox3.Text <> "" Then
            SQL += " AND (Y.a_kod = N'" & TextBox3.Text.Replace("'", "''") & "') "
        End If
        ' ComboBox6 chooses how the description is tested: contains TextBox7, empty, or not empty.
        If ComboBox6.Text = "" & Sozlukde_Bul("Benzeyen", L_LISAN) & "" And TextBox7.Text <> "" Then
            SQL += " AND (D.a_ack Like '%" & TextBox7.Text.Replace("'", "''") & "%') "
        End If
        If ComboBox6.Text = "" & Sozlukde_Bul("Boş Olan", L_LISAN) & "" Then
            SQL += " AND (D.a_ack = N'') "
        End If
        If ComboBox6.Text = "" & Sozlukde_Bul("Boş Olmayan", L_LISAN) & "" Then
            SQL += " AND (D.a_ack <> '') "
        End If
        If TextBox8.Text <> "" Then
            ' The phone filter matches numbers that start with the typed text.
            SQL += " AND (D.a_tel Like N'" & TextBox8.Text.Replace("'", "''") & "%') "
        End If
        ' A line counts as closed when remaining is 0 or less, so over-closed lines are closed
        ' too. A line counts as open when remaining is above 0.
        If ComboBox1.Text = "" & Sozlukde_Bul("Kapanan", L_LISAN) & "" Then
            SQL += " AND (D.a_mik - D.a_kapamik <= 0)"
        End If
        If ComboBox1.Text = "" & Sozlukde_Bul("Açık", L_LISAN) & "" Then
            SQL += " AND (D.a_mik - D.a_kapamik > 0)"
        End If
        ' perosnel
        Dim Pers As String = CbM_Personel.X_Secilenler("ID")
        If Pers <> "" Then
            Pers = " AND (D.a_perid IN( " & Pers & "))"
            SQL += " " & Pers
        End If
        ' If ComboBox2 matches none of the labels, no ORDER BY is added.
        Select Case ComboBox2.Text
            Case Sozlukde_Bul("Tarih + Cari + Stok", L_LISAN)
                SQL += " ORDER BY D.a_tarih, C.a_kod, S.a_kod"
            Case Sozlukde_Bul("Stok Koduna Göre", L_LISAN)
                SQL += " ORDER BY S.a_kod"
            Case Sozlukde_Bul("Stok Adına Göre", L_LISAN)
                SQL += " ORDER BY S.a_adi"
            Case Sozlukde_Bul("Yayınevi", L_LISAN)
                SQL += " ORDER BY Y.a_adi"
        End Select
        TUM = SQL_TABLO(SQL, "VERI", True, True, True)

        ' With CheckBox4 unticked, ComboBox3 picks r_sipdok2.frx or r_sipdok.frx, and if it
        ' matches neither label no window opens. With CheckBox4 ticked, the table goes to DGV1 and
        ' the second tab is shown.
        If CheckBox4.Checked = False Then

            If ComboBox3.Text = "" & Sozlukde_Bul("Sadece Kalanı Göster", L_LISAN) & "" Then

                Dim FR_Goster_1 As New FR_Goster
                FR_Goster_1.R_TUR = "DATA"
                FR_Goster_1.R_DOSYA = "r_sipdok2.frx"
                FR_Goster_1.R_VERI = TUM
                FR_Goster_1.R_SQL = ""
                FR_Goster_1.MdiParent = F_ANA
                FR_Goster_1.Show()
                FARE(Me, 0)
            End If

            If ComboBox3.Text = "" & Sozlukde_Bul("Miktar + Kapanan + Kalan ", L_LISAN) & "" Then
                Dim FR_Goster_1 As New FR_Goster
                FR_Goster_1.R_TUR = "DATA"
                FR_Goster_1.R_DOSYA = "r_sipdok.frx"
                FR_Goster_1.R_VERI = TUM
                FR_Goster_1.R_SQL = ""
                FR_Goster_1.MdiParent = F_ANA
                FR_Goster_1.Show()
                FARE(Me, 0)
            End If

        End If
        If CheckBox4.Checked = True Then
            DGV1.DataSource = TUM
            TabControl1.SelectedIndex = 1
        End If

        TextBox4.Focus()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_CIK.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Enter moves focus from ComboBox2 to TbTarih1. Setting Handled keeps the key from reaching
    ''' the combo.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = ChrW(13) Then
            TbTarih1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus from ComboBox4 to ComboBox2, which forms the first link of the focus
    ''' chain.
    ''' </summary>
    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = ChrW(13) Then
            ComboBox2.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills every lookup that Button1_Click later reads. ComboBox10 gets its display and value
    ''' members here, but its DataSource is set only after tbl_sip_altur is read.
    ''' </summary>
    Private Sub rapor_sip_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        form_ilkle()
        SGruplar1.Calis = True
        SGruplar1.Birlikte = False
        SGruplar1.Calistir()

        Dim SdA As New DataTable
        Dim SQL As String = ""
        Dim CKTM As New DataTable
        Dim CKPR As New DataTable

        Dim CKDG As New DataTable
        Dim CKUG As New DataTable

        Dim CkUretim As New DataTable

        ComboBox10.Items.Clear()

        ComboBox10.DisplayMember = "a_adi"
        ComboBox10.ValueMember = "a_id"

        tur_doldur(ComboBox7)
        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)

        ' A two-row yes/no list with values 1 and 0 for CB_Uretim.
        CkUretim.Columns.Add("a_id", GetType(System.Int32))
        CkUretim.Columns.Add("a_adi", GetType(System.String))
        CkUretim.Rows.Add(New Object() {1, XL_Evet})
        CkUretim.Rows.Add(New Object() {0, XL_Hayir})

        'Sipariş Üretimi
        CB_Uretim.ValueMember = "a_id"
        CB_Uretim.DisplayMember = "a_adi"
        CB_Uretim.DataSource = CkUretim

        'Cikis
        SQL = ""
        ' maxid rows with a_deger = -1 become the CbMs1 choices, and their a_id values are later
        ' used as stkhdet a_tur values.
        SQL = "SELECT   a_id, a_adi"
        SQL = SQL & " FROM " & KUL.tper & "maxid "
        SQL = SQL & " WHERE(a_deger = -1)"
        CKUG = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)

        CbMs1.Ekle_Data(CKUG, "a_id", "a_adi", True)

        'Giris
        SQL = ""
        SQL = "SELECT   a_id, a_adi"
        SQL = SQL & " FROM " & KUL.tper & "maxid "
        SQL = SQL & " WHERE(a_deger = 1)"
        CKDG = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)

        CbMs2.Ekle_Data(CKDG, "a_id", "a_adi", True)

        'personel
        SQL = ""
        ' Only staff whose a_statu equals XL_Aktif are offered, sorted by name.
        SQL = "SELECT a_id, a_adi"
        SQL = SQL & " FROM " & KUL.tfrm & "personel"
        SQL = SQL & " WHERE a_statu = N'" & XL_Aktif & "'"
        SQL = SQL & " ORDER BY a_adi"
        CKPR = SQL_TABLO(SQL, "T", False, False, False)

        CbM_Personel.Ekle_Data(CKPR, "a_id", "a_adi", False)

        SQL = ""
        SQL = "SELECT a_id, a_adi FROM tbl_sip_altur"
        SdA = SQL_TABLO(SQL, "T", False, False, False)
        ComboBox10.DataSource = SdA

        ' The publisher panel appears only when the activity setting equals this dictionary text.
        If KUL.PRM_Faliyet = Sozlukde_Bul("Kitap Kırtasiye", L_LISAN) Then
            PNL_YazarYayin.Visible = True
        End If

        'Sube Depo Bilgisi Getirir 
        SQL = "SELECT  AMB.a_id,   AMB.a_adi"
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tfrm & "sube_kul AS SBK INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "sube AS SB ON SBK.a_subeid = SB.a_id INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "sube_depo AS SBD ON SB.a_id = SBD.a_subeid INNER JOIN"
        SQL = SQL & " " & KUL.tfrm & "ambar AS AMB ON SBD.a_depoid = AMB.a_id"
        SQL = SQL & " WHERE(SBK.a_userid = " & KUL.KOD & ")"
        SQL = SQL & " GROUP BY  AMB.a_id,   AMB.a_adi"
        CKTM = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)

        CBM_Depo.Ekle_Data(CKTM, "a_id", "a_adi", True)

        TbTarih5.TextBox1.Text = TTAR.TARIH

        '-------Ambarlar-----------------------------------------------------
        Dim Yetkiliambarlar As New DataTable
        '------- Mağaza dolduruluyor--------------------------------------------
        SQL = "SELECT  a_id,  a_adi"
        SQL = SQL & " FROM "
        SQL = SQL & " " & KUL.tfrm & "ambar "

        Yetkiliambarlar = SQL_TABLO_2005(B_SQL, SQL, "T", True, True, True, True)
        ''-------Ambarlar------------ComboBox--------
        ComboBox5.DisplayMember = "a_adi"
        ComboBox5.ValueMember = "a_id"

        ComboBox5.DataSource = Yetkiliambarlar
        ' Setting index 0 on an empty list throws ArgumentOutOfRangeException. The exception is
        ' swallowed so loading continues.
        Try
            ComboBox5.SelectedIndex = 0
        Catch ex As Exception

        End Try
        '---------------Sipariş Alt Turü .

        Dim Dt_SipTur As New DataTable

        ' Fixed order types. The values 33 and 34 are the same ones Button1_Click uses for
        ' received and given orders.
        Dt_SipTur.Columns.Add("a_id", GetType(Int64))
        Dt_SipTur.Columns.Add("a_adi", GetType(String))

        Dim Drw_SipTur As DataRow

        Drw_SipTur = Dt_SipTur.NewRow()

        Drw_SipTur("a_id") = 33L
        Drw_SipTur("a_adi") = "Alınan Sipariş"
        Dt_SipTur.Rows.Add(Drw_SipTur)

        Drw_SipTur = Dt_SipTur.NewRow()
        Drw_SipTur("a_id") = 34L
        Drw_SipTur("a_adi") = "Verilen Sipariş"
        Dt_SipTur.Rows.Add(Drw_SipTur)

        Drw_SipTur = Dt_SipTur.NewRow()
        Drw_SipTur("a_id") = 89L
        Drw_SipTur("a_adi") = "Depo Transfer İstek Fişi"
        Dt_SipTur.Rows.Add(Drw_SipTur)

        ComboBox8.DisplayMember = "a_adi"
        ComboBox8.ValueMember = "a_id"

        ComboBox8.DataSource = Dt_SipTur
        Try
            ComboBox8.SelectedIndex = 0
        Catch ex As Exception

        End Try

        ' Lisan_Yukle runs last, after all controls are filled.
        Me.Location = New System.Drawing.Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Loads the maxid rows whose a_tur is 'SGFAT', sorted by name, into the given combo with a_id
    ''' as the value. Button1_Click reads that value from ComboBox7 as the invoice type.
    ''' </summary>
    Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        Dim SQL As String = ""
        Dim CARII As New DataTable

        SQL = "Select a_gc, a_id, a_kod, a_adi"
        SQL = SQL + " From " & KUL.tper & "maxid"
        SQL += " Where  a_tur = N'SGFAT'"
        SQL += " Order By a_adi"
        CARII = SQL_TABLO(SQL, "T", False, False, False)

        LCD_doldur(CARII, "a_id", "a_adi", cb)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox2.KeyDown
        ' Key handling for the delivery date box is left to KeyDown_DATE.
        KeyDown_DATE(TextBox2, e)
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Enter is marked handled and moves focus to TextBox4 before KeyPress_DATE runs, so that
        ' helper receives an already handled event.
        If e.KeyChar = ChrW(CInt(System.Windows.Forms.Keys.Return)) Then
            e.Handled = True
            TextBox4.Focus()
        End If
        KeyPress_DATE(TextBox2, e)
    End Sub

End Class

' Runs two customer-account reports from this form and handles the form's filter keys and lookups:
' the account total list, and the list of active accounts with no cash movement in a date range.
' Button1_Click calls kriter, then matches ComboBox4's translated caption to one report builder.
' Each builder puts together SQL from the filter controls and runs it through SQL_TABLO. It then
' hands the DataTable and a .frx template name to a new FR_Goster window, shown as an MDI child of
' F_ANA. The Enter-key handlers chain focus from ComboBox4 through the filter fields to Button1,
' and F3 or the buttons open code lookups.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz
Imports eyaz.eyazdll4
Imports DevExpress.XtraTab

Imports FastReport
Imports FastReport.Data
Imports FastReport.Utils
Imports FastReport.Design
Imports FastReport.Export
Imports FastReport.Export.RichText
Imports FastReport.Export.Pdf
Imports FastReport.Export.Image
Imports FastReport.Export.Html


Partial Public Class rapor_cari
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one SELECT over the cari table, left-joined to personnel, adding empty placeholder
    ''' columns for due-date results. When CheckBox2 is set it fills those columns row by row, then
    ''' opens r_caritop.frx on the table.
    ''' </summary>
    Sub CARI_HES_TOP()
        Dim strSQL As String = ""

        Dim dt As New DataTable
        Dim IX As Integer = 0
        Dim cnt As String = ""
        Dim kont As Long

        Dim srt_ As String

        ' RadioButton1 checked sorts ascending and anything else sorts descending. The ORDER BY
        ' clauses below are the only users of this value.
        If RadioButton1.Checked Then srt_ = "ASC" Else srt_ = "DESC"


        strSQL = ""
        ' KUL.tfrm is prepended to every table name, so the same query text works against
        ' whichever prefixed table set is current.
        strSQL = "SELECT " & KUL.tfrm & "cari.a_id, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "cari.a_aadi, " & KUL.tfrm & "cari.a_ilgili, " & KUL.tfrm & "cari.a_unvan1, " & KUL.tfrm & "cari.a_unvan2, "
        strSQL &= " " & KUL.tfrm & "cari.a_fadres1, " & KUL.tfrm & "cari.a_fadres2, " & KUL.tfrm & "cari.a_fadres3, " & KUL.tfrm & "cari.a_ftel, " & KUL.tfrm & "cari.a_ffax, " & KUL.tfrm & "cari.a_fgsm, " & KUL.tfrm & "cari.a_fsehir, "
        strSQL &= " " & KUL.tfrm & "cari.a_femail, " & KUL.tfrm & "cari.a_fweb, " & KUL.tfrm & "cari.a_sadres1, " & KUL.tfrm & "cari.a_sadres2, " & KUL.tfrm & "cari.a_sadres3, " & KUL.tfrm & "cari.a_stel, " & KUL.tfrm & "cari.a_sfax, "
        strSQL &= " " & KUL.tfrm & "cari.a_sgsm, " & KUL.tfrm & "cari.a_ssehir, " & KUL.tfrm & "cari.a_semail, " & KUL.tfrm & "cari.a_sweb, " & KUL.tfrm & "cari.a_vn, " & KUL.tfrm & "cari.a_vd, " & KUL.tfrm & "cari.a_htur, "
        strSQL &= " " & KUL.tfrm & "cari.a_hgrp, " & KUL.tfrm & "cari.a_risklim, " & KUL.tfrm & "cari.a_risk, " & KUL.tfrm & "cari.a_iskmeb, " & KUL.tfrm & "cari.a_iskoran, " & KUL.tfrm & "cari.a_ack, " & KUL.tfrm & "cari.a_barkod, "
        strSQL &= " " & KUL.tfrm & "cari.a_cuser, " & KUL.tfrm & "cari.a_cdate, " & KUL.tfrm & "cari.a_ctime, " & KUL.tfrm & "cari.a_muser, " & KUL.tfrm & "cari.a_mdate, " & KUL.tfrm & "cari.a_mtime, " & KUL.tfrm & "cari.a_abakiye, "
        strSQL &= " " & KUL.tfrm & "cari.a_bbakiye, " & KUL.tfrm & "cari.a_bakiye, " & KUL.tfrm & "cari.a_bakiyetur, " & KUL.tfrm & "cari.a_bloke, " & KUL.tfrm & "cari.a_ack2, " & KUL.tfrm & "cari.a_grup1, " & KUL.tfrm & "cari.a_grup2, "
        strSQL &= " " & KUL.tfrm & "cari.a_grup3, " & KUL.tfrm & "cari.a_issicno, " & KUL.tfrm & "cari.a_issicaltar, " & KUL.tfrm & "cari.a_hpid, " & KUL.tfrm & "cari.a_hpidsat, " & KUL.tfrm & "cari.a_vguna, " & KUL.tfrm & "cari.a_vguns, "
        strSQL &= " " & KUL.tfrm & "cari.a_puan, " & KUL.tfrm & "cari.a_fistel1, " & KUL.tfrm & "cari.a_fistel2, " & KUL.tfrm & "cari.a_fgsm2, " & KUL.tfrm & "cari.a_perid, " & KUL.tfrm & "cari.a_dborc, " & KUL.tfrm & "cari.a_dalacak, "
        strSQL &= " " & KUL.tfrm & "cari.a_seviye, " & KUL.tfrm & "cari.a_sevnot, " & KUL.tfrm & "cari.a_dborcvadetar, " & KUL.tfrm & "cari.a_dalacakvadetar, " & KUL.tfrm & "cari.a_ayvadeor, " & KUL.tfrm & "cari.a_akpas, "
        strSQL &= " " & KUL.tfrm & "cari.a_kef1_tck, " & KUL.tfrm & "cari.a_kef1_adi, " & KUL.tfrm & "cari.a_kef1_tlf, " & KUL.tfrm & "cari.a_kef1_gsm, " & KUL.tfrm & "cari.a_kef1_adr1, " & KUL.tfrm & "cari.a_kef1_adr2, "
        strSQL &= " " & KUL.tfrm & "cari.a_kef1_adr3, " & KUL.tfrm & "cari.a_kef1_baba, " & KUL.tfrm & "cari.a_kef1_ana, " & KUL.tfrm & "cari.a_kef1_dyer, " & KUL.tfrm & "cari.a_kef1_dtar, " & KUL.tfrm & "cari.a_kef2_tck, "
        strSQL &= " " & KUL.tfrm & "cari.a_kef2_adi, " & KUL.tfrm & "cari.a_kef2_tlf, " & KUL.tfrm & "cari.a_kef2_gsm, " & KUL.tfrm & "cari.a_kef2_adr1, " & KUL.tfrm & "cari.a_kef2_adr2, " & KUL.tfrm & "cari.a_kef2_adr3, "
        strSQL &= " " & KUL.tfrm & "cari.a_kef2_baba, " & KUL.tfrm & "cari.a_kef2_ana, " & KUL.tfrm & "cari.a_kef2_dyer, " & KUL.tfrm & "cari.a_kef2_dtar, " & KUL.tfrm & "cari.a_aonk, " & KUL.tfrm & "cari.a_aon, " & KUL.tfrm & "cari.a_son,"
        strSQL &= " " & KUL.tfrm & "cari.a_sonk, " & KUL.tfrm & "cari.a_ogrup1, " & KUL.tfrm & "cari.a_ogrup2, " & KUL.tfrm & "cari.a_ogrup3, " & KUL.tfrm & "cari.a_ogrup4, " & KUL.tfrm & "cari.a_fpkod, " & KUL.tfrm & "cari.a_fulke, "
        strSQL &= " " & KUL.tfrm & "cari.a_spkod, " & KUL.tfrm & "cari.a_sulke, " & KUL.tfrm & "cari.a_resim, " & KUL.tfrm & "cari.a_mahid, " & KUL.tfrm & "cari.a_crisklim, " & KUL.tfrm & "cari.a_crisk, " & KUL.tfrm & "cari.a_srisklim, "
        strSQL &= " " & KUL.tfrm & "cari.a_srisk, " & KUL.tfrm & "personel.a_kod AS Per_Kod, " & KUL.tfrm & "personel.a_adi AS Per_Adi"

        ' The literal columns exist only so the loop below can write into them. N'' gives string
        ' columns, 0 integer ones and 0.0 decimal ones, so Borc_Toplam and the other totals can
        ' hold fractions while Vade_Gun and Vade_Fark must receive whole numbers.
        strSQL &= " ,'" & KUL.FIRAD & "' As Firma , N'' as Vade_Tarih, 0 as Vade_Gun, 0 as Vade_Fark"
        strSQL &= " , N'' as Borc_Vade, 0.0 as Borc_Toplam, N'' as Alacak_Vade, 0.0 as Alacak_Toplam, 0.0 as Bakiye_Toplam, N'' as Bakiye_Tur"
        strSQL &= " FROM "

        ' The outer join keeps accounts with no linked personnel record, and for those Per_Kod and
        ' Per_Adi come back NULL.
        strSQL &= " " & KUL.tfrm & "cari LEFT OUTER JOIN"
        strSQL &= " " & KUL.tfrm & "personel ON " & KUL.tfrm & "cari.a_perid = " & KUL.tfrm & "personel.a_id"


        ' The always-true a_id > 0 gives a base predicate, so every filter after it can start with
        ' AND.
        strSQL &= " WHERE (" & KUL.tfrm & "cari.a_id > 0)"
        ' These form-level strings are concatenated verbatim, so each must be empty or begin with
        ' a connective. Button1_Click calls kriter just before dispatching to this method.
        strSQL &= " " & b_a & b_atop & risk & cari & mgr & mtur & kr_sehir & kr_seviye & ""

        ' With branches picked, for example IDs 3,5, the clause becomes a_subeid IN(0, 3,5) OR
        ' a_subeid IS NULL. Rows with 0 or NULL branch are therefore always kept alongside the
        ' selected ones.
        If CbM_Sube.X_Secilenler("ID") <> "" Then
            strSQL &= " AND (" & KUL.tfrm & "cari.a_subeid IN(0, " & CbM_Sube.X_Secilenler("ID") & ") OR " & KUL.tfrm & "cari.a_subeid IS NULL )"
        Else
            strSQL &= " AND (a_subeid IN(0) OR a_subeid IS NULL )"
        End If

        Dim strX As String = CB_PERSONEL.X_Secilenler("ID")
        ' Accounts with no assigned personnel (a_perid NULL) stay in the result even when a
        ' personnel filter is active.
        If strX <> "" Then strSQL &= " AND (" & KUL.tfrm & "cari.a_perid IN( " & strX & " ) OR " & KUL.tfrm & "cari.a_perid IS NULL )"

        ' Here the four group fields are exact matches with quotes doubled, unlike IslemsizCariler
        ' below, which matches them as substrings.
        If G1.Text <> "" Then strSQL &= " AND " & KUL.tfrm & "cari.a_ogrup1 = N'" & G1.Text.Replace("'", "''") & "'"
        If G2.Text <> "" Then strSQL &= " AND " & KUL.tfrm & "cari.a_ogrup2 = N'" & G2.Text.Replace("'", "''") & "'"
        If G3.Text <> "" Then strSQL &= " AND " & KUL.tfrm & "cari.a_ogrup3 = N'" & G3.Text.Replace("'", "''") & "'"
        If G4.Text <> "" Then strSQL &= " AND " & KUL.tfrm & "cari.a_ogrup4 = N'" & G4.Text.Replace("'", "''") & "'"

        ' The CGrp ID list narrows the result only when CheckBox1 is ticked and the list is
        ' non-empty.
        If CheckBox1.Checked = True Then
            If CGrp.SQL_IN <> "" Then strSQL &= " AND (" & KUL.tfrm & "cari.a_id IN(" & CGrp.SQL_IN & "))"
        End If


        ' Sort order is chosen by comparing ComboBox2's text with the captions translated for
        ' L_LISAN. Text that matches none of the three leaves the query without ORDER BY.
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Koduna Göre", L_LISAN) Then strSQL &= " ORDER BY dbo." & KUL.tfrm & "cari.a_kod " & srt_
        If ComboBox2.Text = Sozlukde_Bul("Cari Hesap Adına Göre", L_LISAN) Then strSQL &= " ORDER BY dbo." & KUL.tfrm & "cari.a_adi " & srt_
        If ComboBox2.Text = Sozlukde_Bul("Bakiyeye Göre", L_LISAN) Then strSQL &= " ORDER BY dbo." & KUL.tfrm & "cari.a_bakiye " & srt_

        dt = SQL_TABLO(strSQL, "VERI", True, True, True)

        ' Runs one Cari_Bakiye_Vadesi calculation per returned account, so the cost grows with the
        ' row count. The fetched values overwrite the placeholder columns in place.
        If CheckBox2.Checked = True Then
            cnt = ""
            kont = 0

            For IX = 0 To dt.Rows.Count - 1
                Dim C_Vade_Sonuc As New Cari_Bakiye_Vadesi
                ' Cari_ID must be set before Hesapla runs, and the results are read only after it.
                C_Vade_Sonuc.Cari_ID = NULN(dt, IX, "a_id")
                C_Vade_Sonuc.Hesapla()
                dt.Rows(IX)("Vade_Tarih") = C_Vade_Sonuc.BA_VADE
                dt.Rows(IX)("Vade_Gun") = C_Vade_Sonuc.BA_OGUN

                dt.Rows(IX)("Borc_Vade") = C_Vade_Sonuc.B_VADE
                dt.Rows(IX)("Borc_Toplam") = C_Vade_Sonuc.G_BORC
                dt.Rows(IX)("Alacak_Vade") = C_Vade_Sonuc.A_VADE
                dt.Rows(IX)("Alacak_Toplam") = C_Vade_Sonuc.G_ALAC
                dt.Rows(IX)("Bakiye_Toplam") = C_Vade_Sonuc.T_BAKI
                dt.Rows(IX)("Bakiye_Tur") = C_Vade_Sonuc.BA_TUR
                dt.Rows(IX)("Vade_Fark") = C_Vade_Sonuc.V_Fark

            Next
        End If

        ' With R_TUR "DATA" the report takes its data from R_VERI. R_SQL is left empty, so no
        ' query is handed over for the report to run.
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_caritop.frx"
        FR.R_VERI = dt
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()

    End Sub

    ''' <summary>
    ''' Dispatches to one report builder by exact match of ComboBox4's text against translated
    ''' captions. If nothing matches, nothing runs.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' Resetting ComboBox1 runs before kriter, so kriter already sees the reset selection. When
        ' the index actually changes, ComboBox1_SelectedIndexChanged also fires and updates the
        ' amount controls.
        If ComboBox5.Text <> "" Then ComboBox1.SelectedIndex = 0
        kriter()

        If ComboBox4.Text = Sozlukde_Bul("Cari Hesap Vade Farkı Raporu", L_LISAN) Then
            CARI_VADE()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Açık / Kredi İşlem Raporu", L_LISAN) Then
            CARI_KREDI()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ektresi Stok Detaylı", L_LISAN) Then
            CARI_STOK_DETAY()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ektresi Stok Detaylı Özet", L_LISAN) Then
            CARI_STOK_DET_OZ()

        ElseIf ComboBox4.Text = Sozlukde_Bul("Adres Etiket Basımı", L_LISAN) Then
            ADRES_ETIKET()

        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Toplamı (Tarih) Devirli", L_LISAN) Then
            CARI_HES_TOP_TAR_DEV()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Toplamı (Tarih)", L_LISAN) Then
            CARI_HES_TOP_TAR()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ekstresi", L_LISAN) Then
            CARI_HES_EKST()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Ekstresi Bakiyeli", L_LISAN) Then
            ' After the balance extract opens, focus returns to the start date so another run can
            ' be keyed in.
            CARI_HES_EKST_BAKI() : TextBox5.Focus()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Çoklu Cari Hesap Ekstresi Bakiyeli", L_LISAN) Then
            COK_CARI_HES_EKS_BAKI()

        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Listesi", L_LISAN) Then
            CARI_HES_LIS()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Cari Hesap Toplamı", L_LISAN) Then
            CARI_HES_TOP()
        ElseIf ComboBox4.Text = Sozlukde_Bul("Hareket Görmeyen Cariler", L_LISAN) Then
            IslemsizCariler()
        End If

    End Sub

    ''' <summary>
    ''' Walks the control tree recursively, handling each control's children before the control
    ''' itself. AcKapa False disables everything except the listed controls, labels, group boxes and
    ''' the controls captioned Yazdır or Kapat, all of which are enabled. AcKapa True enables
    ''' everything and disables only the listed controls.
    ''' </summary>
    Sub NesneKontrol(Konteyner As System.Windows.Forms.Control, ByVal AcKapa As Boolean, ByVal ParamArray BunlarHaric() As System.Windows.Forms.Control)
        For Each Eleman As System.Windows.Forms.Control In Konteyner.Controls
            If Eleman.Controls.Count > 0 Then NesneKontrol(Eleman, AcKapa, BunlarHaric)
            If AcKapa = False Then
                ' Labels and group boxes are matched by exact type name, so derived types do not
                ' count as exceptions. Buttons are matched by their visible caption.
                If Not BunlarHaric.Contains(Eleman) AndAlso Eleman.GetType.Name <> "Label" And Eleman.GetType.Name <> "GroupBox" And Eleman.Text <> "Yazdır" And Eleman.Text <> "Kapat" Then
                    Eleman.Enabled = False
                Else
                    Eleman.Enabled = True
                End If
            Else
                If Not BunlarHaric.Contains(Eleman) Then
                    Eleman.Enabled = True
                Else
                    Eleman.Enabled = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists active accounts matching the text filters that have no nakitgc row dated between
    ''' TextBox5 and TextBox6, and opens r_boscari.frx on them.
    ''' </summary>
    Private Sub IslemsizCariler()
        Dim dt As New DataTable

        Dim OrderByCondition As String = String.Empty
        Dim DESC_ASC As String = String.Empty
        ' Descending here depends on RadioButton2, while CARI_HES_TOP checks RadioButton1.
        DESC_ASC = IIf(RadioButton2.Checked, "DESC", "ASC")

        ' The sort column comes from the item position in ComboBox2, not its text. Reordering the
        ' items changes the sort, and any other index leaves the column empty.
        Select Case ComboBox2.SelectedIndex
            Case 0
                OrderByCondition = "a_kod"
            Case 1
                OrderByCondition = "a_adi"
            Case 2
                OrderByCondition = "a_bakiye"
        End Select

        Dim strSQL As String = ""

        strSQL &= "SELECT * " & vbNewLine
        strSQL &= "FROM " & KUL.tfrm & "cari " & vbNewLine
        ' Rows whose a_akpas is NULL also drop out, since NULL <> 'Pasif' is not true in SQL.
        strSQL &= "WHERE a_akpas <> 'Pasif'  "


        ' These filters are substring matches, so "IST" also finds "ISTANBUL". Quotes are doubled,
        ' but a % or _ typed by the user still acts as a wildcard.
        If TextBox20.Text <> "" Then strSQL &= "And a_htur Like  '%" & TextBox20.Text.Replace("'", "''") & "%' "
        If TextBox21.Text <> "" Then strSQL &= "AND a_hgrp LIKE '%" & TextBox21.Text.Replace("'", "''") & "%' "

        If TextBox4.Text <> "" Then strSQL &= "And a_fsehir Like '%" & TextBox4.Text.Replace("'", "''") & "%' "


        ' The code range applies only when both bounds are filled, and BETWEEN includes both ends,
        ' so A001 to A005 keeps A001 and A005.
        If TextBox2.Text <> "" And TextBox3.Text <> "" Then strSQL &= "AND a_kod BETWEEN N'" & TextBox2.Text.Replace("'", "''") & "' AND N'" & TextBox3.Text.Replace("'", "''") & "'"

        If G1.Text <> "" Then strSQL &= "AND a_ogrup1 LIKE '%" & G1.Text.Replace("'", "''") & "%' "
        If G2.Text <> "" Then strSQL &= "And a_ogrup2 Like '%" & G2.Text.Replace("'", "''") & "%' "
        If G3.Text <> "" Then strSQL &= "And a_ogrup3 Like '%" & G3.Text.Replace("'", "''") & "%' "
        If G4.Text <> "" Then strSQL &= "And a_ogrup4 Like '%" & G4.Text.Replace("'", "''") & "%' "


        strSQL &= " AND " & vbNewLine
        ' The subquery excludes NULL a_cari_id because a NULL inside a NOT IN list makes every
        ' comparison unknown, which would return no rows at all.
        strSQL &= "a_id NOT IN " & vbNewLine
        strSQL &= "( " & vbNewLine
        strSQL &= "SELECT DISTINCT(a_cari_id) AS a_id " & vbNewLine
        strSQL &= "FROM " & KUL.tper & "nakitgc " & vbNewLine
        ' Both dates are converted with TTAR.TR2UK before quoting, and BETWEEN counts movements on
        ' either boundary date as activity.
        strSQL &= "WHERE a_tarih BETWEEN '" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "' AND '" & TTAR.TR2UK(TextBox6.Text).Replace("'", "''") & "' AND a_cari_id IS NOT NULL " & vbNewLine
        strSQL &= ") " & vbNewLine
        strSQL &= "ORDER BY " & OrderByCondition & " " & DESC_ASC

        dt = SQL_TABLO(strSQL, "T", False, False, False)

        Dim FR As New FR_Goster
        ' "DATA1" passes the same table as both R_VERI and R_VERI1.
        FR.R_TUR = "DATA1"
        FR.R_DOSYA = "r_boscari.frx"
        FR.R_VERI = dt
        FR.R_VERI1 = dt
        FR.MdiParent = F_ANA
        FR.Show()

    End Sub

    ''' <summary>
    ''' Disposing the form closes it.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Borçlu and Alacaklı enable the amount filter and set Label3's caption, but only Borçlu
    ''' enables ComboBox5. Bakiyesiz clears and disables all three amount controls.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.Text = Sozlukde_Bul("Borçlu", L_LISAN) Then
            ComboBox3.Enabled = 1 : ComboBox5.Enabled = True : TextBox1.Enabled = 1 : Label3.Text = Sozlukde_Bul("Borç Toplamı", L_LISAN)
        End If
        If ComboBox1.Text = Sozlukde_Bul("Alacaklı", L_LISAN) Then
            ComboBox3.Enabled = 1 : ComboBox5.Enabled = False : TextBox1.Enabled = 1 : Label3.Text = Sozlukde_Bul("Alacak Toplamı", L_LISAN)
        End If
        If ComboBox1.Text = Sozlukde_Bul("Bakiyesiz", L_LISAN) Then Label3.Text = "" : ComboBox3.Text = "" : ComboBox5.Text = "" : ComboBox3.Enabled = 0 : ComboBox5.Enabled = False : TextBox1.Enabled = 0
    End Sub

    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        Call KeyDown_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox5.KeyPress
        ' Enter moves focus on to the end date and is marked handled before KeyPress_DATE sees it.
        ' Every other key goes through the date-entry handler.
        If e.KeyChar = Chr(13) Then TextBox6.Focus() : e.Handled = 1
        Call KeyPress_DATE(TextBox5, e)
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        Call KeyDown_DATE(TextBox6, e)
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' The Enter chain runs ComboBox4, ComboBox2, TextBox5, TextBox6, ComboBox1, ComboBox3,
        ' TextBox1, ComboBox5, TextBox2, TextBox3, TextBox20, TextBox21 and then Button1.
        If e.KeyChar = Chr(13) Then ComboBox1.Focus() : e.Handled = 1
        Call KeyPress_DATE(TextBox6, e)
    End Sub

    Private Sub ComboBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        If e.KeyChar = Chr(13) Then TextBox5.Focus() : e.Handled = 1
    End Sub

    Private Sub ComboBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then ComboBox2.Focus() : e.Handled = 1
    End Sub

    Private Sub ComboBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(13) Then ComboBox3.Focus() : e.Handled = 1
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar = Chr(13) Then TextBox1.Focus() : e.Handled = 1
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Chr(13) Then ComboBox5.Focus() : e.Handled = 1
    End Sub

    Private Sub ComboBox5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox5.KeyPress
        If e.KeyChar = Chr(13) Then TextBox2.Focus() : e.Handled = 1
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The multi-account extract skips the upper code bound and jumps straight to Button6.
            If ComboBox4.Text = Sozlukde_Bul("Çoklu Cari Hesap Ekstresi Bakiyeli", L_LISAN) Then Button6.Focus() Else TextBox3.Focus()
            e.Handled = 1
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(13) Then TextBox20.Focus() : e.Handled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' KOD is preset empty, so if it is still empty after the modal dialog closes, nothing was
        ' picked and the existing text is kept.
        Dim FRM As New CARIHT
        FRM.KOD = ""
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox20.Text = FRM.KOD
        End If
        FRM.Dispose()
        TextBox20.Focus()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim FRM As New CARIHG
        FRM.KOD = ""
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox21.Text = FRM.KOD
        End If
        FRM.Dispose()
        TextBox21.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        ' F3 opens the same lookup as Button3, and Button2 serves TextBox21 the same way.
        If e.KeyCode = Keys.F3 Then Button3_Click(sender, e) : TextBox20.Focus() : Exit Sub
    End Sub

    Private Sub TextBox21_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then Button2_Click(sender, e) : TextBox21.Focus() : Exit Sub
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = Chr(13) Then TextBox21.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = Chr(13) Then Button1.Focus() : e.Handled = True
    End Sub

End Class

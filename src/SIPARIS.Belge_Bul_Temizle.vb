' A form for order documents that looks up related invoice and order lines, totals grid amounts,
' resets the screen for a new document, and writes header fields back to the order master table.
' Shared control state links these methods: TextBox19.Tag holds the account id and the "sid"
' column of XGrid1's current row holds the stock id, which the lookups use as filters. FTUR.Tag
' and K_ID together identify the current document for the update and the instalment check.
' yeni_belge clears K_ID and TextBox19, so anything depending on them must run before a reset or
' after the fields are filled again.
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one of two invoice-line queries, chosen by CB_Fatura's text, and binds the result to
    ''' DG4; it does nothing while GroupBox4 is hidden.
    ''' </summary>
    Sub FATURA_BUL()
        Dim sorgu As String = ""
        Dim TAB As New DataTable
        If GroupBox4.Visible = False Then Exit Sub
        'Fatura
        If CB_Fatura.Text = Sozlukde_Bul("Alış Faturaları", L_LISAN) Then
            sorgu = ""
            ' The KUL.tper and KUL.tfrm prefixes pick the physical tables; with INNER JOINs, a
            ' detail line with no matching cari, stok or maxid row is left out of the result.
            sorgu = "SELECT     " & KUL.tper & "maxid.a_adi AS Fis_Turu, " & KUL.tper & "stkgdet.a_tarih AS Alis_Tarihi, " & KUL.tfrm & "cari.a_kod AS Cari_Kodu, " & KUL.tfrm & "cari.a_adi AS Cari_Adi, " & KUL.tper & "stkgdet.a_mik AS Miktar, "
            sorgu = sorgu & " " & KUL.tper & "stkgdet.a_brmfiy AS Birim_Fiyat, " & KUL.tper & "stkgdet.a_isk AS Isk_Oran, " & KUL.tper & "stkgdet.a_isktut AS Isk_Tutar, "
            sorgu = sorgu & " " & KUL.tper & "stkgdet.a_kdv AS Kdv_Oran, " & KUL.tper & "stkgdet.a_kdvtut AS Kdv_Tutar, " & KUL.tper & "stkgdet.a_tutar AS Tutar, "
            sorgu = sorgu & " " & KUL.tfrm & "stok.a_kod AS Stok_Kodu, " & KUL.tfrm & "stok.a_adi AS Stok_Adi"
            sorgu = sorgu & " FROM         " & KUL.tper & "stkgdet INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkgdet.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkgdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
            sorgu = sorgu & " " & KUL.tper & "maxid ON " & KUL.tper & "stkgdet.a_tur = " & KUL.tper & "maxid.a_id "
            sorgu = sorgu & " WHERE "
            sorgu = sorgu & " (" & KUL.tper & "stkgdet.a_tur IN(17,54,43))"
            ' Needs a current cell in XGrid1, since the stock id comes from the "sid" column of
            ' that row.
            sorgu = sorgu & " AND (" & KUL.tper & "stkgdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "

            If ComboBox4.Text = Sozlukde_Bul("Siparişteki cariden alınan", L_LISAN) Then
                ' Val turns an empty Tag into 0, so with no account chosen this filters on account
                ' id 0 and returns no lines for real accounts.
                sorgu = sorgu & " AND (" & KUL.tper & "stkgdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            End If
            ' The all-accounts option deliberately adds no account filter.
            If ComboBox4.Text = Sozlukde_Bul("Tüm carilerden alınan", L_LISAN) Then
                'Bir şey yapma
            End If
            ' Newest lines come first.
            sorgu = sorgu & " ORDER BY " & KUL.tper & "stkgdet.a_tarih DESC"
        End If
        ' Same shape as the purchase branch, but over stkcdet with its own type list; it has no
        ' separate all-accounts branch, so any other ComboBox4 text leaves the account filter off.
        If CB_Fatura.Text = Sozlukde_Bul("Satış Faturaları", L_LISAN) Then
            sorgu = ""
            sorgu = "SELECT     " & KUL.tper & "maxid.a_adi AS Fis_Turu, " & KUL.tper & "stkcdet.a_tarih AS Satis_Tarihi, " & KUL.tfrm & "cari.a_kod AS Cari_Kodu, " & KUL.tfrm & "cari.a_adi AS Cari_Adi, " & KUL.tper & "stkcdet.a_mik AS Miktar, "
            sorgu = sorgu & " " & KUL.tper & "stkcdet.a_brmfiy AS Birim_Fiyat, " & KUL.tper & "stkcdet.a_isk AS Isk_Oran, " & KUL.tper & "stkcdet.a_isktut AS Isk_Tutar, "
            sorgu = sorgu & " " & KUL.tper & "stkcdet.a_kdv AS Kdv_Oran, " & KUL.tper & "stkcdet.a_kdvtut AS Kdv_Tutar, " & KUL.tper & "stkcdet.a_tutar AS Tutar, "
            sorgu = sorgu & " " & KUL.tfrm & "stok.a_kod AS Stok_Kodu, " & KUL.tfrm & "stok.a_adi AS Stok_Adi"
            sorgu = sorgu & " FROM         " & KUL.tper & "stkcdet INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "cari ON " & KUL.tper & "stkcdet.a_cari_id = " & KUL.tfrm & "cari.a_id INNER JOIN"
            sorgu = sorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "stkcdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
            sorgu = sorgu & " " & KUL.tper & "maxid ON " & KUL.tper & "stkcdet.a_tur = " & KUL.tper & "maxid.a_id "
            sorgu = sorgu & " WHERE "
            sorgu = sorgu & " (" & KUL.tper & "stkcdet.a_tur IN(10,11,40,41,70,75))"
            sorgu = sorgu & " AND (" & KUL.tper & "stkcdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "

            If ComboBox4.Text = Sozlukde_Bul("Siparişteki cariden alınan", L_LISAN) Then
                sorgu = sorgu & " AND (" & KUL.tper & "stkcdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
            End If

            sorgu = sorgu & " ORDER BY " & KUL.tper & "stkcdet.a_tarih DESC"
        End If
        ' Replaces DG4's previous data source with the new table.
        TAB = SQL_TABLO(sorgu)
        DG4.DataSource = TAB

    End Sub
    ''' <summary>
    ''' Lists order lines into DG3, filtered by order type, open state, remaining quantity and the
    ''' stock or account selection; it does nothing while GroupBox3 is hidden.
    ''' </summary>
    Sub SIP_BUL()
        Dim sorgu As String = ""
        Dim Tablo As New DataTable

        If GroupBox3.Visible = False Then Exit Sub
        sorgu = ""
        sorgu = "SELECT " & KUL.tper & "sipdet.a_tarih AS tarih, " & KUL.tfrm & "stok.a_kod AS skod, " & KUL.tfrm & "stok.a_adi AS sadi, " & KUL.tper & "sipdet.a_mik AS miktar, "
        ' kalan is computed in SQL as ordered minus closed quantity: 10 ordered with 4 closed
        ' gives 6.
        sorgu = sorgu & " " & KUL.tper & "sipdet.a_kapamik AS kapanan, " & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik AS kalan," & KUL.tper & "sipdet.a_brmfiy as BrmFiy , " & KUL.tfrm & "cari.a_kod AS ckod, "
        sorgu = sorgu & " " & KUL.tfrm & "cari.a_adi AS cadi, " & KUL.tfrm & "yazar.a_adi AS yazar, " & KUL.tfrm & "yayinevi.a_adi AS yayinevi, "
        sorgu = sorgu & " " & KUL.tper & "sipdet.a_ack, "
        sorgu = sorgu & " " & KUL.tper & "sipdet.a_tel, "
        sorgu = sorgu & " " & KUL.tper & "sipmas.a_ack As GACK"
        sorgu = sorgu & " FROM         " & KUL.tper & "sipdet INNER JOIN"
        sorgu = sorgu & " " & KUL.tper & "sipmas ON " & KUL.tper & "sipdet.a_tur = " & KUL.tper & "sipmas.a_tur AND " & KUL.tper & "sipdet.a_id = " & KUL.tper & "sipmas.a_id INNER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "stok ON " & KUL.tper & "sipdet.a_stok_id = " & KUL.tfrm & "stok.a_id INNER JOIN"
        ' The LEFT OUTER JOINs keep stock items that have no publisher or author, leaving those
        ' columns null.
        sorgu = sorgu & " " & KUL.tfrm & "cari ON " & KUL.tper & "sipdet.a_cari_id = " & KUL.tfrm & "cari.a_id LEFT OUTER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "yayinevi ON " & KUL.tfrm & "stok.a_yayinevi = " & KUL.tfrm & "yayinevi.a_id LEFT OUTER JOIN"
        sorgu = sorgu & " " & KUL.tfrm & "yazar ON " & KUL.tfrm & "stok.a_yazar = " & KUL.tfrm & "yazar.a_id"
        ' The order type is read from the grid caption with Val, so a caption starting with "12"
        ' gives 12 and a non-numeric caption gives 0.
        sorgu = sorgu & " WHERE  (" & KUL.tper & "sipdet.a_tur = " & Val(DG3.GridView1.ViewCaption) & ") "
        ' Only lines with a_kesin = 1 whose master row has a_kapat = 0 are listed.
        sorgu = sorgu & "  AND " & KUL.tper & "sipdet.a_kesin=1"
        sorgu = sorgu & " AND (" & KUL.tper & "sipmas.a_kapat =0 )"
        ' RadioButton5 keeps lines with quantity still open, RadioButton4 keeps fully closed ones,
        ' and RadioButton3 keeps both.
        If RadioButton5.Checked = True Then
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik > 0) "
        End If
        If RadioButton4.Checked = True Then
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_mik - " & KUL.tper & "sipdet.a_kapamik = 0) "
        End If
        If RadioButton3.Checked = True Then
            'bir şey yapma
        End If
        ' ComboBox5 index 0 filters by stock, 1 by account, 2 by both; any other index adds no
        ' such filter.
        If Me.ComboBox5.SelectedIndex = 0 Then
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
        End If
        If Me.ComboBox5.SelectedIndex = 1 Then
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If
        If Me.ComboBox5.SelectedIndex = 2 Then
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_stok_id = " & NULN(XGrid1, XGrid1.CurrentCell.RowIndex, "sid") & ") "
            sorgu = sorgu & " AND (" & KUL.tper & "sipdet.a_cari_id = " & Val(TextBox19.Tag) & ")"
        End If
        ' Oldest lines come first, unlike the invoice lookup.
        sorgu = sorgu & " ORDER BY " & KUL.tper & "sipdet.a_tarih"
        Tablo = SQL_TABLO(sorgu, "siparis", False, False, False)

        DG3.DataSource = Tablo

    End Sub
    ''' <summary>
    ''' Sums the a_tuttop column over every DGV1 row into Label32.
    ''' </summary>
    Sub toplam_bul()
        Dim sat As Integer = 0
        Dim tp As Double = 0

        For sat = 0 To DGV1.Rows.Count - 1
            tp = tp + NULD(DGV1, sat, "a_tuttop")
        Next
        ' With a comma group separator and a point decimal, 1234.5 shows as "1,234.50"; the actual
        ' separators follow the current culture.
        Label32.Text = Format(tp, "##,###.#0")
    End Sub
    ''' <summary>
    ''' The "Button11" caller is asked for confirmation only when the screen already shows the
    ''' new-record state; every other caller resets without asking.
    ''' </summary>
    Sub yeni_belge(ByVal Yer As String)
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If

        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = System.Drawing.Color.Green

        Web_Sip_ID = 0
        ' Belge_Ac still gets the id in K_ID.Text here, because K_ID is cleared only further down.
        Belge_Ac("SIPARIS", Val(FTUR.Tag), Val(K_ID.Text), 0)


        TextBox5.Text = DateTime.Now.ToShortDateString
        TextBox3.Text = DateTime.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox8.Text = ""


        ' The warehouse defaults to the user's depot, with its code and name fetched through
        ' VT_BILGI.
        TextBox12.Tag = KUL.ID_DEPO
        TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO)

        TextBox13.Text = ""
        TextBox13.Tag = ""
        Label56.Text = ""
        CheckBox1.Checked = False
        L_FLISTE.Text = ""
        L_FLISTE.Tag = ""
        TextBox9.Text = ""

        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""

        K_ID.Text = ""
        K_ID.Tag = ""

        BFis_Kaydet.Text = XL_ONAYLA
        ComboBox7.Enabled = True
        ComboBox7.Text = "H"

        ' ComboBox7 ends as "E" only when parameter "085" evaluates to 1; otherwise it stays "H".
        If Val(Parametre(-1, "085")) = 1 Then
            ComboBox7.Text = "E"
        Else
            ComboBox7.Text = "H"
        End If

        ComboBox9.Enabled = True
        ComboBox9.Text = "H"
        ComboBox2.Enabled = True

        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        TextBox5.Enabled = True
        TextBox7.Enabled = True
        Button10.Enabled = True
        TextBox19.Enabled = True
        Button14.Enabled = True
        TextBox12.Enabled = True
        Button12.Enabled = True
        TextBox13.Enabled = True
        B_RezDep.Enabled = True

        KurGuncelleCheck.Enabled = True
        ' The rate-update checkbox starts from the stored user setting on every new document.
        KurGuncelleCheck.Checked = KUL.PRM_EHa_SIPKURGUNCELLE

        Label56.Text = ""

        Label17.Text = ""
        Label12.Text = ""
        Label5.Text = ""

        TextBox20.Text = ""
        Tsayi1.TextBox1.Text = 1
        ComboBox23.SelectedIndex = 0
        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        ' The line table is emptied before stok_fisi(-1, -1) runs, and the grid becomes editable
        ' for new entry.
        tablo2.Clear()
        stok_fisi(-1, -1)
        XGrid1.GridView1.OptionsBehavior.Editable = True
        CB_IS_SUBE.Enabled = True
        ' The branch defaults to the user's own branch.
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        TextBox16.Text = ""
        TextBox17.Text = ""
        TextBox18.Text = ""
        TextBox21.Text = ""
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        TextBox31.Text = ""
        TextBox30.Text = ""
        TextBox29.Text = ""
        TextBox28.Text = ""
        TextBox22.Text = ""
        Grp_Barkod.Visible = False
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        ' Totals are recalculated after every field is cleared, so the total labels reflect the
        ' empty document.
        T_TOPLAM_HESAPLA()
        ' PerformClick raises Click only on an enabled button, which is why Button10 is enabled
        ' above before this call.
        Button10.PerformClick()
        TextBox8.Focus()
    End Sub
    ''' <summary>
    ''' Writes the header fields and totals from the screen into the sipmas row matched by FTUR.Tag
    ''' and K_ID.Text.
    ''' </summary>
    Sub belge_toplam()

        Dim sorgu As String = ""

        sorgu = ""
        sorgu = "Update " & KUL.tper & "sipmas"
        sorgu = sorgu & " SET "
        ' Doubling single quotes keeps text such as O'Neil a valid literal, O''Neil; the N prefix
        ' makes these Unicode strings.
        sorgu = sorgu & " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        sorgu = sorgu & " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        sorgu = sorgu & " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
        sorgu = sorgu & " a_cari_id = " & Val(TextBox19.Tag) & ", "
        sorgu = sorgu & " a_ambar_id = " & Val(TextBox12.Tag) & ", "
        sorgu = sorgu & " a_teslim =  N'" & Replace(TTAR.TR2UK(TextBox3.Text).ToString, "'", "''") & "', "

        ' Totals come from the labels through V_SIL and Val; a_kalisktop receives the same Label17
        ' value as a_isktop.
        sorgu = sorgu & " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        sorgu = sorgu & " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        sorgu = sorgu & " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        sorgu = sorgu & " a_kalisktop = " & Val(V_SIL(Label17.Text)) & ", "
        sorgu = sorgu & " a_muser = " & Val(KUL.KOD) & ", "
        ' Stamps the modifying user and the current date and time on the row.
        sorgu = sorgu & " a_mdate = N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString) & "', "
        sorgu = sorgu & " a_mtime = N'" & DateTime.Now.ToShortTimeString() & "'"
        ' An empty K_ID.Text becomes 0 through Val, so the update then targets a_id = 0.
        sorgu = sorgu & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(sorgu)

    End Sub

    ''' <summary>
    ''' Only when kesin is 1 does it call Taksit_Tutar_Kontrol, passing K_ID.Tag rather than
    ''' K_ID.Text as the id, together with the account, the Label5 total and the TextBox5 date text.
    ''' </summary>
    Sub belge_kredi(ByVal kesin As Long)
        Dim sorgu As String = ""
        Dim sn As Integer = 0
        Dim TRS As New TERS_ISLEM
        Dim TA As New DataTable
        Dim TOP As New DataTable
        Dim TAB As New DataTable
        Dim stok_id As Long
        Dim mik As Double = 0
        Dim maxid As Long = 0
        Dim depid As Long = 0
        If kesin = 1 Then
            Call Taksit_Tutar_Kontrol(Val(FTUR.Tag), Val(K_ID.Tag), Val(TextBox19.Tag), Val(V_SIL(Label5.Text)), TextBox5.Text)
        End If
    End Sub
End Class

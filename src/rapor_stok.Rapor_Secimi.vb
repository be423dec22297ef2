' Configures the filter controls of the stock report form whenever the report chosen in ComboBox4
' changes. The single handler first puts a fixed set of inputs into a baseline state (disabled,
' unticked or hidden). It then compares the combo's text with report names translated through
' Sozlukde_Bul for the language in L_LISAN. The matching case turns back on only the date, depot,
' stock-range, group and text filters that report uses, and in most cases writes a translated
' description into Label11. The state it leaves in these controls is the only thing it produces,
' so adding a report means adding a Case that enables that report's inputs on top of the baseline.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports eyaz
Imports EyazWorks
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraGrid
Imports DevExpress.XtraTreeList
Imports eyaz.eyazdll4
Imports System.Console
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraCharts.Services
Imports DevExpress.XtraCharts.Printing
Imports DevExpress.XtraCharts.Services.Implementation
Imports FastReport

Partial Public Class rapor_stok
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Works in two passes: a reset that disables the shared filter controls, then a Select Case
    ''' that enables per report. Because of this, a control enabled for the previous report stays on
    ''' only if the new case enables it again, apart from the two controls the note below names.
    ''' Cases that do not mention a control leave it in its reset state, so most False assignments
    ''' inside the cases have no visible effect; the True assignments are what define each report.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' SGruplar1 and Label11 are not part of this reset, so a case that does not set them keeps
        ' whatever the previous report left. For SGruplar1 that happens in the two price cases and
        ' Stok Ekstra Raporu. For Label11 it happens in Satış Kar/Zarar Raporu and Stok Sayım
        ' Raporu.
        TbTarih1.Enabled = False
        TbTarih2.Enabled = False
        CBM_Depo.Enabled = False
        ComboBox6.Enabled = False
        cmbStkBrm.Enabled = False
        ' CheckBox1 is reset through Checked, not Enabled, and its Enabled state is never touched
        ' here, so any tick the user made is cleared on every report change. Only Stok Değer
        ' Raporu, Stok Çıkışı Kar/Zarar, Stok Değeri Ağırlıklı Ortalama, Stok Miktarları İki Tarih
        ' Arası, Stok Giriş/Çıkış Miktarları, Stok Maliyet Raporu, Stok Ekstra Raporu and Case
        ' Else tick it again.
        CheckBox1.Checked = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        Button5.Enabled = False
        Button4.Enabled = False

        CheckBox2.Enabled = False
        TextBox1.Enabled = False
        ComboBox3.Enabled = False
        TextBox4.Enabled = False
        TextBox7.Enabled = False
        ComboBox7.Enabled = False
        ComboBox10.Enabled = False
        ' Pnl_Doviz is hidden rather than disabled. Stok Hareketleri is the only case that makes
        ' it visible, so the panel disappears as soon as any other report is chosen.
        Pnl_Doviz.Visible = False
        CbMs2.Enabled = False
        YAZAR.Enabled = False
        YAYINCI.Enabled = False
        CbM_Sube.Enabled = False
        TextBox12.Enabled = False
        ' The Case expressions are not constants, so each one calls Sozlukde_Bul in order from the
        ' top and compares the result with ComboBox4.Text. The first equal one runs, and later
        ' ones are not evaluated. Text that matches no translated name, for example an empty text
        ' when nothing is selected, falls through to Case Else. If two names ever translate to the
        ' same text, only the earlier case can run.
        Select Case ComboBox4.Text
            ' Takes a date range, the ComboBox6/cmbStkBrm pair, the TextBox2–TextBox3 range with
            ' Button5/Button4, and ComboBox7, but no depot. ComboBox7 is enabled here without the
            ' preset that Stok Maliyetlendirme Raporu applies, so it shows whatever text it last
            ' held.
            Case Sozlukde_Bul("Satış Kar/Zarar Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                ComboBox7.Enabled = True
                SGruplar1.Enabled = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True


            ' Adds depot, CheckBox2, TextBox1 and TextBox12 to the date and stock-range filters.
            ' This is the only case that shows Pnl_Doviz. The False assignments for ComboBox3,
            ' TextBox4, TextBox7, ComboBox7 and CbMs2 below only repeat the reset.
            Case Sozlukde_Bul("Stok Hareketleri", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False

                Label11.Text = Sozlukde_Bul("Seçilen stokların verilen tarih aralığındaki tüm giriş çıkış işlemlerini depo miktar tarih olarak listeler", L_LISAN)
                TextBox12.Enabled = True
                CbMs2.Enabled = False
                Pnl_Doviz.Visible = True

            ' Current-quantity report with no dates and no depot. It enables ComboBox3 and
            ' TextBox4, plus YAZAR and YAYINCI, which is the only difference from Stok Yeterlilik;
            ' both show the same Label11 text.
            Case Sozlukde_Bul("Stok Toplamları", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = False
                SGruplar1.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                TextBox12.Enabled = True
                CbMs2.Enabled = False
                YAZAR.Enabled = True
                YAYINCI.Enabled = True
                Label11.Text = Sozlukde_Bul("Seçilen Stokların Şuanki miktarlarını (Kartları üzerinden) listeler. Giren, çıkan, kalan", L_LISAN)

            ' Same enabled set as Stok Toplamları except YAZAR and YAYINCI, which this case never
            ' sets and so stay disabled from the reset.
            Case Sozlukde_Bul("Stok Yeterlilik", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = False
                SGruplar1.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                TextBox12.Enabled = True
                CbMs2.Enabled = False

                Label11.Text = Sozlukde_Bul("Seçilen Stokların Şuanki miktarlarını (Kartları üzerinden) listeler. Giren, çıkan, kalan", L_LISAN)

            ' Stok Toplamları with CBM_Depo enabled as well; dates stay off, since the description
            ' speaks of the present stock state.
            Case Sozlukde_Bul("Stok Toplamları Depolu", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                TextBox12.Enabled = True
                CbMs2.Enabled = False
                YAZAR.Enabled = True
                YAYINCI.Enabled = True
                Label11.Text = Sozlukde_Bul("Depo grupları bazında şu anki stok durumunu giren, çıkan, kalan olarak listeler.", L_LISAN)

            ' Enables exactly the same controls as Stok Toplamları Depolu; only the Label11
            ' description differs, adding Yazar and Yayıncı to the listed columns.
            Case Sozlukde_Bul("Stok Toplamları Depolu Geniş", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Depo grupları bazında şu anki stok durumunu giren, çıkan, kalan, Yazar, Yayıncı olarak listeler.", L_LISAN)
                CbMs2.Enabled = False
                YAZAR.Enabled = True
                YAYINCI.Enabled = True

            ' Dates and depot are on, but ComboBox3 and TextBox4 stay off, and YAZAR and YAYINCI
            ' keep their reset state.
            Case Sozlukde_Bul("Stok Detayları", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların tarih aralağında Giren, Çıkan grupları altında depo bazında miktar, br.fiyat, kdv, iskonto, tutar olarak hareketlerini listeler.", L_LISAN)
                CbMs2.Enabled = False

            ' No dates and no depot. It adds ComboBox10, YAZAR and YAYINCI to the common
            ' stock-range filters, ComboBox3 and TextBox4.
            Case Sozlukde_Bul("Stok Envanter", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = False
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                YAYINCI.Enabled = True
                YAZAR.Enabled = True
                CbMs2.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların elde kalan miktarlarını alış fiyatı üzerinden değerleyerek listeler.", L_LISAN)

            ' Every assignment here, including the disabled CBM_Depo and the Label11 text, is
            ' identical to Stok Envanter, so the two entries present the same filters.
            Case Sozlukde_Bul("Stok Envanter Depolu Geniş", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = False
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                YAYINCI.Enabled = True
                YAZAR.Enabled = True
                CbMs2.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların elde kalan miktarlarını alış fiyatı üzerinden değerleyerek listeler.", L_LISAN)

            ' Dates and depot together with ComboBox10; YAZAR and YAYINCI are not set and stay
            ' disabled.
            Case Sozlukde_Bul("Stok Envanter İki Tarih Arası", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ' ComboBox3 and TextBox4 were set False three lines above; these later assignments
                ' win, so both end up enabled for this report.
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                CbMs2.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların belirtilen tarih ve depo üzerinden elde kalan miktarlarını alış fiyatı üzerinden değerleyerek listeler.", L_LISAN)

            ' One of the cases that enable SGruplar1 and tick CheckBox1. Unlike Stok Çıkışı
            ' Kar/Zarar below, it leaves ComboBox10 disabled.
            Case Sozlukde_Bul("Stok Değer Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True
                TextBox12.Enabled = True
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                CbMs2.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların tarih ve depo üzerinen alış maliyetlerini ve satış tutarlarını mukayese eder.", L_LISAN)

            ' Same filters as Stok Değer Raporu plus ComboBox10. The description extends that
            ' report's text with the profit/loss listing.
            Case Sozlukde_Bul("Stok Çıkışı Kar/Zarar", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                TextBox12.Enabled = True
                Label11.Text = Sozlukde_Bul("Seçilen stokların tarih ve depo üzerinen alış maliyetlerini ve satış tutarlarını mukayese eder. Kar zarar durumunu listeler.", L_LISAN)
                CbMs2.Enabled = False

            ' Stok Envanter's filter set with CBM_Depo enabled; dates stay off.
            Case Sozlukde_Bul("Stok Envanter Depolu", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                YAYINCI.Enabled = True
                YAZAR.Enabled = True
                Label11.Text = Sozlukde_Bul("Depo ve Kdv % oranları bazında stokların satın alındıkları değer üzerinden maliyetlerini listeler.", L_LISAN)
                CbMs2.Enabled = False

            ' Identical assignments and the same Label11 text as Stok Envanter Depolu, so both
            ' entries offer the same inputs.
            Case Sozlukde_Bul("Stok Envanter Gruplu Depolu", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                YAYINCI.Enabled = True
                YAZAR.Enabled = True
                CbMs2.Enabled = False
                Label11.Text = Sozlukde_Bul("Depo ve Kdv % oranları bazında stokların satın alındıkları değer üzerinden maliyetlerini listeler.", L_LISAN)

            ' Only TextBox12 and cmbStkBrm are re-enabled. Dates, depot, the TextBox2–TextBox3
            ' range, Button5/Button4, ComboBox6 and CheckBox2 keep their reset state.
            Case Sozlukde_Bul("Stok Fiyat Listesi", L_LISAN)

                Label11.Text = Sozlukde_Bul("Stokların fiyat bilgilerini listeler", L_LISAN)
                CbMs2.Enabled = False
                TextBox12.Enabled = True

                cmbStkBrm.Enabled = True

            ' Same enabled set as Stok Fiyat Listesi; only the description changes.
            Case Sozlukde_Bul("Stok Fiyat Etiketi", L_LISAN)
                Label11.Text = Sozlukde_Bul("Stokların fiyat bilgilerini etiketlere yazdırır.", L_LISAN)
                TextBox12.Enabled = True
                CbMs2.Enabled = False

                cmbStkBrm.Enabled = True

            ' Depot, YAZAR, YAYINCI, ComboBox3, TextBox4 and TextBox7 on top of the common
            ' filters. TextBox7 is enabled only here and in Stok Kart Listesi, the two date-range
            ' quantity reports, the two Stok Durum reports and Stok Brüt Karlılık Raporu.
            Case Sozlukde_Bul("Stok Kart Listesi Özel", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                YAZAR.Enabled = True
                YAYINCI.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Sokların Kart bilgilerini Özel listeler.", L_LISAN)

            ' Same assignments as Stok Kart Listesi Özel with a different description.
            Case Sozlukde_Bul("Stok Kart Listesi", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                YAZAR.Enabled = True
                YAYINCI.Enabled = True
                TextBox12.Enabled = True
                SGruplar1.Enabled = False
                CbMs2.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Stokların Kart bilgilerini listeler.", L_LISAN)
            ' Turns the stock-range inputs (TextBox2, TextBox3, ComboBox6, cmbStkBrm, Button5,
            ' Button4, CheckBox2) off, leaving only the depot, TextBox1 and TextBox12.
            Case Sozlukde_Bul("Minimum  Altındaki Stoklar", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ComboBox6.Enabled = False
                cmbStkBrm.Enabled = False
                Button5.Enabled = False
                Button4.Enabled = False

                CheckBox2.Enabled = False
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen depoda minimum seviye altında kalan malları listeler.", L_LISAN)
            ' Same enabled set as Minimum Altındaki Stoklar; only the description differs.
            Case Sozlukde_Bul("Maksimum Üstündeki Stoklar", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ComboBox6.Enabled = False
                cmbStkBrm.Enabled = False
                Button5.Enabled = False
                Button4.Enabled = False

                CheckBox2.Enabled = False
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen depoda maksimum seviye üzerine çıkan malları listeler.", L_LISAN)

            ' Only TbTarih2 is enabled and TbTarih1 stays off, matching a report computed as of a
            ' single end date. TextBox12 is disabled, while SGruplar1 is enabled and CheckBox1
            ' ticked.
            Case Sozlukde_Bul("Stok Değeri Ağırlıklı Ortalama", L_LISAN)
                TbTarih1.Enabled = False
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                SGruplar1.Enabled = True
                TextBox12.Enabled = False
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Belirtilen Son Tarih itibariyle Stok giriş maliyeti ve ortalama birim fiyatı listeler.", L_LISAN)
            ' Dates, depot, SGruplar1 and TextBox7 are on and CheckBox1 is ticked, but TextBox12
            ' is off, as are ComboBox3 and TextBox4.
            Case Sozlukde_Bul("Stok Miktarları İki Tarih Arası", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                SGruplar1.Enabled = True
                TextBox12.Enabled = False
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Belirtilen stokların tarih aralığı ve depo bazında devir, giriş, çıkış, kalan miktarlarını listeler.", L_LISAN)
            ' Same enabled set as Stok Miktarları İki Tarih Arası. The description differs only in
            ' giving totals instead of an opening balance.
            Case Sozlukde_Bul("Stok Giriş/Çıkış Miktarları", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True
                TextBox12.Enabled = False
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True

                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Belirtilen stokların tarih aralığı ve depo bazında toplam giriş, çıkış, kalan miktarlarını listeler.", L_LISAN)
                CbMs2.Enabled = False
            ' The description says the report covers one stock. CheckBox2 and TextBox12 stay
            ' disabled, while ComboBox3, TextBox4 and TextBox7 are enabled alongside dates and
            ' depot.
            Case Sozlukde_Bul("Stok Durum Raporu (Günlük)", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = False
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen 1 stok için gün bazında giriş, çıkış, kalan toplamlarını veren bir rapordur. ", L_LISAN)
                CbMs2.Enabled = False
            ' Identical assignments to the daily variant; only the description changes from days
            ' to months.
            Case Sozlukde_Bul("Stok Durum Raporu (Aylık)", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = False
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen 1 stok için ay bazında giriş, çıkış, kalan toplamlarını veren bir rapordur. ", L_LISAN)
                CbMs2.Enabled = False
            ' Dates, depot, SGruplar1 and TextBox12 with CheckBox1 ticked; ComboBox3 and TextBox4
            ' stay off.
            Case Sozlukde_Bul("Stok Maliyet Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True
                TextBox12.Enabled = True
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların ortalama alış birim maliyetinden çıkış maliyetlerini ve kalan stok maliyetlerini gösteren rapordur.", L_LISAN)
            ' Dates, depot and TextBox12 without SGruplar1. CheckBox1 is left unticked, unlike
            ' Stok Maliyet Raporu.
            Case Sozlukde_Bul("Stok Toplamı KDVsiz", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                CbMs2.Enabled = False
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                Label11.Text = Sozlukde_Bul("Seçilen stokların tarih ve depo üzerinen alış satış fiyatlarını kdvsiz olarak hesaplayarak karşılaştırma sağlar.", L_LISAN)
                CbMs2.Enabled = False
            ' Besides Satış Kar/Zarar Raporu, this is the only case that enables ComboBox7.
            Case Sozlukde_Bul("Stok Maliyetlendirme Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = False
                TextBox12.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = True
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = True
                ' Overwrites ComboBox7 with the translated "İlk Giren İlk Çıkar" every time this
                ' report is chosen. A costing method picked earlier is replaced, and the user must
                ' choose again after switching reports.
                ComboBox7.Text = Sozlukde_Bul("İlk Giren İlk Çıkar", L_LISAN)
                Label11.Text = Sozlukde_Bul("Seçilen stokların tarih ve depo üzerinden seçilen maliyetlendirme sistemine göre sonuçları veren rapordur.", L_LISAN)
                CbMs2.Enabled = False
            ' YAZAR and YAYINCI are explicitly kept off and CheckBox2 is disabled, while
            ' ComboBox3, TextBox4, TextBox7 and ComboBox10 are enabled with dates and depot.
            Case Sozlukde_Bul("Stok Brüt Karlılık Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                TextBox12.Enabled = True
                YAZAR.Enabled = False
                YAYINCI.Enabled = False
                CbMs2.Enabled = False
                SGruplar1.Enabled = False
                CheckBox1.Checked = False
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = False
                TextBox1.Enabled = True
                ComboBox3.Enabled = True
                TextBox4.Enabled = True
                TextBox7.Enabled = True
                ComboBox7.Enabled = False
                ComboBox10.Enabled = True
                Label11.Text = Sozlukde_Bul("Stokların maliyetlerine göre brüt karlarını hesaplar.", L_LISAN)
            ' This is the only case that enables CbMs2. It assigns fewer controls than most, so
            ' ComboBox3, TextBox4, TextBox7, ComboBox7, ComboBox10 and TextBox12 keep their
            ' disabled reset state.
            Case Sozlukde_Bul("Stok Ekstra Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                CbMs2.Enabled = True
                YAZAR.Enabled = False
                YAYINCI.Enabled = False
                TextBox1.Enabled = True
                ' This report has no description. Clearing the label keeps the previous report's
                ' text from staying on screen.
                Label11.Text = ""
            ' Only the dates, depot and SGruplar1 are enabled. Every other filter is switched off,
            ' so this report is driven by date range, depot and group alone.
            Case Sozlukde_Bul("Stok Sayım Raporu", L_LISAN)
                TbTarih1.Enabled = True
                TbTarih2.Enabled = True
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True
                CheckBox1.Checked = False
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                ComboBox6.Enabled = False
                cmbStkBrm.Enabled = False
                Button5.Enabled = False
                Button4.Enabled = False
                CheckBox2.Enabled = False
                TextBox1.Enabled = False
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                ComboBox7.Enabled = False
                TextBox12.Enabled = False
                CbMs2.Enabled = False
                YAZAR.Enabled = False
                YAYINCI.Enabled = False
            ' Reached for any text that matches no listed name. No dates; it enables depot,
            ' SGruplar1, the common stock-range filters and TextBox12, ticks CheckBox1 and
            ' disables TextBox1.
            Case Else
                TbTarih1.Enabled = False
                TbTarih2.Enabled = False
                CBM_Depo.Enabled = True
                SGruplar1.Enabled = True

                CbMs2.Enabled = False
                CheckBox1.Checked = True
                TextBox2.Enabled = True
                TextBox3.Enabled = True
                ComboBox6.Enabled = True
                cmbStkBrm.Enabled = True
                Button5.Enabled = True
                Button4.Enabled = True
                CheckBox2.Enabled = True
                TextBox1.Enabled = False
                ComboBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox7.Enabled = False
                TextBox12.Enabled = True
                ComboBox7.Enabled = False
                ' Clears the description so that text from the previously selected report does not
                ' remain for an unmatched selection.
                Label11.Text = ""

        End Select

    End Sub

End Class

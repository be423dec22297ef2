' A Windows form that sets the filters for cheque and note (Çek/Senet) reports and runs the report
' chosen in ComboBox4. On load it labels the three lookup fields, chains their Enter-key focus
' toward Button1, fills CbM_Sube, then calls form_ilkle to fill the lists and default dates.
' Button1_Click matches ComboBox4.Text against the same Sozlukde_Bul results used to fill the
' list. A list label and its Case must therefore stay identical for that choice to reach its
' report method.
Imports eyaz.eyazdll4

Partial Public Class rapor_ceksenet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the comparison and report lists, sets default date ranges, and loads four lookup
    ''' tables into the multi-select combos, passing a_id as the value column and a_adi as the
    ''' display column.
    ''' </summary>
    Sub form_ilkle()
        Dim secim_sql As String = ""
        Dim TBLL As DataTable = New DataTable
        Dim TBL2 As DataTable = New DataTable
        Dim TBL3 As DataTable = New DataTable
        Dim TBL4 As DataTable = New DataTable
        With ComboBox3
            .Items.Add("")
            .Items.Add("=")
            .Items.Add(">")
            .Items.Add("<")
        End With
        ' The dashed entries only group the list; Button1_Click matches them and does nothing.
        With ComboBox4
            .Items.Clear()
            .Items.Add(Sozlukde_Bul("Çek/Senet Bordrolarını Yazdır", L_LISAN))
            .Items.Add(Sozlukde_Bul("Çek/Senet Kartlarını Yazdır", L_LISAN))
            .Items.Add(Sozlukde_Bul("Çek/Senet İşlemlerini Yazdır", L_LISAN))
            .Items.Add(Sozlukde_Bul("----------------------------", L_LISAN))
            .Items.Add(Sozlukde_Bul("Banka Bazında Ödenecek Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("---------ÇEKLER-----------------", L_LISAN))
            .Items.Add(Sozlukde_Bul("Ödenecek Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Ödenmiş Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Pörtföyde Duran Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Tahsil Edilmiş Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Başkasına Ciro Edilmiş Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Banka Tahsile Verilen Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Banka Teminata Verilen Çekler", L_LISAN))
            .Items.Add(Sozlukde_Bul("---------SENETLER---------------", L_LISAN))
            .Items.Add(Sozlukde_Bul("Ödenecek Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Ödenmiş Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Pörtföyde Duran Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Tahsil Edilmiş Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Başkasına Ciro Edilmiş Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Banka Tahsile Verilen Senetler", L_LISAN))
            .Items.Add(Sozlukde_Bul("Banka Teminata Verilen Senetler", L_LISAN))
        End With
        ' Both date ranges default to the first and last day of the current year, written as
        ' day.month.year text.
        TbTarih1.TextBox1.Text = "01.01." & Now.Year
        TbTarih2.TextBox1.Text = "31.12." & Now.Year
        TbTarih3.TextBox1.Text = "01.01." & Now.Year
        TbTarih4.TextBox1.Text = "31.12." & Now.Year
        ' The start selection must be built by the same Sozlukde_Bul call as the added item, or
        ' the dispatch would fall to Case Else.
        ComboBox4.Text = Sozlukde_Bul("Çek/Senet Bordrolarını Yazdır", L_LISAN)

        secim_sql = ""
        ' Every table name is prefixed with KUL.tper; here only maxid rows with a_tur CSBRD are
        ' read, sorted by a_id.
        secim_sql = "SELECT a_id , a_adi "
        secim_sql += " FROM " & KUL.tper & "maxid"
        secim_sql += " WHERE (a_tur = N'CSBRD')"
        secim_sql += " Order By a_id"
        TBLL = SQL_TABLO(secim_sql, "T", False, False, False)
        CbMs_BrdTur.Ekle_Data(TBLL, "a_id", "a_adi", True)
        secim_sql = "SELECT  a_id, a_adi"
        secim_sql += " FROM " & KUL.tper & "csistur"
        TBL2 = SQL_TABLO(secim_sql, "T", False, False, False)
        CbMs_IslemTur.Ekle_Data(TBL2, "a_id", "a_adi", True)
        secim_sql = "SELECT  a_id, a_adi"
        secim_sql += " FROM " & KUL.tper & "csdurum"
        TBL3 = SQL_TABLO(secim_sql, "T", False, False, False)
        CbMs_Durum.Ekle_Data(TBL3, "a_id", "a_adi", True)
        secim_sql = "SELECT  a_id, a_adi"
        secim_sql += " FROM " & KUL.tper & "cskrtgrp"
        TBL4 = SQL_TABLO(secim_sql, "T", False, False, False)
        CbMs_KartTur.Ekle_Data(TBL4, "a_id", "a_adi", True)


    End Sub
    Private Sub rapor_ceksenet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HL_Cari1.T_BASLIK.Text = Sozlukde_Bul("İlk Cari Kodu", L_LISAN)
        HL_Cari1.T_BASLIK.Tag = "CARI_Y"
        ' T_ENT_GIT names the next stop, giving the chain HL_Cari1, HL_Cari2, HL_Banka, Button1.
        HL_Cari1.T_ENT_GIT = HL_Cari2
        HL_Cari2.T_BASLIK.Text = Sozlukde_Bul("Son Cari Kodu", L_LISAN)
        HL_Cari2.T_BASLIK.Tag = "CARI_Y"
        HL_Cari2.T_ENT_GIT = HL_Banka
        HL_Banka.T_BASLIK.Text = Sozlukde_Bul("Banka Kodu", L_LISAN)
        HL_Banka.T_BASLIK.Tag = "BANKA_Y"
        HL_Banka.T_ENT_GIT = Button1

        ' Val then CLng turns KUL.KOD into a number, so "12a" gives 12 and non-numeric text gives
        ' 0.
        genel.CbM_Sube_Doldur(CbM_Sube, CLng(Val(KUL.KOD)), True, CB_IS_SUBE, True)
        ' Runs after the branch combo is filled and before Lisan_Yukle is applied to the whole
        ' form.
        form_ilkle()
        Me.Location = New Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub
    ''' <summary>
    ''' Each radio button enables its own panel only while it is checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Panel1.Enabled = RadioButton1.Checked
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Panel2.Enabled = RadioButton2.Checked
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Dispose()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' FARE is called with 1 before the report work and with 0 after it.
        FARE(Me, 1)
        ' Cases are tested in order against the Sozlukde_Bul text, and the first match runs.
        Select Case ComboBox4.Text
            Case (Sozlukde_Bul("Çek/Senet Bordrolarını Yazdır", L_LISAN))
                Call Bordro_Yazdir()
            Case (Sozlukde_Bul("Çek/Senet Kartlarını Yazdır", L_LISAN))
                Call Kart_Yazdir()
            Case (Sozlukde_Bul("Çek/Senet İşlemlerini Yazdır", L_LISAN))
                Call Islem_Yazdir()
            Case (Sozlukde_Bul("----------------------------", L_LISAN)),
                 (Sozlukde_Bul("---------ÇEKLER-----------------", L_LISAN)),
                 (Sozlukde_Bul("---------SENETLER---------------", L_LISAN))
            ' Endorsed items share one method and differ only by the "Çekler" or "Senetler"
            ' argument. Bank collection and collateral items pass a combined kind code to
            ' Teminat_Yazdir.
            Case (Sozlukde_Bul("Başkasına Ciro Edilmiş Çekler", L_LISAN))
                Call Ciro_Cek_Yazdir("Çekler")
            Case (Sozlukde_Bul("Başkasına Ciro Edilmiş Senetler", L_LISAN))
                Call Ciro_Cek_Yazdir("Senetler")
            Case (Sozlukde_Bul("Banka Tahsile Verilen Çekler", L_LISAN))
                Call Teminat_Yazdir("TahsilÇek")
            Case (Sozlukde_Bul("Banka Teminata Verilen Çekler", L_LISAN))
                Call Teminat_Yazdir("TeminatÇek")
            Case (Sozlukde_Bul("Banka Tahsile Verilen Senetler", L_LISAN))
                Call Teminat_Yazdir("TahsilSenet")
            Case (Sozlukde_Bul("Banka Teminata Verilen Senetler", L_LISAN))
                Call Teminat_Yazdir("TeminatSenet")
            ' Catches the remaining list items, such as the bank-based, payable, paid,
            ' in-portfolio and collected entries, plus any other text. The shown text goes through
            ' Sozlukde_Bul again before it reaches Cek_Kart_Yazdir.
            Case Else
                Call Cek_Kart_Yazdir(Sozlukde_Bul(ComboBox4.Text, L_LISAN))
        End Select
        FARE(Me, 0)
    End Sub


End Class

Imports eyaz.eyazdll4

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

#Region "Kartlar"
    ''' <summary>Banka kartları (A_YARDIM de BANKA'yı bu öğenin yetkisiyle açar).</summary>
    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        U_YONET.EKLE("Banka Kartları")
        Dim yy As New BANKA()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem263_Click(sender As Object, e As EventArgs) Handles MenuItem263.Click
        U_YONET.EKLE("Ülke Tanımları")
        Dim yy As New ULKE()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Posta kodları (A_YARDIM de POSTAKODU'nu bu öğenin yetkisiyle açar).</summary>
    Private Sub MenuItem264_Click(sender As Object, e As EventArgs) Handles MenuItem264.Click
        U_YONET.EKLE("Posta Kodu Tanımları")
        Dim yy As New POSTAKODU()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem330_Click(sender As Object, e As EventArgs) Handles MenuItem330.Click, MenuItem27.Click
        MenuItem264_Click(sender, e)
    End Sub

    Private Sub MenuItem315_Click(sender As Object, e As EventArgs) Handles MenuItem315.Click
        MenuItem209_Click(sender, e)
    End Sub

    Private Sub MenuItem316_Click(sender As Object, e As EventArgs) Handles MenuItem316.Click
        MenuItem210_Click(sender, e)
    End Sub
#End Region

#Region "İşlemler"
    ''' <summary>Verilen siparişler (34); MenuItem12 alınan siparişleri (33) açar.</summary>
    Private Sub MenuItem361_Click(sender As Object, e As EventArgs) Handles MenuItem361.Click
        U_YONET.EKLE("Sipariş Takibi")
        Dim yy As New SIPARIS()
        yy.GelenIDD = 34
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Alınan siparişlerin sevki (XTUR 33).</summary>
    Private Sub MenuItem336_Click(sender As Object, e As EventArgs) Handles MenuItem336.Click
        Dim Yfison As New SIPARIS_SEVK
        Yfison.XTUR = 33
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    ''' <summary>Verilen siparişlerin teslim alınması (XTUR 34).</summary>
    Private Sub MenuItem337_Click(sender As Object, e As EventArgs) Handles MenuItem337.Click
        Dim Yfison As New SIPARIS_SEVK
        Yfison.XTUR = 34
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    Private Sub MenuItem323_Click(sender As Object, e As EventArgs) Handles MenuItem323.Click
        U_YONET.EKLE("Üretim İşlemleri")
        Dim yy As New URETIM_ISLEM()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem324_Click(sender As Object, e As EventArgs) Handles MenuItem324.Click
        U_YONET.EKLE("Üretim Planlama")
        Dim yy As New URETIM_PLANLAMA()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Çek / senet kartı (rapor_ykonsol CEKSENKART'ı bu öğenin yetkisiyle açar).</summary>
    Private Sub MenuItem331_Click(sender As Object, e As EventArgs) Handles MenuItem331.Click
        U_YONET.EKLE("Çek Senet Kartı")
        Dim yy As New CEKSENKART()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    Private Sub MenuItem342_Click(sender As Object, e As EventArgs) Handles MenuItem342.Click
        U_YONET.EKLE("Çok Amaçlı Virman Fişi")
        Dim yy As New VIRMAN_GENEL()
        yy.MdiParent = Me
        yy.Show()
    End Sub
#End Region

#Region "Raporlar"
    Private Sub MenuItem340_Click(sender As Object, e As EventArgs) Handles MenuItem340.Click
        Dim Yfison As New rapor_uretim
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    Private Sub MenuItem267_Click(sender As Object, e As EventArgs) Handles MenuItem267.Click
        Dim Yfison As New rapor_norbevo
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    Private Sub MenuItem357_Click(sender As Object, e As EventArgs) Handles MenuItem357.Click
        Dim Yfison As New rapor_cari_vade
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    Private Sub MenuItem334_Click(sender As Object, e As EventArgs) Handles MenuItem334.Click
        Dim Yfison As New rapor_ceksenet
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    Private Sub MenuItem341_Click(sender As Object, e As EventArgs) Handles MenuItem341.Click, MenuItem358.Click
        Dim R As New TEKLIFLER_R
        R.MdiParent = Me : R.Show()
    End Sub
#End Region

#Region "Ayarlar, Hizmetler, Yardım, Firma"
    ''' <summary>Mali dönem tanımları; FIRMA'daki gibi diyalog olarak açılır.</summary>
    Private Sub MenuItem317_Click(sender As Object, e As EventArgs) Handles MenuItem317.Click
        Dim baglanti As New F_MDONEM
        baglanti.ShowDialog()
    End Sub

    Private Sub MenuItem333_Click(sender As Object, e As EventArgs) Handles MenuItem333.Click, MenuItem115.Click
        Dim Yfison As New SQL_DB_GUNCELLE
        Yfison.MdiParent = Me : Yfison.Show()
    End Sub

    ''' <summary>Firma / dönem değiştirme: öğenin başlığı seçili firmayı gösterir (FIRMA_DEG.PRG_GIRIS yazar).</summary>
    Private Sub MenuItem266_Click(sender As Object, e As EventArgs) Handles MenuItem266.Click
        Dim FRM As New FIRMA_DEG
        FRM.ShowDialog()
    End Sub
#End Region

#Region "Pencereler"
    Private Sub MenuItem301_Click(sender As Object, e As EventArgs) Handles MenuItem301.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub MenuItem302_Click(sender As Object, e As EventArgs) Handles MenuItem302.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub MenuItem303_Click(sender As Object, e As EventArgs) Handles MenuItem303.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub MenuItem304_Click(sender As Object, e As EventArgs) Handles MenuItem304.Click
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
#End Region

#Region "Yan panel, alt panel, zamanlayıcı"
    ''' <summary>Kısa menü düzeni (A_MENU); kapanınca yan menü yeniden kurulur.</summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim FrX As New A_MENU
        FrX.ShowDialog()
        Dim ANA_MENUX As DevExpress.XtraNavBar.NavBarControl = NavBarControl1
        MENU_DOLDUR(ANA_MENUX, Val(KUL.KOD))
        NavBarControl1 = ANA_MENUX
    End Sub

    ''' <summary>İş ajandası, menüdeki öğenin (MenuItem257) yetkisiyle.</summary>
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        If Menuye_Yetkili_mi("MenuItem257", Val(KUL.KOD)) Then
            MenuItem257_Click(sender, e)
        End If
        If CheckBox1.Checked Then PB_KAPA_Click(sender, New EventArgs)
    End Sub

    ''' <summary>Alt panelin sağ tık menüsü (Yukarıda / Aşağıda); Ana_Load yeri "Ana_Panel4" ayarından okur.</summary>
    Private Sub Ana_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Panel4.ContextMenuStrip = ContextMenuStrip1
    End Sub

    Private Sub YukarıdaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles YukarıdaToolStripMenuItem1.Click
        Panel4_Yeri(DockStyle.Top, "Top")
    End Sub

    Private Sub AşağıdaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AşağıdaToolStripMenuItem1.Click
        Panel4_Yeri(DockStyle.Bottom, "Bottom")
    End Sub

    Private Sub Panel4_Yeri(ByVal Yer As DockStyle, ByVal Deger As String)
        Panel4.Dock = Yer
        Dim prm As New Kul_Param
        prm.Ekle_Guncelle(Val(KUL.KOD), "Ana_Panel4", "Ana", Deger, 0, 0, "")
    End Sub

    ''' <summary>
    ''' Parametre 087 (web sipariş uyarısı): web'den gelen alınan siparişlerin (a_websipid dolu)
    ''' en büyük numarası ilk turda okunur; sonra daha büyüğü gelince kullanıcı uyarılır.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Static Okundu As Boolean = False
        Dim Son As Long
        Try
            Son = CLng(NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_id) AS a_id FROM " & KUL.tper & "sipmas WHERE a_tur = @TUR AND a_websipid <> 0", "@TUR", 33), 0, "a_id"))
        Catch ex As Exception
            Exit Sub
        End Try
        If Okundu And Son > B2BMaxID Then
            Timer2.Enabled = False
            MKUTU(Sozlukde_Bul("Web'den yeni sipariş geldi.", L_LISAN), "T", "Bilgi")
            Timer2.Enabled = True
        End If
        If Son > B2BMaxID Then B2BMaxID = Son
        Okundu = True
    End Sub
#End Region

#Region "Başka yerden açılmayan formlar"
    ' Ana.Menu_Panel_Cikis'in İşletme Defteri öğeleri (MenuItem106 = MenuItem132 Defter Sınıf Tanımları'nın yanında; rapor_idefter'i açan MenuItem122 ile)
    Friend WithEvents MenuItem107 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem110 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem120 As System.Windows.Forms.ToolStripMenuItem

    ' Kartlar
    ''' <summary>Paket Stok Tanımları: Kartlar'da Üretim Ağacı Tanımları'nın yanında; üretim ağacı tablolarını (uagacmas / uagacdet) düzenler.</summary>
    Private Sub MenuItem271_Click(sender As Object, e As EventArgs) Handles MenuItem271.Click
        Dim yy As New STOK_PAKET()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Stok Boyut / Özellik Tanımları: Stok Tanımları altında.</summary>
    Private Sub MenuItem321_Click(sender As Object, e As EventArgs) Handles MenuItem321.Click
        Dim yy As New Stokboyoz()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Çalışma Süre Tanımlamaları: Personel kartları altında.</summary>
    Private Sub MenuItem268_Click(sender As Object, e As EventArgs) Handles MenuItem268.Click
        Dim yy As New PuantajVardiya()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>PDKS Tanımları: Personel kartları altında.</summary>
    Private Sub MenuItem269_Click(sender As Object, e As EventArgs) Handles MenuItem269.Click
        Dim yy As New PDKStanim()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Departmanda Çalışan Personeller: Personel kartları altında.</summary>
    Private Sub MenuItem270_Click(sender As Object, e As EventArgs) Handles MenuItem270.Click
        Dim yy As New Depar_Personel()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Muhasebe Fiş Türleri (MUHFIS_TUR): Kartlar › Muhasebe altında, Muhasebe Entegrasyon Tanımları'nın yanında.</summary>
    Private Sub MenuItem314_Click(sender As Object, e As EventArgs) Handles MenuItem314.Click
        Dim yy As New MUHFIS_TUR()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>KDV Beyannameleri (KDVB_YRD, kaydedilen beyannamelerin listesi): Raporlar › KDV altında, KDV Beyannamesi'nin yanında.</summary>
    Private Sub MenuItem368_Click(sender As Object, e As EventArgs) Handles MenuItem368.Click
        Dim yy As New KDVB_YRD()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>
    ''' Cari Hesap Hiyerarşi Grupları (Cari_Gruplari): Tanımlar altında; cari kartının grup ağacının
    ''' (cari_g0 - cari_g4) basamaklarını yalnız bu form tanımlar.
    ''' </summary>
    Private Sub MenuItem322_Click(sender As Object, e As EventArgs) Handles MenuItem322.Click
        Dim yy As New Cari_Gruplari()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ' İşlemler
    ''' <summary>
    ''' Cari Hesap Hızlı Bilgi Değişikliği (CARI_BILGI): Cari Hesap işlemleri altında, stokların
    ''' Hızlı Fiyat-Bilgi Değişikliği'nin (MenuItem124) Stok İşlemleri altındaki yeri gibi.
    ''' </summary>
    Private Sub MenuItem229_Click(sender As Object, e As EventArgs) Handles MenuItem229.Click
        Dim yy As New CARI_BILGI()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Cari Hesap Birleştirme İşlemi: Cari Hesap işlemleri altında (Stok Birleştirme İşlemi gibi).</summary>
    Private Sub MenuItem325_Click(sender As Object, e As EventArgs) Handles MenuItem325.Click
        Dim yy As New CARI_BIRLES()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ' Raporlar
    ''' <summary>Banka Raporu: Banka Raporları altında.</summary>
    Private Sub MenuItem338_Click(sender As Object, e As EventArgs) Handles MenuItem338.Click
        Dim yy As New rapor_banka()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Banka Kredi Raporları: Banka Raporları altında.</summary>
    Private Sub MenuItem339_Click(sender As Object, e As EventArgs) Handles MenuItem339.Click
        Dim yy As New rapor_bankaKrd()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Toplu Cari Hareket Sorgulama: Cari Hesap raporları altında.</summary>
    Private Sub MenuItem350_Click(sender As Object, e As EventArgs) Handles MenuItem350.Click
        Dim yy As New Rapor_Cari_Stok()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Müşteri Görüşmeleri Sorgulama: Cari Hesap raporları altında.</summary>
    Private Sub MenuItem360_Click(sender As Object, e As EventArgs) Handles MenuItem360.Click
        Dim yy As New rapor_cari_gorusme()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Sipariş Sorgulama: Raporlar'da Sipariş ve Teklif Raporları'nın ardından.</summary>
    Private Sub MenuItem352_Click(sender As Object, e As EventArgs) Handles MenuItem352.Click
        Dim yy As New SIPARIS_BUL()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>BA - BS  Beyanı: Fatura raporları altında, Ba / Bs Formları'nın yanında.</summary>
    Private Sub MenuItem356_Click(sender As Object, e As EventArgs) Handles MenuItem356.Click
        Dim yy As New BaBsBey()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Grafiksel Satış Raporları: Fatura raporları altında.</summary>
    Private Sub MenuItem364_Click(sender As Object, e As EventArgs) Handles MenuItem364.Click
        Dim yy As New Rapor_Grafik()
        yy.MdiParent = Me
        yy.Show()
    End Sub

    ''' <summary>Puan Raporları: Raporlar'ın sonunda.</summary>
    Private Sub MenuItem308_Click(sender As Object, e As EventArgs) Handles MenuItem308.Click
        Dim yy As New rapor_puan()
        yy.MdiParent = Me
        yy.Show()
    End Sub
#End Region

End Class

' Keeps the stock detail forms in step with the focused grid row, and builds one order document
' from the selected grid rows. Sat_Sut_Degisim is shared by both focus-change handlers: it pushes
' the focused row's stock and account values into whichever of F_STOKHRK, F_STOKSIPHAR and
' F_STOKSORULAN are visible, then asks each to reload. The order button first checks the account,
' the user's depot and the row selection. It then fills a header and adds one detail line per
' selected row whose stock code is found, and saves once at the end. ComboBox8 decides both the
' header's Mas_Tur and which price and VAT fields the lines copy.
Imports eyaz
Partial Public Class rapor_fatura
    Inherits System.Windows.Forms.Form

    Public Structure C_Filtre
        Dim TIP As Integer
        Dim OK1, OK2, OK3, OK4, OK5, OK6 As String
    End Structure

    ''' <summary>
    ''' Only forms that are already visible are refreshed, so moving focus never opens a hidden
    ''' form. Each block sets the focused row's values before calling the form's load method, so the
    ''' load sees the new stock. F_STOKSORULAN also receives S_KOD and always gets Cari_ID 0, while
    ''' the other two take C_ID from the row.
    ''' </summary>
    Public Sub Sat_Sut_Degisim()

        If F_STOKHRK.Visible Then
            F_STOKHRK.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
            F_STOKHRK.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") & " Hareket Kayıtları"
            F_STOKHRK.Cari_ID = NULN(DGV1, DGV1.X_Secili_Satir, "C_ID")
            F_STOKHRK.FTUR = 0
            F_STOKHRK.Tarih = eyaz.TTAR.TARIH
            F_STOKHRK.Visible = True
            F_STOKHRK.HareketBulGetir()

        End If

        If F_STOKSIPHAR.Visible Then
            F_STOKSIPHAR.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
            F_STOKSIPHAR.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") & " Hareket Kayıtları"
            F_STOKSIPHAR.Cari_ID = NULN(DGV1, DGV1.X_Secili_Satir, "C_ID")
            F_STOKSIPHAR.FTUR = 0
            F_STOKSIPHAR.Tarih = eyaz.TTAR.TARIH
            F_STOKSIPHAR.Visible = True
            F_STOKSIPHAR.SIP_BUL()

        End If

        If F_STOKSORULAN.Visible Then
            F_STOKSORULAN.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
            F_STOKSORULAN.Stok_Kodu = NULA(DGV1, DGV1.X_Secili_Satir, "S_KOD")
            F_STOKSORULAN.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") & " Hareket Kayıtları"

            F_STOKSORULAN.Cari_ID = 0
            F_STOKSORULAN.FTUR = 0
            F_STOKSORULAN.Tarih = eyaz.TTAR.TARIH
            F_STOKSORULAN.Visible = True
            F_STOKSORULAN.HareketBulGetir()
        End If

    End Sub

    ''' <summary>
    ''' Column focus changes also trigger a refresh, so moving between cells of the same row reloads
    ''' the visible forms again.
    ''' </summary>
    Private Sub DGV1_XGrid_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles DGV1.XGrid_FocusedColumnChanged
        Sat_Sut_Degisim()
    End Sub

    Private Sub DGV1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles DGV1.XGrid_FocusedRowChanged
        Sat_Sut_Degisim()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        B_CIK.Tag = "1"
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Creates one order whose lines come from the selected rows. It reports the outcome through
    ''' message boxes rather than a return value.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click

        Dim i, c, counter, id, sip_ktur, gelen_sipno As Int64
        Dim ds As New DataTable
        Dim sid, stk_sira, mas_id, sa_mik As Int64
        Dim ekstre As Boolean = False
        Dim SKART As New eyaz.STOK_BILGI
        Dim CCARI As New XCari.Cari_Kartlar
        Dim secilen As Int64 = 0

        ' Val turns an empty or non-numeric id into 0, so a missing account is rejected before any
        ' lookup.
        If Val(HL_LISTE1.T_TId) = 0 Then
            eyaz.MKUTU("Cari Hesap Seçilmeden Sipariş Kaydedilemez.", "T", "Bilgi")
            Exit Sub
        End If

        If KUL.ID_DEPO = 0 Then
            eyaz.MKUTU("Kullanıcının Geçerli Deposu Seçilmemiş.", "T", "Bilgi")
            Exit Sub
        End If

        ' This first pass only counts the selected rows to reject an empty selection. The counter
        ' is reset afterwards and reused to count the lines actually added.
        For i = 0 To DGV1.RowCount - 1 Step 1
            If DGV1.Rows(i).Selected = True Then secilen += 1
        Next
        If secilen = 0 Then
            eyaz.MKUTU("Stok Seçilmeden Sipariş Oluşturulamaz.", "T", "Bilgi")
            Exit Sub
        End If
        secilen = 0

        ' The account must be found by ID, because CCARI.ID is what the header stores as Cari_Id.
        If CCARI.Kayit_Bul_ID(Val(HL_LISTE1.T_TId)) = False Then
            eyaz.MKUTU("Cari Hesap Seçilmeden Sipariş Kaydedilemez.", "T", "Bilgi")
            Exit Sub
        End If

        ' The wait cursor is set here, and every exit path below resets it with FARE(Me, 0).
        eyaz.FARE(Me, 1)

        Dim SIPARIS As New X_Siparis

        ' When ComboBox8 is neither 33 nor 34, Mas_Tur keeps whatever value X_Siparis starts with.
        Select Case Val(ComboBox8.Text)
            Case 33
                SIPARIS.Siparis_Baslik.Mas_Tur = 33
            Case 34
                SIPARIS.Siparis_Baslik.Mas_Tur = 34
            Case Else
        End Select

        SIPARIS.Siparis_Baslik.Aciklamasi = "Oto Sipariş"
        SIPARIS.Siparis_Baslik.Ambalaj_Sekli = ""
        SIPARIS.Siparis_Baslik.Belge_Nosu = ""

        SIPARIS.Siparis_Baslik.Bloke = 0
        SIPARIS.Siparis_Baslik.Cari_Id = CCARI.ID
        SIPARIS.Siparis_Baslik.Cariye_Yansit = "H"
        SIPARIS.Siparis_Baslik.Cikis_Depo_Id = 0
        SIPARIS.Siparis_Baslik.Depo_Id = KUL.ID_DEPO

        SIPARIS.Siparis_Baslik.Doviz_Id = 0
        SIPARIS.Siparis_Baslik.Doviz_Kuru = 1

        SIPARIS.Siparis_Baslik.Fiyat_Liste_Id = 0
        SIPARIS.Siparis_Baslik.Gelen_Siparis = 0
        SIPARIS.Siparis_Baslik.Genel_Iskonto_Yuzde = 0
        SIPARIS.Siparis_Baslik.Islem_Nosu = ""
        SIPARIS.Siparis_Baslik.Islem_Yer_Id = 0
        SIPARIS.Siparis_Baslik.Islem_Yer_Tur = 0
        SIPARIS.Siparis_Baslik.Islem_Yeri = "SİPARİS"
        SIPARIS.Siparis_Baslik.Kayit_Tarihi = eyaz.TTAR.TARIH
        SIPARIS.Siparis_Baslik.Kdv_Tevkifat_Oran = 0
        SIPARIS.Siparis_Baslik.Nakliye_Sekli = ""
        SIPARIS.Siparis_Baslik.Odeme_Sekli = ""
        SIPARIS.Siparis_Baslik.Sevkiyat_Sekli = ""

        SIPARIS.Siparis_Baslik.Siparis_Alis_Turu = 0
        SIPARIS.Siparis_Baslik.Stoga_Yansit = "H"
        SIPARIS.Siparis_Baslik.Sube_Id = 0
        SIPARIS.Siparis_Baslik.Teslim_Tarihi = eyaz.TTAR.TARIH
        SIPARIS.Siparis_Baslik.Vade_Tarihi = eyaz.TTAR.TARIH
        SIPARIS.Siparis_Baslik.Web_Onay = 0

        ' The second pass builds the detail lines. A fresh STOK_BILGI is created per row so that
        ' no values carry over from the previous row's lookup.
        For i = 0 To DGV1.RowCount - 1 Step 1
            If DGV1.Rows(i).Selected = True Then

                Dim SipDet As New X_Siparis.Veri_SipDet
                SKART = New eyaz.STOK_BILGI
                ' A row whose S_KOD is not found is skipped and not counted. For example, with 3
                ' selected rows and one unknown code, the order gets 2 lines and secilen ends at
                ' 2.
                If SKART.BUL(DGV1.X_NULA(i, "S_KOD")) = True Then
                    SipDet.Aciklama = ""
                    SipDet.Asorti_Id = 0
                    SipDet.Asorti_Miktar = 0
                    SipDet.Atama_Tarihi = eyaz.TTAR.TARIH
                    SipDet.Barkod = ""
                    SipDet.Bloke = 0

                    SipDet.Depo_Id = KUL.ID_DEPO

                    SipDet.Doviz_Id = 0
                    SipDet.Doviz_Kuru = 1
                    SipDet.Durum = ""
                    SipDet.Genel_Iskonto_Orani = 0
                    SipDet.Indirim = 0
                    SipDet.Iskonto_Orani = 0

                    ' With 33 the line copies S06_sfiyat and S08_sakdvor, and with 34 it copies
                    ' S05_afiyat and S07_alkdvor. Any other value leaves price, quantity unit,
                    ' unit and VAT unset on the line.
                    Select Case Val(ComboBox8.Text)
                        Case 33
                            SipDet.Islem_Birim_Fiyati = SKART.SKART.S06_sfiyat
                            SipDet.Islem_Birim_Miktari = 1
                            SipDet.Islem_Birimi = SKART.SKART.S03_birim
                            SipDet.Kdv_Orani = SKART.SKART.S08_sakdvor
                        Case 34
                            SipDet.Islem_Birim_Fiyati = SKART.SKART.S05_afiyat
                            SipDet.Islem_Birim_Miktari = 1
                            SipDet.Islem_Birimi = SKART.SKART.S03_birim
                            SipDet.Kdv_Orani = SKART.SKART.S07_alkdvor
                        Case Else
                    End Select

                    SipDet.Ozellik_Diger = ""
                    SipDet.Ozellik_Ebat = ""
                    SipDet.Ozellik_Kagit = ""
                    SipDet.Ozellik_Keski = ""
                    SipDet.Ozellik_Musellit = ""
                    SipDet.Ozellik_Renk = ""
                    SipDet.Ozellik_Selefon = ""
                    SipDet.Ozellik_Yapistirma = ""
                    SipDet.Personel_Id = 0
                    SipDet.Recete_Id = 0
                    SipDet.Referans_Sira = 0
                    SipDet.Siparis_Tarihi = eyaz.TTAR.TARIH
                    ' The line is tied to the stock by the ID found in the lookup, not by the
                    ' grid's S_ID column.
                    SipDet.Stok_Id = SKART.SKART.S00_id
                    SipDet.Telefon = ""

                    SIPARIS.Siparis_Satir_Ekle(SipDet)
                    secilen += 1
                End If
            End If
        Next

        ' Nothing is saved unless at least one line was added. Siparis_Ekle returns the new order
        ' number, and 0 means it failed, with the reason in Hata_text.
        If secilen > 0 Then
            gelen_sipno = SIPARIS.Siparis_Ekle
            If gelen_sipno = 0 Then
                eyaz.MKUTU("Hata : " & SIPARIS.Hata_text, "T", "Uyarı")
                eyaz.FARE(Me, 0)
                Exit Sub
            End If
        Else
            eyaz.MKUTU("Seçilen Stoklar Bulunamadı, Sipariş Oluşturulamadı.", "T", "Bilgi")
            eyaz.FARE(Me, 0)
            Exit Sub
        End If

        ' The success message shows only the date; the returned order number held in gelen_sipno
        ' is not displayed.
        eyaz.MKUTU(eyaz.TTAR.TARIH & " Tarihli Sipariş Fişi Oluşturuldu. ", "T", "Bilgi")
        eyaz.FARE(Me, 0)


    End Sub

    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load

    End Sub

    ''' <summary>
    ''' Unlike Sat_Sut_Degisim, this handler opens F_STOKSORULAN even when it is hidden. It makes
    ''' the same assignments and the same reload call.
    ''' </summary>
    Private Sub SU_MenuItem9_Click(sender As Object, e As EventArgs) Handles SU_MenuItem9.Click


        F_STOKSORULAN.Stok_ID = NULN(DGV1, DGV1.X_Secili_Satir, "S_ID")
        F_STOKSORULAN.Stok_Kodu = NULA(DGV1, DGV1.X_Secili_Satir, "S_KOD")
        F_STOKSORULAN.Lbl_Stok.Text = NULA(DGV1, DGV1.X_Secili_Satir, "S_ADI") & " Hareket Kayıtları"

        F_STOKSORULAN.Cari_ID = 0
        F_STOKSORULAN.FTUR = 0
        F_STOKSORULAN.Tarih = eyaz.TTAR.TARIH
        F_STOKSORULAN.Visible = True
        F_STOKSORULAN.HareketBulGetir()
    End Sub


End Class

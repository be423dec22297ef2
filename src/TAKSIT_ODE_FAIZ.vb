' Records a late-payment interest amount for one customer (Cari_ID, Faiz_Tutar) in one of three
' ways chosen on the form. It can add it as a new instalment backed by a type-24 account voucher,
' bill it on a type-16 invoice collected at once by a cash or bank voucher, or leave that invoice
' open as debt. The caller fills the public fields before showing the form. B_KAYIT checks the
' inputs and calls FaizTaksiti or VadeFarkiFaturasi, which write the records, and then the form
' hides itself. The result is reported through Tag: 0 when cancelled or when a check or the
' instalment voucher fails, 1 for instalment, 2 for invoice with collection, 3 for invoice as
' debt.
Imports eyaz
Imports eyaz.eyazdll4
Imports eyaz.XCari
Imports eyaz.XVeritabani
Imports eyaz.X_Fatura
Public Class TAKSIT_ODE_FAIZ

    ''' <summary>
    ''' Input fields set by the caller before the form is used. Faiz_Tutar becomes the amount of
    ''' every voucher, instalment row, invoice line and closing row this form writes.
    ''' </summary>
    Public Cari_ID As Long = 0
    Public Faiz_Tutar As Double = 0
    ''' <summary>
    ''' Ode_Tur is read only when the invoice is paid at once. 29 writes a cash voucher from
    ''' Kasa_ID, 65 writes a bank voucher from Banka_ID, and any other value leaves the invoice
    ''' without a collection.
    ''' </summary>
    Public Ode_Tur As Integer = 0
    ''' <summary>
    ''' Sube_ID goes on every voucher and on the invoice header. Kasa_ID and Banka_ID are each read
    ''' only by the matching Ode_Tur branch.
    ''' </summary>
    Public Kasa_ID, Banka_ID, Sube_ID As Long
    ''' <summary>
    ''' Filled by B_KAYIT just before VadeFarkiFaturasi, which puts it on the single invoice line;
    ''' the instalment path never reads it.
    ''' </summary>
    Dim Stok_ID As Long

    ''' <summary>
    ''' Tag 0 tells the caller nothing was written. The form is hidden rather than closed, so Tag
    ''' and the public fields stay readable.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Me.Tag = 0
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Tag is set to 1 before FaizTaksiti runs so that method can overwrite it with 0 if its
    ''' voucher fails. Hiding comes last, so the caller sees the final Tag.
    ''' </summary>
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        If RB_Taksit.Checked = True Then
            Me.Tag = 1
            Call FaizTaksiti()
            Me.Visible = False
        Else

            ' The invoice needs a stock item to bill, so its id is looked up in the stock table
            ' using parameter 102. Val yields 0 when nothing usable comes back, and the next check
            ' treats 0 as unset.
            Stok_ID = Val(VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", Parametre(-1, "102")))
            If Stok_ID = 0 Then
                MKUTU("Faiz Vade Farkı Stok Bilgisi Girilmemiştir.", "T", "Uyarı")
                Me.Tag = 0
                Me.Visible = False
                Exit Sub
            End If
            ' The invoice header and its line are both booked to the user's depot. Both checks run
            ' before any record is written, so a stop here leaves nothing behind.
            If KUL.ID_DEPO = 0 Then
                MKUTU("Kullanıcı Depo Kaydı Bulunamadı.", "T", "Uyarı")
                Me.Tag = 0
                Me.Visible = False
                Exit Sub
            End If

            ' Option 1 collects the interest at once and closes the invoice against the collection
            ' voucher; option 2 books the invoice only, leaving it as customer debt.
            If RB_FaturaNkt.Checked = True Then
                VadeFarkiFaturasi(1)
                Me.Tag = 2
            End If
            If RB_BorcDkt.Checked = True Then
                VadeFarkiFaturasi(2)
                Me.Tag = 3
            End If

            Me.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes three linked records: an account voucher of type 24, a one-instalment caritaksit row
    ''' and a takdet schedule row. The voucher number returned by Dekont_Ekle is the key the other
    ''' two rows carry in a_id, so the voucher must be created first.
    ''' </summary>
    Private Sub FaizTaksiti()
        Dim Sorgu As String

        Dim Gelir_Dt As New DataTable
        Dim Son_Tahsilat_No As Long = 0
        Dim Gelir As XCari_Hesap_Dekontlari
        Gelir = New XCari_Hesap_Dekontlari
        Dim TTarih As Date
        Dim GecikmeGunu As Integer = 0

        Gelir.V01_Cari_Id = Cari_ID
        Gelir.V02_IslemNosu = ""
        Gelir.V03_BelgeNosu = ""
        Gelir.V04_RefId = 0
        Gelir.V05_Tarihi = TTAR.TARIH
        Gelir.V06_Aciklama = "Taksit Gecikme Fazizi"
        Gelir.V07_Tutar = Faiz_Tutar
        Gelir.V08_IslemYeri = "CARI"
        Gelir.V09_YerTur = 0
        Gelir.V10_YerId = 0
        Gelir.V11_Dovid = 0
        Gelir.V12_Dovkur = 1
        Gelir.V13_Dovtut = Faiz_Tutar
        Gelir.V14_MasMer = 0
        Gelir.V14_MasYer = 0
        Gelir.V15_SubeId = Sube_ID
        Gelir.V16_VadeTarihi = TTAR.TARIH
        Gelir.V17_BelgeTipi = "FAİZ"
        ' Dekont_Ekle(24) returns the new voucher number, or 0 on failure. On 0 nothing else is
        ' written, and Tag 0 replaces the 1 set by B_KAYIT.
        Son_Tahsilat_No = Gelir.Dekont_Ekle(24)
        If Son_Tahsilat_No = 0 Then
            MKUTU("Dekont kaydı yapılamadı.", "T", "Uyarı")
            Me.Tag = 0
            Exit Sub
        End If

        Sorgu = ""
        ' A single instalment covering the full amount: a_taksay is 1 and a_taktut equals a_tutar,
        ' keyed by type 24 and the voucher number.
        Sorgu = "INSERT INTO " & KUL.tfrm & "caritaksit (a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut)"
        Sorgu = Sorgu & " VALUES "
        Sorgu = Sorgu & " ( "
        Sorgu = Sorgu & "   " & Cari_ID & ", "
        Sorgu = Sorgu & "   24, "
        Sorgu = Sorgu & "   " & Son_Tahsilat_No & ", "
        Sorgu = Sorgu & " N'" & TTAR.TR2UK(TTAR.TARIH) & "', "
        Sorgu = Sorgu & "   " & Faiz_Tutar & ", "
        Sorgu = Sorgu & "   " & 1 & ", "
        Sorgu = Sorgu & "   " & Faiz_Tutar & " "
        Sorgu = Sorgu & " ) "
        SQL_KOS(Sorgu)

        Sorgu = ""
        ' Reads this customer's most recent instalment row by a_ttarih to derive the
        ' new due date and delay days.
        Sorgu = "SELECT   TOP 1 a_tbtarih, a_ttarih"
        Sorgu = Sorgu & " FROM " & KUL.tper & "takdet"
        Sorgu = Sorgu & " WHERE a_cari = " & Cari_ID
        Sorgu = Sorgu & " ORDER BY a_ttarih DESC"
        Gelir_Dt = SQL_TABLO(Sorgu)

        ' The new due date is 30 days after the newest existing due date, and the delay counts
        ' from that row's a_tbtarih to the new due date. Example: a_tbtarih on day 0 and a_ttarih
        ' on day 45 give TTarih on day 75 and GecikmeGunu 75. The row inserted below carries
        ' TTarih, so it becomes the newest one and the next call moves another 30 days on from it.
        TTarih = DateAdd(DateInterval.Day, 30, Gelir_Dt.NULA(0, "a_ttarih"))
        GecikmeGunu = DateDiff(DateInterval.Day, Gelir_Dt.NULA(0, "a_tbtarih"), TTarih)

        Sorgu = ""
        ' Schedule row for the interest: sequence 1, no down payment, nothing paid, and both debt
        ' and remaining equal to Faiz_Tutar. a_otarih gets the same new due date as a_ttarih, and
        ' a_tbtarih is today.
        Sorgu = "INSERT INTO " & KUL.tper & "takdet"
        Sorgu = Sorgu & " (a_tur, a_id, a_sira, a_cari, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen, a_kalan, a_otarih, a_ack, a_vadefark)"
        Sorgu = Sorgu & " VALUES("
        Sorgu = Sorgu & " 24 , "
        Sorgu = Sorgu & "  " & Son_Tahsilat_No & ", "
        Sorgu = Sorgu & "  " & 1 & ", "
        Sorgu = Sorgu & "  " & Cari_ID & ", "
        Sorgu = Sorgu & " '" & TTAR.TR2UK(TTAR.TARIH) & "', "
        Sorgu = Sorgu & "  " & Faiz_Tutar & ","
        Sorgu = Sorgu & "  " & 0 & ","
        Sorgu = Sorgu & "  " & GecikmeGunu & ","
        Sorgu = Sorgu & " '" & TTAR.TR2UK(TTarih.ToString) & "',"
        Sorgu = Sorgu & "  " & Faiz_Tutar & ","
        Sorgu = Sorgu & "  " & 0 & ","
        Sorgu = Sorgu & "  " & Faiz_Tutar & ","
        Sorgu = Sorgu & " '" & TTAR.TR2UK(TTarih.ToString) & "'  ,"
        Sorgu = Sorgu & " 'Faiz Tahsilatı',"
        Sorgu = Sorgu & 0 & ")"
        SQL_KOS(Sorgu)
    End Sub

    ''' <summary>
    ''' Builds and approves a single-line type-16 invoice for the interest. With Durum 1 it then
    ''' writes a collection voucher and a closing row against the invoice; with Durum 2 it stops
    ''' after the invoice.
    ''' </summary>
    Private Sub VadeFarkiFaturasi(Durum As Long)
        Dim Fatura As New X_Fatura
        Dim Satir As New X_Fatura.Veri_Detay
        Dim FaturaNo As Long
        Dim Son_Tahsilat_No As Long
        Dim Fatura_Tur As Long = 0
        Dim Kapat_id As Long = 0
        Dim sorgu As String
        Dim Kapama_Dt As New DataTable

        Fatura_Tur = 16
        '-----Başlık
        Fatura.Fatura_Baslik.Fatura_Turu = Fatura_Tur
        Fatura.Fatura_Baslik.Acik_Kapali = "A"
        Fatura.Fatura_Baslik.Aciklaması = "Taksit Faizi"
        Fatura.Fatura_Baslik.Adres_Id = 0
        Fatura.Fatura_Baslik.Belge_Nosu = ""
        Fatura.Fatura_Baslik.Cari_Id = Cari_ID
        Fatura.Fatura_Baslik.Cikti_Turu = "E"
        Fatura.Fatura_Baslik.Depo_Id = KUL.ID_DEPO
        Fatura.Fatura_Baslik.Depo_Id_Ters = 0
        Fatura.Fatura_Baslik.Doviz_Id = 0
        Fatura.Fatura_Baslik.Doviz_Kuru = 1
        Fatura.Fatura_Baslik.Fatura_Baglantisi = 0
        Fatura.Fatura_Baslik.Fatura_Cari_Adi = ""
        Fatura.Fatura_Baslik.Fatura_Cari_AdresSat1 = ""
        Fatura.Fatura_Baslik.Fatura_Cari_AdresSat2 = ""
        Fatura.Fatura_Baslik.Fatura_Cari_VergiDairesi = ""
        Fatura.Fatura_Baslik.Fatura_Cari_VergiNo = ""
        Fatura.Fatura_Baslik.Fatura_Grup_Turu = 0
        Fatura.Fatura_Baslik.Fiyat_Listesi_Id = 0
        Fatura.Fatura_Baslik.Genel_Iskontosu = 0
        Fatura.Fatura_Baslik.Irsaliye_Nosu = ""
        Fatura.Fatura_Baslik.Irsaliye_Tarihi = TTAR.TARIH
        Fatura.Fatura_Baslik.Islem_Nosu = ""
        Fatura.Fatura_Baslik.Islem_Yeri = "FATURA"
        Fatura.Fatura_Baslik.Islem_Yeri_Id = 0
        Fatura.Fatura_Baslik.Islem_Yeri_Tur = Fatura_Tur
        Fatura.Fatura_Baslik.Kapama_Taksit_Sayisi = 0
        Fatura.Fatura_Baslik.Kapama_Turu = 1
        Fatura.Fatura_Baslik.Kapama_Yeri = 0
        Fatura.Fatura_Baslik.Kdv_Tevkifat_Orani = 0
        Fatura.Fatura_Baslik.Komisyon_Tutari = 0
        Fatura.Fatura_Baslik.Ozel_Iletisim_Vergi_Orani = 0
        Fatura.Fatura_Baslik.Komisyon_Tutari = 0
        Fatura.Fatura_Baslik.Personel_Id = 0
        Fatura.Fatura_Baslik.Puan_Kapama_Taksit_Sayisi = 0
        Fatura.Fatura_Baslik.Puan_Kapama_Turu = 0
        Fatura.Fatura_Baslik.Puan_Kapama_Yeri = 0
        Fatura.Fatura_Baslik.Siparis_Nosu = ""
        Fatura.Fatura_Baslik.Tarihi = TTAR.TARIH
        Fatura.Fatura_Baslik.Vade_Tarihi = TTAR.TARIH
        Fatura.Fatura_Baslik.Vardiya_Id = 0
        Fatura.Fatura_Baslik.Sube_Id = Sube_ID

        ' The single line bills Stok_ID at quantity 1 "ADET" with unit price Faiz_Tutar, no VAT
        ' and no discounts, so the line total equals the interest amount.
        Satir = New Veri_Detay
        Satir.Depo_Id = KUL.ID_DEPO
        Satir.Fatura_Cikti = "E"
        Satir.Fatura_Fiyat = Faiz_Tutar
        Satir.Masref_Merkezi = 0
        Satir.Masref_Yeri = 0
        Satir.Satir_Doviz_Id = 0
        Satir.Satir_Doviz_Kuru = 1
        Satir.Satir_Durum_Tarihi = TTAR.TARIH
        Satir.Satir_Durumu = ""
        Satir.Satir_Genel_İskonto_Orani = 0
        Satir.Satir_Genel_İskonto_Tutari = 0
        Satir.Satir_Iskonto_1_Oran = 0
        Satir.Satir_Iskonto_2_Oran = 0
        Satir.Satir_Iskonto_3_Oran = 0
        Satir.Satir_Iskonto_4_Oran = 0
        Satir.Satir_Iskonto_5_Oran = 0
        Satir.Satir_Iskonto_6_Oran = 0
        Satir.Satir_Islem_Birim_Fiyati = Faiz_Tutar
        Satir.Satir_Islem_Birim_Miktari = 1
        Satir.Satir_Islem_Birimi = "ADET"
        Satir.Satir_Kdv_Orani = 0
        Satir.Satir_Ozel_Iletisim_Vergi_Orani = 0
        Satir.Satir_Ozel_Tuketim_Vergisi_Orani = 0
        Satir.Satir_Personel_Id = 1
        Satir.Stok_Id = Stok_ID
        Satir.Satir_Sira_No = 1

        Fatura.Fatura_Satirlari.Add(Satir)

        ' Fatura_Ekle returns the new invoice number, or 0 with Hata_text filled. On 0 only the
        ' message is shown: no approval, retagging or collection follows.
        FaturaNo = Fatura.Fatura_Ekle()
        If FaturaNo = 0 Then
            MKUTU("Hata : " & Fatura.Hata_text, "T", "Uyarı")
        Else
            Fatura.Fatura_Onayla()

            sorgu = ""
            ' After Fatura_Onayla, the nakitgc rows whose a_yertur and a_yerid point at this
            ' invoice get a_tip FAİZ.
            sorgu = "UPDATE " & KUL.tper & "nakitgc"
            sorgu = sorgu & " SET"
            sorgu = sorgu & " a_tip=N'FAİZ'"
            sorgu = sorgu & " WHERE a_yertur=" & Fatura_Tur & " AND a_yerid=" & FaturaNo
            SQL_KOS(sorgu)

            ' Only option 1 collects. The Ode_Tur code is passed as the voucher type to
            ' Dekont_Ekle and stored again as a_etur in the closing row.
            If Durum = 1 Then
                Select Case Ode_Tur
                    Case 29
                        Dim Tahsilat As New XKasa_Dekontlari
                        Tahsilat.V01_Cari_Id = Cari_ID
                        Tahsilat.V01_Kasa_Id = Kasa_ID
                        Tahsilat.V02_IslemNosu = ""
                        Tahsilat.V03_BelgeNosu = ""
                        Tahsilat.V04_RefId = Cari_ID
                        Tahsilat.V05_Tarihi = TTAR.TARIH
                        Tahsilat.V05_VadeTarihi = TTAR.TAR
                        Tahsilat.V07_Tutar = Faiz_Tutar
                        Tahsilat.V08_IslemYeri = "TAKSIT"
                        Tahsilat.V09_YerTur = 0
                        Tahsilat.V10_YerId = 0
                        Tahsilat.V11_Dovid = 0
                        Tahsilat.V12_Dovkur = 1
                        Tahsilat.V13_Dovtut = Faiz_Tutar
                        Tahsilat.V14_MasMer = 0
                        Tahsilat.V14_MasYer = 0
                        Tahsilat.V15_SubeId = Sube_ID
                        ' Returns the new cash voucher number, or 0. A closing row is written only
                        ' for a nonzero number, so a failed voucher leaves the invoice open.
                        Son_Tahsilat_No = Tahsilat.Dekont_Ekle(29)
                        If Son_Tahsilat_No <> 0 Then
                            sorgu = ""
                            ' The closing sequence is the invoice's highest a_sira plus one; for
                            ' example, existing rows 1 and 2 give 3.
                            sorgu = "SELECT MAX(a_sira) AS EB"
                            sorgu = sorgu & " FROM " & KUL.tper & "faturakapat"
                            sorgu = sorgu & " WHERE(a_ftur = " & Fatura_Tur & ") AND (a_fid = " & FaturaNo & ")"
                            Kapama_Dt = SQL_TABLO(sorgu)
                            Kapat_id = Kapama_Dt.NULN(0, "EB") + 1
                            ' Links the invoice (type 16 and its number) to the voucher (a_etur 29
                            ' and a_eid set to the voucher number). The cash box id goes in
                            ' a_refid and the full Faiz_Tutar is the amount.
                            sorgu = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
                            sorgu = sorgu & " VALUES "
                            sorgu = sorgu & " ( "
                            sorgu = sorgu & " " & Fatura_Tur & ", "
                            sorgu = sorgu & " " & FaturaNo & ", "
                            sorgu = sorgu & " " & Kapat_id & ", "
                            sorgu = sorgu & " N'Kasa Tahsil', "
                            sorgu = sorgu & " " & Kasa_ID & ", "
                            sorgu = sorgu & " " & 29 & ", "
                            sorgu = sorgu & " " & Son_Tahsilat_No & ", "
                            sorgu = sorgu & " '" & "" & "', "
                            sorgu = sorgu & " " & 0 & ", "
                            sorgu = sorgu & " " & 0 & ", "
                            sorgu = sorgu & " '" & TTAR.TR2UK(TTAR.TARIH) & "' , "
                            sorgu = sorgu & " N'', "
                            sorgu = sorgu & " " & Faiz_Tutar & " "
                            sorgu = sorgu & " ) "
                            SQL_KOS(sorgu)
                        End If
                    ' Mirrors the cash path for a bank voucher of type 65 on Banka_ID, collected
                    ' in one go ("Tek", 1 instalment). On success it writes the same next-sequence
                    ' closing row, with a_etur 65 and Banka_ID in a_refid.
                    Case 65
                        Dim BankaTahsilat As New XBanka_Dekontlari

                        BankaTahsilat.V01_Cari_Id = Cari_ID
                        BankaTahsilat.V01_Banka_Id = Banka_ID
                        BankaTahsilat.V02_IslemNosu = ""
                        BankaTahsilat.V03_BelgeNosu = ""
                        BankaTahsilat.V04_RefId = Cari_ID
                        BankaTahsilat.V05_Tarihi = TTAR.TARIH
                        BankaTahsilat.V05_VadeTarihi = TTAR.TARIH
                        BankaTahsilat.V07_Tutar = Faiz_Tutar
                        BankaTahsilat.V08_IslemYeri = "TAKSIT"
                        BankaTahsilat.V09_YerTur = 0
                        BankaTahsilat.V10_YerId = 0
                        BankaTahsilat.V11_Dovid = 0
                        BankaTahsilat.V12_Dovkur = 1
                        BankaTahsilat.V13_Dovtut = Faiz_Tutar
                        BankaTahsilat.V14_MasMer = 0
                        BankaTahsilat.V14_MasYer = 0
                        BankaTahsilat.V16_Cekim_Turu = "Tek"
                        BankaTahsilat.V17_Cekim_Taksit = 1
                        BankaTahsilat.V15_SubeId = Sube_ID

                        Son_Tahsilat_No = BankaTahsilat.Dekont_Ekle(65)

                        If Son_Tahsilat_No <> 0 Then
                            sorgu = ""
                            sorgu = "SELECT MAX(a_sira) AS EB"
                            sorgu = sorgu & " FROM " & KUL.tper & "faturakapat"
                            sorgu = sorgu & " WHERE(a_ftur = " & Fatura_Tur & ") AND (a_fid = " & FaturaNo & ")"
                            Kapama_Dt = SQL_TABLO(sorgu)
                            Kapat_id = Kapama_Dt.NULN(0, "EB") + 1
                            sorgu = "INSERT INTO " & KUL.tper & "faturakapat (a_ftur, a_fid, a_sira, a_evrak, a_refid, a_etur, a_eid, a_cstur, a_masterid, a_cihazid, a_tarih, a_ack, a_tutar)"
                            sorgu = sorgu & " VALUES "
                            sorgu = sorgu & " ( "
                            sorgu = sorgu & " " & Fatura_Tur & ", "
                            sorgu = sorgu & " " & FaturaNo & ", "
                            sorgu = sorgu & " " & Kapat_id & ", "
                            sorgu = sorgu & " N'Banka Tahsil', "
                            sorgu = sorgu & " " & Banka_ID & ", "
                            sorgu = sorgu & " " & 65 & ", "
                            sorgu = sorgu & " " & Son_Tahsilat_No & ", "
                            sorgu = sorgu & " '" & "" & "', "
                            sorgu = sorgu & " " & 0 & ", "
                            sorgu = sorgu & " " & 0 & ", "
                            sorgu = sorgu & " '" & TTAR.TR2UK(TTAR.TARIH) & "' , "
                            sorgu = sorgu & " N'', "
                            sorgu = sorgu & " " & Faiz_Tutar & " "
                            sorgu = sorgu & " ) "
                            SQL_KOS(sorgu)
                        End If
                End Select
            End If
        End If
    End Sub
End Class

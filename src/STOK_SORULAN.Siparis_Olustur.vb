' Turns selected stock-question rows into documents and adds grid menu actions to the STOK_SORULAN
' form. The create button acts on ComboBox4's text. One choice builds a single order with Mas_Tur
' 34 through X_Siparis from the selected rows of the first or third tab; in the first-tab case it
' then writes the new order id back into the stoksoru rows. The other choice reads stoksoru rows
' in the entered date range and inserts one warehouse request slip per distinct (a_depo_id,
' a_idep_id) pair into depistmas and depistdet, marking each source row with the slip id. Both
' paths end by raising Button1's click unless an earlier check exits, and two menu items open the
' linked order or fill per-warehouse remaining stock columns.
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraSplashScreen
Imports DevExpress.XtraEditors
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class STOK_SORULAN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives focus when Enter is pressed in TNsayi1.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its click is raised at the end of SimpleButton3_Click once either document path has run.
    ''' </summary>
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Checks the user's warehouse and the grid selection, then acts on ComboBox4's text. Every
    ''' Exit Sub below leaves Button1 unclicked.
    ''' </summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim SQLCUM As String = ""
        Dim Dtablo As New DataTable
        ' K1 is the row loop index. K2 first counts selected rows and is later reused as the
        ' detail loop index. K3 counts order lines actually added, and ARNO holds the stoksoru
        ' a_id being linked.
        Dim K1, K2, K3, ARNO As Long
        K2 = 0
        K3 = 0
        ARNO = 0
        K1 = 0

        Dim sXXk5 As New eyaz.X_Siparis
        Dim Sxxxk5 As New X_Siparis.Veri_SipDet
        Dim STK5 As New STOK_BILGI

        ' In the request branch ZTABLO holds the warehouse pairs and MSBTABLO holds the rows of
        ' the current pair.
        Dim ZTABLO As New DataTable
        Dim MSBTABLO As New DataTable
        ' SI9P holds the id returned by Siparis_Ekle, where 0 means nothing was saved or the save
        ' failed.
        Dim SI9P As Long
        SI9P = 0

        Dim TUT As Double = 0
        ' Only the order branch writes KUL.ID_DEPO, but the check runs for either choice. A
        ' non-numeric value gives Val 0 and also stops here.
        If Val(KUL.ID_DEPO) = 0 Then
            MKUTU("Kullanıcının Geçerli Deposu Seçilmemiştir.", "T", "Uyarı")
            TextBox9.Focus()
            Exit Sub
        End If

        ' On the first tab, only selected rows not yet linked to an order (a_sip_id 0) are
        ' counted. If every selected row is already linked, K2 stays 0 and the warning below is
        ' shown.
        If TabControl1.SelectedIndex = 0 Then
            For K1 = 0 To XGrid1.RowCount - 1
                If XGrid1.Rows(K1).Selected = True Then
                    If XGrid1.X_NULN(K1, "a_sip_id") = 0 Then
                        K2 = K2 + 1
                    End If
                End If
            Next
        End If
        ' On the third tab every selected row counts. On any other tab K2 stays 0, so the warning
        ' is always shown there.
        If TabControl1.SelectedIndex = 2 Then
            For K1 = 0 To XGrid3.RowCount - 1
                If XGrid3.Rows(K1).Selected = True Then
                    K2 = K2 + 1
                End If
            Next
        End If

        ' This check also gates the warehouse request branch, even though that branch reads its
        ' rows from the database by date range and not from the selection.
        If K2 = 0 Then
            MKUTU("Fiş Oluşturmak İçin Stok Satırları Seçilmelidir.", "T", "Uyarı")
            TextBox9.Focus()
            Exit Sub
        End If

        ' ComboBox4 is compared as exact text, so any other value skips both branches and goes
        ' straight to Button1's click.
        Select Case ComboBox4.Text
            Case "Verilen Sipariş Oluştur"

                ' TextBox9.Tag holds the chosen account id. When it is empty or not numeric, Val
                ' gives 0 and the order is blocked.
                If Val(TextBox9.Tag) = 0 Then
                    MKUTU("Fiş Oluşturmak İçin Cari Hesap Seçilmelidir.", "T", "Uyarı")
                    TextBox9.Focus()
                    Exit Sub
                End If

                ' The header gets Mas_Tur 34, the user's warehouse, exchange rate 1 and TTAR.TARIH
                ' for the record, delivery and due dates. Both posting flags are "H".
                sXXk5.Siparis_Baslik.Mas_Tur = 34
                sXXk5.Siparis_Baslik.Aciklamasi = "" 'Açıklaması - nvarchar(400)
                sXXk5.Siparis_Baslik.Ambalaj_Sekli = ""  'Ambalaj Şekli - nvarchar(50)
                sXXk5.Siparis_Baslik.Belge_Nosu = ""
                sXXk5.Siparis_Baslik.Bloke = 0 'Bloke - int
                sXXk5.Siparis_Baslik.Cari_Id = Val(TextBox9.Tag)  'Cari Adı - bigint
                sXXk5.Siparis_Baslik.Cariye_Yansit = "H" 'Cariye_Yansit - char(1)
                sXXk5.Siparis_Baslik.Cikis_Depo_Id = 0 'Cikis_Depo_Id - bigint
                sXXk5.Siparis_Baslik.Depo_Id = Val(KUL.ID_DEPO)  'Gelen Depo Adı - bigint
                sXXk5.Siparis_Baslik.Doviz_Id = 0  'Gelen_Doviz_Id - bigint
                sXXk5.Siparis_Baslik.Doviz_Kuru = 1 'Gelen_Doviz_Kuru - float
                sXXk5.Siparis_Baslik.Fiyat_Liste_Id = 0 'Gelen_Fiyat_Liste_Id - bigint
                sXXk5.Siparis_Baslik.Gelen_Siparis = 0  'Gelen_Gelen_Siparis - bigint
                sXXk5.Siparis_Baslik.Genel_Iskonto_Yuzde = 0  'Gelen_Genel_Iskonto_Yuzde - float
                sXXk5.Siparis_Baslik.Islem_Nosu = ""  'Gelen_Islem_Nosu - nvarchar(50)
                sXXk5.Siparis_Baslik.Islem_Yer_Id = 0  'Gelen_Islem_Yer_Id - bigint
                sXXk5.Siparis_Baslik.Islem_Yer_Tur = 0  'Gelen_Islem_Yer_Tur - bigint
                sXXk5.Siparis_Baslik.Islem_Yeri = "SİPARİS"  'Gelen_Islem_Yeri - nvarchar(50)
                sXXk5.Siparis_Baslik.Kayit_Tarihi = TTAR.TARIH()  'Gelen_Kayit_Tarihi - date
                sXXk5.Siparis_Baslik.Kdv_Tevkifat_Oran = 0  ' Gelen_Kdv_Tevkifat_Oran - float
                sXXk5.Siparis_Baslik.Nakliye_Sekli = ""  ' Gelen_Nakliye_Sekli - nvarchar(50)
                sXXk5.Siparis_Baslik.Odeme_Sekli = ""  'Gelen_Odeme_Sekli - nvarchar(50)
                sXXk5.Siparis_Baslik.Sevkiyat_Sekli = ""  ' Gelen_Sevkiyat_Sekli - nvarchar(50)
                sXXk5.Siparis_Baslik.Siparis_Alis_Turu = 0  ' Gelen_Siparis_Alis_Turu - bigint
                sXXk5.Siparis_Baslik.Stoga_Yansit = "H"  'Gelen_Stoga_Yansit - char(1) 
                sXXk5.Siparis_Baslik.Sube_Id = 0  'Gelen_Sube_Id - bigint
                sXXk5.Siparis_Baslik.Teslim_Tarihi = TTAR.TARIH()  'Gelen_Teslim_Tarihi - date
                sXXk5.Siparis_Baslik.Vade_Tarihi = TTAR.TARIH()  'Gelen_Vade_Tarihi - date
                sXXk5.Siparis_Baslik.Web_Onay = 0  'Gelen_Web_Onay - int
                ' Adds a line for every selected row whose a_kod is found by STK5.BUL. Rows with
                ' an unknown code are skipped silently and are not counted in K3.
                If TabControl1.SelectedIndex = 0 Then
                    For K1 = 0 To XGrid1.RowCount - 1
                        If XGrid1.Rows(K1).Selected = True Then
                            ' A fresh line object and a fresh STOK_BILGI for each row keep values
                            ' from the previous row out of this one.
                            Sxxxk5 = New X_Siparis.Veri_SipDet
                            STK5 = New STOK_BILGI
                            ' After BUL returns True, the price, unit, VAT rate and stock id below
                            ' are read from STK5.SKART. The quantity is fixed at 1 per selected
                            ' row.
                            If STK5.BUL(XGrid1.X_NULA(K1, "a_kod")) Then
                                ' The line note joins the row's a_not and a_kisi with a space,
                                ' while the third-tab branch uses only a_kisi.
                                Sxxxk5.Aciklama = XGrid1.X_NULA(K1, "a_not") & " " & XGrid1.X_NULA(K1, "a_kisi") 'Aciklama - nvarchar(50)
                                Sxxxk5.Asorti_Id = 0 'Asorti_Id - bigint
                                Sxxxk5.Asorti_Miktar = 0 'Asorti_Miktar - bigint
                                Sxxxk5.Atama_Tarihi = TTAR.TARIH() 'Atama_Tarihi - date
                                Sxxxk5.Barkod = "" 'Barkod - nvarchar(50)
                                Sxxxk5.Bloke = 0  'Bloke - int
                                Sxxxk5.Depo_Id = Val(KUL.ID_DEPO)  'Depo_Id - bigint
                                Sxxxk5.Doviz_Id = 0 'Doviz_Id - bigint
                                Sxxxk5.Doviz_Kuru = 1 'Doviz_Kuru - float
                                Sxxxk5.Durum = "" 'Durum - nvarchar(250)
                                Sxxxk5.Genel_Iskonto_Orani = 0 'Genel_Iskonto_Orani - float
                                Sxxxk5.Indirim = 0 'Indirim - float
                                Sxxxk5.Iskonto_Orani = 0 'Iskonto_Orani - float
                                Sxxxk5.Islem_Birim_Fiyati = STK5.SKART.S06_sfiyat 'Islem_Birim_Fiyati - float
                                Sxxxk5.Islem_Birim_Miktari = 1 'Islem_Birim_Miktari - float
                                Sxxxk5.Islem_Birimi = STK5.SKART.S03_birim 'Islem_Birimi - nvarchar(50)
                                Sxxxk5.Kdv_Orani = STK5.SKART.S08_sakdvor 'Kdv_Orani - float
                                Sxxxk5.Ozellik_Diger = "" 'Ozellik_Diger - nvarchar(50)
                                Sxxxk5.Ozellik_Ebat = "" 'Ozellik_Ebat - bigint
                                Sxxxk5.Ozellik_Kagit = "" 'Ozellik_Kagit - bigint
                                Sxxxk5.Ozellik_Keski = "" 'Ozellik_Keski - bigint
                                Sxxxk5.Ozellik_Musellit = "" 'Ozellik_Musellit - nvarchar(50)
                                Sxxxk5.Ozellik_Renk = "" 'Ozellik_Renk - nvarchar(50)
                                Sxxxk5.Ozellik_Selefon = "" 'Ozellik_Selefon - nvarchar(50)
                                Sxxxk5.Ozellik_Yapistirma = "" 'Ozellik_Yapistirma - nvarchar(50)
                                Sxxxk5.Personel_Id = 0 'Personel_Id - bigint
                                Sxxxk5.Recete_Id = 0 'Recete_Id - bigint
                                Sxxxk5.Referans_Sira = 0 'Referans_Sira - bigint
                                Sxxxk5.Siparis_Tarihi = TTAR.TARIH() 'Siparis_Tarihi - date
                                Sxxxk5.Stok_Id = STK5.SKART.S00_id 'Stok_Id - bigint
                                Sxxxk5.Telefon = XGrid1.X_NULA(K1, "a_telefon") 'Telefon - varchar(50)
                                sXXk5.Siparis_Satir_Ekle(Sxxxk5)
                                K3 += 1
                            End If
                        End If
                    Next
                    ' If no line was added because every selected code is unknown, no order is
                    ' saved and no message is shown. Control then falls through to Button1's
                    ' click.
                    If K3 > 0 Then
                        ' Siparis_Ekle returns the new order id. A return of 0 means failure, and
                        ' the reason is in Hata_text.
                        SI9P = sXXk5.Siparis_Ekle()
                        If SI9P = 0 Then
                            MKUTU("Hata : " & sXXk5.Hata_text, "T", "Uyarı")
                            Exit Sub
                        End If
                        ' After the order is saved, each selected tab-0 row with no order and a
                        ' stock code found by BUL gets the
                        ' new order id. From then on the selection count skips that row. If a_id
                        ' cannot be read, the sub exits with the order already saved. Rows after
                        ' that point stay unlinked, and the refresh does not run.
                        For K1 = 0 To XGrid1.RowCount - 1
                            If XGrid1.Rows(K1).Selected = True Then
                                STK5 = New STOK_BILGI
                                If XGrid1.X_NULN(K1, "a_sip_id") = 0 AndAlso STK5.BUL(XGrid1.X_NULA(K1, "a_kod")) Then
                                    Try
                                        ARNO = XGrid1.X_NULA(K1, "a_id")
                                    Catch ex As Exception
                                        Exit Sub
                                    End Try
                                    SQLCUM = ""
                                    SQLCUM = "UPDATE " & KUL.tfrm & "stoksoru"
                                    SQLCUM &= " SET "
                                    SQLCUM &= " a_sip_id  = " & SI9P & ""
                                    SQLCUM &= " WHERE a_id = N'" & ARNO & "'"
                                    ' The update result is ignored. If the update fails, the row
                                    ' keeps a_sip_id 0 and is counted as unlinked again on the
                                    ' next run.
                                    If SQL_KOS(SQLCUM, False) Then
                                    End If
                                End If
                            End If
                        Next

                    End If
                End If
                ' Builds lines the same way as the first tab, but stores no order id back on the
                ' source rows.
                If TabControl1.SelectedIndex = 2 Then
                    For K1 = 0 To XGrid3.RowCount - 1
                        If XGrid3.Rows(K1).Selected = True Then
                            Sxxxk5 = New X_Siparis.Veri_SipDet
                            STK5 = New STOK_BILGI
                            If STK5.BUL(XGrid3.X_NULA(K1, "a_kod")) Then
                                Sxxxk5.Aciklama = XGrid3.X_NULA(K1, "a_kisi") 'Aciklama - nvarchar(50)
                                Sxxxk5.Asorti_Id = 0 'Asorti_Id - bigint
                                Sxxxk5.Asorti_Miktar = 0 'Asorti_Miktar - bigint
                                Sxxxk5.Atama_Tarihi = TTAR.TARIH() 'Atama_Tarihi - date
                                Sxxxk5.Barkod = "" 'Barkod - nvarchar(50)
                                Sxxxk5.Bloke = 0  'Bloke - int
                                Sxxxk5.Depo_Id = Val(KUL.ID_DEPO)  'Depo_Id - bigint
                                Sxxxk5.Doviz_Id = 0 'Doviz_Id - bigint
                                Sxxxk5.Doviz_Kuru = 1 'Doviz_Kuru - float
                                Sxxxk5.Durum = "" 'Durum - nvarchar(250)
                                Sxxxk5.Genel_Iskonto_Orani = 0 'Genel_Iskonto_Orani - float
                                Sxxxk5.Indirim = 0 'Indirim - float
                                Sxxxk5.Iskonto_Orani = 0 'Iskonto_Orani - float
                                Sxxxk5.Islem_Birim_Fiyati = STK5.SKART.S06_sfiyat 'Islem_Birim_Fiyati - float
                                Sxxxk5.Islem_Birim_Miktari = 1 'Islem_Birim_Miktari - float
                                Sxxxk5.Islem_Birimi = STK5.SKART.S03_birim 'Islem_Birimi - nvarchar(50)
                                Sxxxk5.Kdv_Orani = STK5.SKART.S08_sakdvor 'Kdv_Orani - float
                                Sxxxk5.Ozellik_Diger = "" 'Ozellik_Diger - nvarchar(50)
                                Sxxxk5.Ozellik_Ebat = "" 'Ozellik_Ebat - bigint
                                Sxxxk5.Ozellik_Kagit = "" 'Ozellik_Kagit - bigint
                                Sxxxk5.Ozellik_Keski = "" 'Ozellik_Keski - bigint
                                Sxxxk5.Ozellik_Musellit = "" 'Ozellik_Musellit - nvarchar(50)
                                Sxxxk5.Ozellik_Renk = "" 'Ozellik_Renk - nvarchar(50)
                                Sxxxk5.Ozellik_Selefon = "" 'Ozellik_Selefon - nvarchar(50)
                                Sxxxk5.Ozellik_Yapistirma = "" 'Ozellik_Yapistirma - nvarchar(50)
                                Sxxxk5.Personel_Id = 0 'Personel_Id - bigint
                                Sxxxk5.Recete_Id = 0 'Recete_Id - bigint
                                Sxxxk5.Referans_Sira = 0 'Referans_Sira - bigint
                                Sxxxk5.Siparis_Tarihi = TTAR.TARIH() 'Siparis_Tarihi - date
                                Sxxxk5.Stok_Id = STK5.SKART.S00_id 'Stok_Id - bigint
                                Sxxxk5.Telefon = XGrid3.X_NULA(K1, "a_telefon") 'Telefon - varchar(50)
                                sXXk5.Siparis_Satir_Ekle(Sxxxk5)
                                K3 += 1
                            End If
                        End If
                    Next
                    ' As on the first tab, nothing is saved when K3 is 0.
                    If K3 > 0 Then
                        SI9P = sXXk5.Siparis_Ekle()
                        If SI9P = 0 Then
                            MKUTU("Hata : " & sXXk5.Hata_text, "T", "Uyarı")
                            Exit Sub
                        End If
                    End If
                End If
            ' Ignores the account and works from stoksoru rows dated between the two date boxes.
            Case "Depo İstek Fişi Oluştur"
                FARE(Me, 1)
                Dim SEQ_ID As Long
                Dim DET_ID As Long
                Dim O_SIRA As Long
                SQLCUM = ""
                ' Finds each distinct (a_depo_id, a_idep_id) pair among rows with no request slip
                ' yet and a positive a_iadet. The HAVING clause drops pairs where both ids are
                ' equal or a_idep_id is not above 0.
                SQLCUM = "SELECT  sorulan.a_depo_id, sorulan.a_idep_id"
                SQLCUM &= " FROM "
                SQLCUM &= " " & KUL.tfrm & "stoksoru AS sorulan INNER JOIN"
                SQLCUM &= " " & KUL.tfrm & "stok AS stok ON sorulan.a_kod = stok.a_kod"
                SQLCUM &= " WHERE "
                ' TR2UK converts the typed dates before quoting. Doubling single quotes keeps a
                ' stray quote from ending the string literal.
                SQLCUM &= " (sorulan.a_tarih BETWEEN '" & Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' AND '" & Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "') "
                SQLCUM &= " AND (sorulan.a_istek_id IS NULL) "
                SQLCUM &= " AND (sorulan.a_iadet > 0)"
                SQLCUM &= " GROUP BY sorulan.a_depo_id, sorulan.a_idep_id"
                SQLCUM &= " HAVING  (sorulan.a_depo_id <> sorulan.a_idep_id) AND (sorulan.a_idep_id > 0)"
                ZTABLO = SQL_TABLO(SQLCUM, "T", False, False, False)

                ' One slip per pair: K1 walks the pairs, and K2, no longer needed as a count,
                ' walks that pair's rows.
                For K1 = 0 To ZTABLO.Rows.Count - 1
                    SQLCUM = ""
                    ' Re-reads the same filtered rows for this pair only, with the stock card's
                    ' id, unit and a_afiyat joined in by a_kod. A row whose a_kod has no stok
                    ' match is dropped by the inner join.
                    SQLCUM = "SELECT  sorulan.a_id, sorulan.a_tarih, stok.a_id AS Stok_Id, stok.a_birim, stok.a_afiyat, sorulan.a_depo_id, sorulan.a_idep_id, sorulan.a_iadet, sorulan.a_istek_id"
                    SQLCUM &= " FROM "
                    SQLCUM &= " " & KUL.tfrm & "stoksoru AS sorulan INNER JOIN"
                    SQLCUM &= " " & KUL.tfrm & "stok AS stok ON sorulan.a_kod = stok.a_kod"
                    SQLCUM &= " WHERE        "
                    SQLCUM &= " (sorulan.a_tarih BETWEEN '" & Replace(TTAR.TR2UK(Ttextbox1.TextBox1.Text), "'", "''") & "' AND '" & Replace(TTAR.TR2UK(Ttextbox2.TextBox1.Text), "'", "''") & "') "
                    SQLCUM &= " AND (sorulan.a_istek_id IS NULL) "
                    SQLCUM &= " AND (sorulan.a_iadet > 0) "
                    SQLCUM &= " AND (sorulan.a_depo_id = " & NULN(ZTABLO, K1, "a_depo_id") & ") "
                    SQLCUM &= " AND (sorulan.a_idep_id = " & NULN(ZTABLO, K1, "a_idep_id") & ") "
                    MSBTABLO = SQL_TABLO(SQLCUM, "T", False, False, False)
                    If MSBTABLO.Rows.Count <> 0 Then
                        SEQ_ID = 89
                        ' TSAY.MAX_FIS_DIST supplies the new slip id for sequence 89. That one id
                        ' becomes the header key, every line's key, and the "SU-" code and
                        ' document number.
                        DET_ID = TSAY.MAX_FIS_DIST(SEQ_ID, 1)
                        SQLCUM = ""
                        SQLCUM = "INSERT INTO " & KUL.tper & "depistmas"
                        SQLCUM &= " (a_id, a_kod, a_bno, a_cdepo_id, a_gdepo_id, a_sube_id, a_tarih, a_starih, a_ack, a_kulonay, a_yononay, a_tutar, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_statu) "
                        SQLCUM &= " Select "
                        SQLCUM &= " " & DET_ID & " as a_id,"
                        SQLCUM &= " N'SU-" & DET_ID & "' as a_kod,"
                        SQLCUM &= " N'SU-" & DET_ID & "' as a_bno,"
                        ' The header's a_cdepo_id takes a_idep_id and a_gdepo_id takes a_depo_id.
                        ' The branch id is looked up in ambar for a_depo_id.
                        SQLCUM &= " " & NULN(ZTABLO, K1, "a_idep_id") & " as a_cdepo_id,"
                        SQLCUM &= " " & NULN(ZTABLO, K1, "a_depo_id") & " as a_gdepo_id,"
                        SQLCUM &= " " & Val(VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_subeid", NULN(ZTABLO, K1, "a_depo_id"))) & " as a_sube_id,"
                        SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_tarih,"
                        SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_starih,"
                        SQLCUM &= " N'Sorulan Ürün' as a_ack,"
                        ' The slip starts with a_kulonay 1, a_yononay 0, total 0 and status 0. The
                        ' creation and modification stamps carry the user code and the current
                        ' date and time.
                        SQLCUM &= " " & 1 & " as a_kulonay,"
                        SQLCUM &= " " & 0 & " as a_yononay,"
                        SQLCUM &= " " & 0 & " as a_tutar,"
                        SQLCUM &= " " & Val(KUL.KOD) & " as a_cuser,"
                        SQLCUM &= " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_cdate,"
                        SQLCUM &= " N'" & Now.ToShortTimeString() & "' as a_ctime,"
                        SQLCUM &= " " & Val(KUL.KOD) & " as a_muser,"
                        SQLCUM &= " N'" & TTAR.TR2UK(Now.ToShortDateString) & "' as a_mdate,"
                        SQLCUM &= " N'" & Now.ToShortTimeString() & "' as a_mtime, "
                        SQLCUM &= " " & 0 & " as a_statu"
                        SQL_KOS(SQLCUM, False)
                        For K2 = 0 To MSBTABLO.Rows.Count - 1
                            SQLCUM = ""
                            ' Each line's number is the current maximum a_sira for this slip plus
                            ' 1, read again before each insert. If the max reads as 0 for a new
                            ' slip, the lines get 1, 2, 3 and so on.
                            SQLCUM = "SELECT MAX(a_sira) AS EBID"
                            SQLCUM &= " FROM " & KUL.tper & "depistdet"
                            SQLCUM &= " WHERE (a_id = " & DET_ID & ")"
                            Dtablo = SQL_TABLO(SQLCUM, "Y", False, False, False)
                            O_SIRA = NULN(Dtablo, 0, "EBID") + 1
                            SQLCUM = ""
                            SQLCUM = "INSERT INTO " & KUL.tper & "depistdet"
                            SQLCUM &= " (a_id, a_sira, a_stok_id, a_miktar, a_fiyat, a_tutar, a_kapamik, a_hesmik, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sack, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime) "
                            SQLCUM &= " Select "
                            SQLCUM &= " " & DET_ID & " as a_id,"
                            SQLCUM &= " " & O_SIRA & " as a_sira,"
                            SQLCUM &= " " & NULN(MSBTABLO, K2, "Stok_Id") & " as a_stok_id,"
                            ' a_iadet fills both a_miktar and a_sbrmmik with a_sbrmcrp 1, so the
                            ' line quantity equals the quantity in the stock's own unit. Prices
                            ' and totals are 0.
                            SQLCUM &= " " & NULD(MSBTABLO, K2, "a_iadet") & " as a_miktar,"
                            SQLCUM &= " " & 0 & " as a_fiyat,"
                            SQLCUM &= " " & 0 & " as a_tutar,"
                            SQLCUM &= " " & 0 & " as a_kapamik,"
                            SQLCUM &= " " & 0 & " as a_hesmik,"
                            SQLCUM &= " N'" & Replace(NULA(MSBTABLO, K2, "a_birim"), "'", "''") & "' as a_sbrm,"
                            SQLCUM &= " " & 1 & " as a_sbrmcrp,"
                            SQLCUM &= " " & NULD(MSBTABLO, K2, "a_iadet") & " as a_sbrmmik,"
                            SQLCUM &= " " & 0 & " as a_sbrmfiy,"
                            SQLCUM &= " N'" & "" & "' as a_sack,"
                            SQLCUM &= " " & Val(KUL.KOD) & " as a_cuser,"
                            SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_cdate,"
                            ' Unlike the header, the line's a_ctime and a_mtime hold the date
                            ' followed by the time.
                            SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString() & "' as a_ctime,"
                            SQLCUM &= " " & Val(KUL.KOD) & " as a_muser,"
                            SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & "' as a_mdate,"
                            SQLCUM &= " N'" & TTAR.TR2UK(TTAR.TARIH()) & " " & Now.ToShortTimeString() & "' as a_mtime "
                            ' Only a line that was inserted stamps its stoksoru row with the slip
                            ' id. That row then fails the a_istek_id IS NULL filter on later runs,
                            ' while a row whose insert failed stays open.
                            If SQL_KOS(SQLCUM) Then
                                SQLCUM = "Update " & KUL.tfrm & "stoksoru"
                                SQLCUM &= " SET a_istek_id = " & DET_ID & ""
                                SQLCUM &= " WHERE (a_id = '" & Replace(NULA(MSBTABLO, K2, "a_id"), "'", "''") & "')"
                                SQL_KOS(SQLCUM, False)
                            End If
                        Next
                        SQLCUM = ""
                        ' After all lines are written, sets the total to 0 and rewrites the
                        ' modification stamp. The creation fields stay as inserted.
                        SQLCUM = "Update " & KUL.tper & "depistmas"
                        SQLCUM &= " SET "
                        SQLCUM &= " a_tutar    =  " & 0 & " ,"
                        SQLCUM &= " a_muser    = " & Val(KUL.KOD) & ", "
                        SQLCUM &= " a_mdate    = N'" & TTAR.TR2UK(Now.ToShortDateString) & "', "
                        SQLCUM &= " a_mtime    = N'" & Now.ToShortTimeString() & "'"
                        SQLCUM &= " WHERE  a_id = " & DET_ID & ""
                        If SQL_KOS(SQLCUM) Then
                        End If

                    End If
                Next

                FARE(Me, 0)

                ' Shown whether or not any slip was written, including when no pair matched.
                MKUTU("Depo İstek fişleri oluşturuldu", "T", "Bilgi")

        End Select
        ' Reached after either branch or an unmatched ComboBox4 text. The early exits above skip
        ' it.
        Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the order linked to the selected first-tab row, but only if the user has the menu key
    ''' "MenuItem12".
    ''' </summary>
    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        If Menuye_Yetkili_mi("MenuItem12", Val(KUL.KOD)) = False Then
            eyaz.eyazdll4.SORU("Uyarı", "Sipariş Formuna Yetkiniz Yok.", "T")
            Exit Sub
        End If
        ' A row with no linked order (a_sip_id 0) does nothing and shows no message.
        If XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_sip_id") = 0 Then
        Else
            ' The SIPARIS form opens as an MDI child of F_ANA with type 34, the same Mas_Tur used
            ' when the order was created. Hizli_Bul then looks up the order id, and Button4 is
            ' clicked on that form.
            Dim bfrm As New SIPARIS
            bfrm.GelenIDD = 34
            bfrm.MdiParent = F_ANA
            bfrm.Show()
            bfrm.ComboBox1.SelectedValue = 34L
            bfrm.Hizli_Bul(XGrid1.X_NULN(XGrid1.X_Secili_Satir, "a_sip_id"))
            bfrm.Button4.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' On Enter, setting Handled stops the key from reaching the control's default handling, and
    ''' focus moves to TextBox4. Other keys pass through unchanged.
    ''' </summary>
    Private Sub TNsayi1_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TNsayi1.xEYAZ_KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            TextBox4.Focus()
        End If

    End Sub


    ''' <summary>
    ''' For each selected row, this fills one "norbevo_&lt;warehouse id&gt;" column per warehouse with
    ''' that stock's a_kalan. For example, warehouse 3 goes into "norbevo_3". Those columns must already
    ''' exist in the grid.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Dim SQLCUM As String = ""
        Dim dTablo As New DataTable
        Dim dTablo2 As New DataTable
        Dim K1, K2 As Long
        K2 = 0
        FARE(Me, 1)

        SQLCUM = ""
        ' Warehouses are read once, ordered by a_id. Each one maps to the grid column named with
        ' its id.
        SQLCUM = "SELECT a_id, a_adi "
        SQLCUM &= " FROM " & KUL.tfrm & "ambar"
        SQLCUM &= " ORDER BY a_id"
        dTablo = SQL_TABLO(SQLCUM, "T", False, False, False)


        For K1 = 0 To XGrid1.Rows.Count - 1
            If XGrid1.Rows(K1).Selected = True Then
                For K2 = 0 To dTablo.Rows.Count - 1
                    ' The stock id is looked up from a_kod again for every warehouse of the same
                    ' row. An unknown code gives 0, and Continue For skips to the next warehouse,
                    ' so the row's columns keep their old values.
                    Dim STOK_ID As Long = Val(VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", NULA(XGrid1, K1, "a_kod")))
                    If STOK_ID = 0 Then Continue For
                    SQLCUM = ""
                    SQLCUM = "SELECT a_ambid, a_id, a_minstok, a_maxstok, a_giren, a_cikan, a_kalan"
                    SQLCUM &= " FROM " & KUL.tfrm & "stokdeg"
                    SQLCUM &= " WHERE (a_ambid = " & NULN(dTablo, K2, "a_id") & ") AND (a_id = " & STOK_ID & ")"
                    ' Only the first returned stokdeg row's a_kalan is written for each warehouse
                    ' and stock pair.
                    dTablo2 = SQL_TABLO(SQLCUM, "T", False, True, False)
                    ' SW is True only for the duration of the cell write and is reset right after
                    ' it.
                    SW = True
                    XGrid1.GridView1.SetRowCellValue(K1, "norbevo_" & NULN(dTablo, K2, "a_id"), NULD(dTablo2, 0, "a_kalan"))
                    SW = False
                Next

            End If
        Next
        FARE(Me, 0)
    End Sub

    ''' <summary>
    ''' Only a right-click shows ContextMenu2, placed at the click's X and Y relative to XGrid1.
    ''' Other buttons do nothing here.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid1.XGrid_RowCellClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim Position As New Point(e.X, e.Y)
            ContextMenu2.Show(XGrid1, Position)
        End If
    End Sub

End Class

' Toggles an order document between approved and not approved from one button, taking the cancel
' path when Button7 is disabled. Cancelling checks links and delete rights, logs the document,
' unlocks the header, saves with belge_kredi(0) and belge_kaydet(0), and gives a linked web order
' status 2. Approving passes a chain of guards, recalculates rows and totals, and saves with
' belge_kredi(1) and belge_kaydet(1). It then either opens an e-mail or gives the web order status
' 3, and locks the header. SUREC is True while the handler runs, and BFis_Kaydet's caption flips
' between XL_ONAYLA and XL_ONAYIPTAL.
Imports eyaz
Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    Private Sub BFis_Kaydet_Click(sender As System.Object, e As System.EventArgs) Handles BFis_Kaydet.Click
        Dim dt_odeme As New DataTable
        Dim dt_Sip As New DataTable
        Dim SQL As String = ""
        Dim i As Long = 0
        Dim KC As New eyaz.XCari.Cari_Kartlar
        Dim web_onay As Long = 0
        Dim mailbody As String = ""


        ' Most guards that stop early set SUREC back to False before Exit Sub.
        SUREC = True

        ' When parameter "098" is 1, CariIslemKontrol must accept the customer in TextBox19.Tag
        ' for this document type before either approving or cancelling; otherwise focus goes back
        ' to the customer field.
        If Val(eyazdll4.Parametre(-1, "098")) = 1 Then
            If eyazdll4.CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then
                TextBox19.Focus()
                Exit Sub
            End If
        End If

        ' This check runs before the branch, so an empty row blocks cancelling as well as
        ' approving. A row counts as empty when its sid is not above zero, for example 0.
        For i = 0 To XGrid1.Rows.Count - 1
            If Not eyazdll4.NULN(XGrid1, i, "sid") > 0 Then
                eyazdll4.SORU("Uyarı", "Boş satırları olan fiş onaylanamaz.", "T")
                TextBox7.Focus()
                SUREC = False
                Exit Sub
            End If
        Next

        ' A document whose KKON still shows X_YENI_KAYIT has not been stored yet, so there is no
        ' record to approve or unapprove.
        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            eyazdll4.SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            SUREC = False
            Exit Sub
        End If

        ' A disabled Button7 marks the approved state, because the approve path disables it and
        ' the cancel path enables it again. This test therefore picks the cancel branch.
        If Button7.Enabled = False Then

            ' BELGE_BAGLI_MI and genel.Onay_Silebilirmi must both return True. If either refuses,
            ' the cancel ends with nothing changed.
            If Not BELGE_BAGLI_MI() Then
                TextBox9.Focus()
                SUREC = False
                Exit Sub
            End If

            If Not genel.Onay_Silebilirmi(Me) Then
                TextBox9.Focus()
                SUREC = False
                Exit Sub
            End If


            ' Builds one line per header field and total, with fixed-width labels. Sil_Log
            ' receives this text as the record of the cancellation, and it is written before any
            ' control or data changes.
            Dim msg As String = ""
            msg = msg & "Tür Id        : " & Val(FTUR.Tag) & vbCrLf
            msg = msg & "Tür Adı       : " & FTUR.Text & vbCrLf
            msg = msg & "Kayıt Id      : " & K_ID.Text & vbCrLf
            msg = msg & "İşlem No      : " & TextBox7.Text & vbCrLf
            msg = msg & "Belge Nosu    : " & TextBox8.Text & vbCrLf
            msg = msg & "İşlem Tarihi  : " & TextBox5.Text & vbCrLf
            msg = msg & "Cari Kodu     : " & TextBox19.Text & vbCrLf
            msg = msg & "Cari Adı      : " & Label27.Text & vbCrLf
            msg = msg & "Depo Kodu     : " & TextBox12.Text & vbCrLf
            msg = msg & "Depo Adı      : " & Label21.Text & vbCrLf
            msg = msg & "Belge Açıklam : " & TextBox9.Text & vbCrLf
            msg = msg & " * Gen İskont : " & TextBox20.Text & vbCrLf
            msg = msg & " * Ara Toplam : " & Label44.Text & vbCrLf
            msg = msg & " * Kdv Toplam : " & Label12.Text & vbCrLf
            msg = msg & " * İsk Toplam : " & Label17.Text & vbCrLf
            msg = msg & " * Gen Toplam : " & Label5.Text & vbCrLf

            eyazdll4.Sil_Log("Sipariş Fişleri", eyazdll4.XL_ONAYIPTAL, Val(FTUR.Tag), Val(K_ID.Text), TextBox7.Text, TextBox8.Text, FTUR.Text, msg)


            ' Unlocks the same header controls that the approve path locks at the end, so the
            ' document can be edited again.
            ComboBox9.Enabled = True
            ComboBox7.Enabled = True
            KurGuncelleCheck.Enabled = True
            TextBox7.Enabled = True
            Button10.Enabled = True
            TextBox19.Enabled = True
            Button14.Enabled = True
            TextBox12.Enabled = True
            Button12.Enabled = True
            TextBox13.Enabled = True
            B_RezDep.Enabled = True
            CB_IS_SUBE.Enabled = True
            Button7.Enabled = True

            ' The caption now offers approval, which matches the unlocked state.
            BFis_Kaydet.Text = eyazdll4.XL_ONAYLA
            TextBox20.Enabled = True


            TextBox7.Focus()
            ' belge_kredi and belge_kaydet get 0 here and 1 on approval. The sipmas row below is
            ' read only after this call.
            belge_kredi(0)
            belge_kaydet(0)
            TextBox7.Focus()

            ' When parameter "058" equals XL_Evet, the e-commerce order check is told of the
            ' cancel with 0; the approve path passes 1.
            If eyazdll4.Parametre(-1, "058") = eyazdll4.XL_Evet Then
                Call genel.ETICARET_SIPARIS_KONTROL(Val(FTUR.Tag), Val(K_ID.Tag), 0)
            End If

            ' Reads the stored order header by type and id. Row 0 supplies a_webonay and
            ' a_websipid, which decide the web bridge update below.
            SQL = "SELECT  a_tur, a_id, a_cari_id, a_cyansit, a_webonay, a_websipid"
            SQL += " FROM " & eyazdll4.KUL.tper & "sipmas"
            SQL += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dt_Sip = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
            web_onay = eyazdll4.NULN(dt_Sip, 0, "a_webonay")
            ' Web_Sip_ID is not declared in this handler, so the value read here is kept after the
            ' handler returns.
            Web_Sip_ID = eyazdll4.NULN(dt_Sip, 0, "a_websipid")


            ' Only documents with a_webonay 1 and a non-zero Web_Sip_ID touch the bridge tables.
            ' Cancelling writes status 2 and approving writes status 3.
            If web_onay = 1 Then
                If Web_Sip_ID = 0 Then
                Else
                    SQL = "UPDATE " & eyazdll4.KUL.tfrm & "WebKopru_sipmas "
                    SQL += " SET "
                    SQL += "   a_statu = 2"
                    SQL &= " WHERE a_websip_id = " & Web_Sip_ID & ""
                    eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)

                    ' If a log row already exists for the web order, the first one found gets the
                    ' new status and time; otherwise one row is inserted. Once a row exists, later
                    ' toggles update it instead of adding rows.
                    SQL = ""
                    SQL = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                    SQL += " FROM  " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log "
                    SQL += " WHERE a_websip_id = " & Web_Sip_ID & ""
                    dt_odeme = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL, "T", False, False, False, False)
                    If dt_odeme.Rows.Count <> 0 Then

                        SQL = "UPDATE " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log "
                        SQL += " SET "
                        SQL += "   a_statu = 2"
                        SQL += " , a_tarih = GetDate()"
                        SQL &= " WHERE a_id = " & eyazdll4.NULN(dt_odeme, 0, "a_id") & ""
                        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)
                    Else
                        SQL = ""
                        SQL = "INSERT INTO " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih)"
                        SQL += " VALUES "
                        SQL += " ( "
                        SQL += " " & Web_Sip_ID & " "
                        SQL += " , 2 "
                        SQL += " , GetDate() "
                        SQL += " ) "
                        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)
                    End If
                End If
            End If

            ' Makes the grid editable again, which undoes the lock set on approval.
            XGrid1.GridView1.OptionsBehavior.Editable = True
            SUREC = False
        Else

            ' According to the messages, ComboBox9 "E" reflects the order to stock and ComboBox7
            ' "E" reflects it to the account. Document type 34 is allowed to do neither.
            If ComboBox9.Text = "E" Then
                If Val(FTUR.Tag) = 34 Then
                    eyazdll4.MKUTU("Verilen Sipariş Stoğa Yansıtılamaz", "T", "Uyarı")
                    Exit Sub
                End If
            End If
            If ComboBox7.Text = "E" Then
                If Val(FTUR.Tag) = 34 Then
                    eyazdll4.MKUTU("Verilen Sipariş Cariye Yansıtılamaz", "T", "Uyarı")
                    Exit Sub
                End If
            End If

            ' When PRM_BelgeOnay equals XL_Hayir the user may not approve. Only the approve branch
            ' checks this.
            If eyazdll4.KUL.PRM_BelgeOnay = eyazdll4.XL_Hayir Then
                eyazdll4.SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                SUREC = False
                Exit Sub
            End If

            ' When account reflection is set to "H", any caritaksit row for this customer, type
            ' and id blocks the change, because the message forbids changing reflection on an
            ' installment-linked document.
            If ComboBox7.Text = "H" Then
                SQL = "SELECT   a_cari_id, a_tur, a_id, a_tarih, a_tutar, a_taksay, a_taktut"
                SQL += " FROM " & eyazdll4.KUL.tfrm & "caritaksit"
                SQL += " WHERE (a_cari_id = " & Val(TextBox19.Tag) & ") AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Tag) & ")"
                dt_odeme = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
                If dt_odeme.Rows.Count <> 0 Then
                    eyazdll4.MKUTU("Cari Hesaba Yansıtılmış ve Taksitlendirilmiş bir evrak Cari Yansısı Değiştirilemez.", "T", "Uyarı")
                    SUREC = False
                    Exit Sub
                End If
            End If


            ' This is the same header read as in the cancel branch. Here it happens before saving,
            ' so the stored customer can be compared with the one now on screen.
            SQL = "SELECT  a_tur, a_id, a_cari_id, a_cyansit, a_webonay, a_websipid"
            SQL += " FROM " & eyazdll4.KUL.tper & "sipmas"
            SQL += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dt_Sip = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
            web_onay = eyazdll4.NULN(dt_Sip, 0, "a_webonay")
            Web_Sip_ID = eyazdll4.NULN(dt_Sip, 0, "a_websipid")

            ' A changed customer is refused only when caritaksit rows exist for the document. In
            ' that case, if Kayit_Bul_ID finds the stored customer, its id, code and name are put
            ' back in the fields.
            If Not (Val(TextBox19.Tag) = eyazdll4.NULN(dt_Sip, 0, "a_cari_id")) Then

                SQL = "SELECT     a_tur, a_id, a_cari_id"
                SQL += " FROM " & eyazdll4.KUL.tfrm & "caritaksit"
                SQL += " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                dt_odeme = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
                If dt_odeme.Rows.Count <> 0 Then
                    eyazdll4.SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")
                    If KC.Kayit_Bul_ID(eyazdll4.NULN(dt_Sip, 0, "a_cari_id")) Then
                        TextBox19.Tag = KC.ID
                        TextBox19.Text = KC.Cari_Hesap_Kodu
                        Label27.Text = KC.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    SUREC = False
                    Exit Sub
                End If
            End If


            ' The reserve checks, the raw material check and the negative-stock check all run only
            ' when ComboBox9 is "E".
            If ComboBox9.Text = "E" Then

                ' The source depot (TextBox12) and the reserve depot (TextBox13) must differ, and
                ' TextBox13.Tag must match an ambar row.
                If Val(TextBox12.Tag) = Val(TextBox13.Tag) Then
                    eyazdll4.SORU("Uyarı", "Aynı Depoya Rezerve Yapılamaz.", "T")
                    TextBox13.Focus()
                    SUREC = False
                    Exit Sub
                End If

                SQL = ""
                SQL = "SELECT a_id, a_tip"
                SQL += " FROM " & eyazdll4.KUL.tfrm & "ambar"
                SQL += " WHERE a_id = " & Val(TextBox13.Tag) & ""
                dt_odeme = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)
                If dt_odeme.Rows.Count = 0 Then
                    eyazdll4.SORU("Uyarı", "Rezerve Çıkış Deposu Seçilmemiş. Sipariş Stoğa Yansıtılamaz.", "T")
                    TextBox12.Focus()
                    SUREC = False
                    Exit Sub
                End If

                ' For order lines that have a recipe, sums the material each line needs at the
                ' reserve depot as Gereken = recipe quantity / recipe batch size * order quantity.
                ' For example, 4 / 2 * 10 = 20; with 15 left in the depot, fark is -5.
                SQL = ""
                SQL = "SELECT     uagacdet.a_stok_id, stok.a_kod, stok.a_adi, SUM(uagacdet.a_mik / uagacmas.a_adet * sipdet.a_mik) AS Gereken, stok.a_kalan, stokdeg.a_kalan AS Depo_Kalan, "
                SQL += " stokdeg.a_kalan - SUM(uagacdet.a_mik / uagacmas.a_adet * sipdet.a_mik) AS fark"
                SQL += " FROM  "
                SQL += " " & eyazdll4.KUL.tper & "sipdet AS sipdet INNER JOIN"
                SQL += " " & eyazdll4.KUL.tper & "uagacdet AS uagacdet ON sipdet.a_recete_id = uagacdet.a_id INNER JOIN"
                SQL += " " & eyazdll4.KUL.tper & "uagacmas AS uagacmas ON uagacdet.a_tur = uagacmas.a_tur AND uagacdet.a_id = uagacmas.a_id INNER JOIN"
                SQL += " " & eyazdll4.KUL.tfrm & "stok AS stok ON uagacdet.a_stok_id = stok.a_id INNER JOIN"
                SQL += " " & eyazdll4.KUL.tfrm & "stokdeg AS stokdeg ON uagacdet.a_stok_id = stokdeg.a_id"
                SQL += " WHERE     (sipdet.a_tur = " & Val(FTUR.Tag) & ") AND (sipdet.a_id = " & Val(K_ID.Text) & ") AND (sipdet.a_recete_id <> 0) AND (stokdeg.a_ambid = " & Val(TextBox13.Tag) & ")"
                SQL += " GROUP BY uagacdet.a_stok_id, stok.a_kod, stok.a_adi, stok.a_kalan, stokdeg.a_kalan"
                ' Sorting by fark ascending puts the largest shortage in row 0. Testing that
                ' single row is therefore enough to tell whether any material is short.
                SQL += " ORDER BY fark"
                dt_odeme = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL, "T", False, False, False, False)

                ' A shortage only warns. Answering XL_Hayir stops the approval, and any other
                ' answer lets it continue.
                If eyazdll4.NULD(dt_odeme, 0, "fark") < 0 Then
                    If eyazdll4.MKUTU("Siparişi Üretmek için Hammadde Miktarları Uygun Değil. Devam Etmek İstiyormusunuz ? ", "EH", "Uyarı") = eyazdll4.XL_Hayir Then
                        SUREC = False : Exit Sub
                    End If
                End If



                ' Parameter "118" sets the negative-stock rule: 0 skips the check, 1 stops at the
                ' first short item, and 2 asks for each short item. Type 34 skips the check
                ' through the son label.
                Dim NEGKY As Integer = 0
                NEGKY = Val(eyazdll4.Parametre(-1, "118"))
                Select Case NEGKY
                    Case 0
                    Case 1, 2
                        If Val(FTUR.Tag) = 34 Then
                            GoTo son
                        End If

                        Dim STOKID As Long = 0
                        Dim DEPOID As Long = 0
                        Dim MIKTAR As Double = 0
                        Dim dt As New DataTable
                        Dim dt_str As New DataTable
                        Dim FARK As Double = 0
                        dt_str = XGrid1.DataSource

                        ' Groups grid rows by item (sid) and depot (depoid) and totals smik. For
                        ' example, two lines of 3 and 4 for the same item and depot are compared
                        ' as 7 against that depot's a_kalan. Field(Of Double) needs every smik to
                        ' be a non-null Double.
                        Dim ORDER_ = From row In dt_str Group By Stk = row("sid"), Dp = row("depoid") Into g = Group Select Stk, Dp, Toplam = g.Sum(Function(r) r.Field(Of Double)("smik"))
                        For Each row As Object In ORDER_
                            DEPOID = row.Dp
                            STOKID = row.Stk
                            MIKTAR = row.toplam


                            SQL = ""
                            SQL = "SELECT SD.a_giren, SD.a_cikan, SD.a_kalan , ST.a_kod , ST.a_adi , DP.a_adi AS DEPO "
                            SQL += " FROM " & eyazdll4.KUL.tfrm & "stokdeg AS SD "
                            SQL += " INNER JOIN " & eyazdll4.KUL.tfrm & "Stok AS ST ON ST.a_id = SD.a_id "
                            SQL += " INNER JOIN " & eyazdll4.KUL.tfrm & "ambar AS DP ON DP.a_id = SD.a_ambid "
                            SQL += " WHERE (SD.a_id = " & STOKID & ") AND (SD.a_ambid = " & DEPOID & ")"
                            dt = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

                            ' A group is short when its total exceeds a_kalan, for example 7 > 5.
                            ' The message names the depot and the item from the joined ambar and
                            ' Stok rows.
                            If MIKTAR > eyazdll4.NULD(dt, 0, "a_kalan") Then
                                If NEGKY = 1 Then
                                    eyazdll4.MKUTU("Negatife Düşen Satırlar Vardır" & vbCrLf & "Depo : " & eyazdll4.NULA(dt, 0, "DEPO") & "  Stok Adı : " & eyazdll4.NULA(dt, 0, "a_adi"), "T", "Uyarı")
                                    Exit Sub
                                End If
                                If NEGKY = 2 Then
                                    If eyazdll4.MKUTU("Negatife Düşen Satırlar Vardır" & vbCrLf & "Depo : " & eyazdll4.NULA(dt, 0, "DEPO") & " Stok Adı : " & eyazdll4.NULA(dt, 0, "a_adi") & vbCrLf & "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = eyazdll4.XL_Hayir Then
                                        Exit Sub
                                    End If
                                End If
                            End If
                        Next
                End Select
son:
            End If

            ' When parameter "094" is 1, every grid row needs a non-zero perid. The message shows
            ' the 1-based row number, so row index 0 is reported as 1.
            If (Val(eyazdll4.Parametre(-1, "094")) = 1) Then
                For i = 0 To XGrid1.RowCount - 1
                    If eyazdll4.NULN(XGrid1, i, "perid") = 0 Then
                        eyazdll4.MKUTU(i + 1 & " Satırda Personel Seçilmemiştir", "T", "Uyarı")
                        SUREC = False
                        Exit Sub

                    End If
                Next
            End If

            ' When siptop_yukle returns True, the message reports excess order quantities. Only an
            ' XL_Hayir answer stops the approval.
            If siptop_yukle() Then
                If eyazdll4.MKUTU("Sipariş miktarlarında fazlalık var. Devam Edilsin mi ?", "HE", "Uyarı") = eyazdll4.XL_Hayir Then
                    SUREC = False
                    Exit Sub
                End If
            End If


            ' The risk check runs only when the document goes to the account. An a_risk of 0 jumps
            ' to dev and skips it, 1 asks the user, and 2 stops.
            If ComboBox7.Text = "E" Then
                Dim RISK As Double = 0
                Dim LIMIT As Double = 0
                Dim BAKIYE As Double = 0
                Dim BAKIYETUR As String = ""
                Dim PorfBakiye As Double = 0

                RISK = Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_risk", TextBox19.Text))
                If RISK = 0 Then GoTo dev
                LIMIT = Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_risklim", TextBox19.Text))
                BAKIYE = Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_bakiye", TextBox19.Text))
                BAKIYETUR = Trim(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_kod", "a_bakiyetur", TextBox19.Text))

                ' When parameter "057" equals XL_Hayir, the a_tutar sum of this customer's bordro
                ' details of types ÇG and SG with a_durum 'Portföyde' is taken off the limit.
                ' Otherwise nothing is taken off.
                If eyazdll4.Parametre(-1, "057") = eyazdll4.XL_Hayir Then
                    SQL = "SELECT  SUM(Det.a_tutar) AS TOPLAM"
                    SQL += " FROM "
                    SQL += " " & eyazdll4.KUL.tfrm & "bordro AS Mas INNER JOIN"
                    SQL += " " & eyazdll4.KUL.tfrm & "bordrodetay AS Det ON Mas.a_tur = Det.a_tur AND Mas.a_id = Det.a_masterid"
                    SQL += " WHERE (Mas.a_tur = N'ÇG' OR Mas.a_tur = N'SG') AND (Mas.a_cariid = " & Val(TextBox19.Tag) & ") AND (Det.a_durum = N'Portföyde')"
                    dt_odeme = eyazdll4.SQL_TABLO(SQL, "T", False, False, False)

                    PorfBakiye = eyazdll4.NULD(dt_odeme, 0, "TOPLAM")
                Else
                    PorfBakiye = 0
                End If

                ' For balance type "B" or blank, the balance is added to the document total. For
                ' example, balance 8000 + total 3000 = 11000 against limit 12000 - portfolio 1000
                ' = 11000 counts as exceeded, because the test is >=. Mesaj_Yolla runs whichever
                ' answer is given.
                If BAKIYETUR = "B" Or BAKIYETUR = "" Then
                    If BAKIYE + Val(eyazdll4.V_SIL(Label5.Text)) >= LIMIT - PorfBakiye Then
                        If RISK = 1 Then
                            If eyazdll4.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = eyazdll4.XL_Hayir Then
                                TextBox9.Focus()
                                Mesaj_Yolla(LIMIT, BAKIYE, BAKIYETUR)
                                Exit Sub
                            Else
                                Mesaj_Yolla(LIMIT, BAKIYE, BAKIYETUR)
                            End If
                        End If
                        If RISK = 2 Then
                            eyazdll4.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor !", "T")
                            TextBox9.Focus()
                            Mesaj_Yolla(LIMIT, BAKIYE, BAKIYETUR)
                            Exit Sub

                        End If
                    End If
                End If
                ' For type "A", the balance is subtracted from the total. For example, total 3000
                ' - balance 500 = 2500 against 5000 - 1000 = 4000 passes. This path never calls
                ' Mesaj_Yolla, and any other balance type skips both tests.
                If BAKIYETUR = "A" Then
                    If (Val(eyazdll4.V_SIL(Label5.Text)) - BAKIYE) >= (LIMIT - PorfBakiye) Then
                        If RISK = 1 Then
                            If eyazdll4.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = eyazdll4.XL_Hayir Then
                                TextBox9.Focus()
                                Exit Sub
                            End If
                        End If
                        If RISK = 2 Then
                            eyazdll4.SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor ! ", "T")
                            TextBox9.Focus()
                            Exit Sub
                        End If
                    End If
                End If
            End If
dev:

            ' Every grid row goes through T_kalem_guncelle before the threshold test below reads
            ' Label5 and before the document is saved.
            For i = 0 To XGrid1.RowCount - 1
                T_kalem_guncelle(i)
            Next


            ' When parameter "066" is "1" and the total is at or above KDV_TEV_SINIR, KDVT_OR is
            ' filled from parameter "067" only if it is still 0, so an entered value stays. Below
            ' the threshold it is reset to 0. Each change reruns T_TOPLAM_HESAPLA.
            If eyazdll4.Parametre(-1, "066") = "1" Then
                If Val(eyazdll4.V_SIL(Label5.Text)) >= KDV_TEV_SINIR Then
                    If Val(KDVT_OR.Text) = 0 Then
                        KDVT_OR.Text = Val(eyazdll4.Parametre(-1, "067"))
                        T_TOPLAM_HESAPLA()
                    End If
                Else
                    KDVT_OR.Text = "0"
                    T_TOPLAM_HESAPLA()
                End If
            End If


            ' belge_kredi and belge_kaydet get 1 only after every guard and the recalculation have
            ' passed.
            belge_kredi(1)
            belge_kaydet(1)
            If eyazdll4.Parametre(-1, "058") = eyazdll4.XL_Evet Then
                Call genel.ETICARET_SIPARIS_KONTROL(Val(FTUR.Tag), Val(K_ID.Tag), 1)
            End If

            ' web_onay and Web_Sip_ID were read before the save. A web-flagged document without a
            ' web order id gets an e-mail to the customer's a_femail; one with an id gets status 3
            ' in the bridge tables.
            If web_onay = 1 Then
                If Web_Sip_ID = 0 Then
                    Dim Fi_Mail As New Send_Mail

                    Fi_Mail.TextBox1.Text = eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "cari", "a_id", "a_femail", Val(TextBox19.Tag))  'cari kart e-posta
                    Fi_Mail.TextBox2.Text = "Sipariş Onayı"
                    mailbody = ""
                    mailbody = "Sayın " & Label27.Text & "<br>" & vbCrLf
                    mailbody &= " Tarih    : " & TextBox5.Text & "  <br>" & vbCrLf
                    mailbody &= " Belge No : " & TextBox8.Text & "  <br>" & vbCrLf
                    mailbody &= " İşlem No : " & TextBox7.Text & "  <br>" & vbCrLf
                    mailbody &= " Açıklama : " & TextBox9.Text & "  <br>" & vbCrLf
                    mailbody &= " Detayı Aşağıda Olan Siparişiniz Onaylanmıştır.  <br>" & vbCrLf
                    mailbody &= " <br>" & vbCrLf
                    mailbody &= " <br>" & vbCrLf

                    ' Each grid row becomes one line of code, name, quantity and unit. Yasla pads
                    ' these to 20, 30, 10 and 10 characters, the first two left-aligned and the
                    ' rest right-aligned, and each line ends with <br> for HTML display.
                    For i = 0 To XGrid1.RowCount - 1
                        mailbody &= " " & eyazdll4.Yasla(XGrid1.X_NULA(i, "skod"), 20, "SOL")
                        mailbody &= " " & eyazdll4.Yasla(XGrid1.X_NULA(i, "sadi"), 30, "SOL")
                        mailbody &= " " & eyazdll4.Yasla(XGrid1.X_NULA(i, "sbrmmik"), 10, "SAG")
                        mailbody &= " " & eyazdll4.Yasla(XGrid1.X_NULA(i, "sabirim"), 10, "SAG")
                        mailbody &= " <br>" & vbCrLf
                    Next
                    Fi_Mail.TextBox3.Text = mailbody
                    ' ShowDialog blocks until the mail form closes, so the controls below are
                    ' locked only after that.
                    Fi_Mail.ShowDialog()
                Else
                    SQL = "UPDATE " & eyazdll4.KUL.tfrm & "WebKopru_sipmas "
                    SQL += " SET "
                    SQL += "   a_statu = 3"
                    SQL &= " WHERE a_websip_id = " & Web_Sip_ID & ""
                    eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)

                    ' This is the same log update-or-insert as on cancel, here with status 3.
                    SQL = ""
                    SQL = "SELECT a_id, a_websip_id, a_statu, a_tarih"
                    SQL += " FROM  " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log "
                    SQL += " WHERE a_websip_id = " & Web_Sip_ID & ""
                    dt_odeme = eyazdll4.SQL_TABLO_2005(eyazdll4.B_SQL, SQL, "T", False, False, False, False)
                    If dt_odeme.Rows.Count <> 0 Then

                        SQL = "UPDATE " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log "
                        SQL += " SET "
                        SQL += "   a_statu = 3"
                        SQL += " , a_tarih = GetDate()"
                        SQL &= " WHERE a_id = " & eyazdll4.NULN(dt_odeme, 0, "a_id") & ""
                        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)
                    Else
                        SQL = ""
                        SQL = "INSERT INTO " & eyazdll4.KUL.tfrm & "WebKopru_sipmas_log (a_websip_id, a_statu, a_tarih)"
                        SQL += " VALUES "
                        SQL += " ( "
                        SQL += " " & Web_Sip_ID & " "
                        SQL += " , 3 "
                        SQL += " , GetDate() "
                        SQL += " ) "
                        eyazdll4.SQL_KOS_2005(eyazdll4.B_SQL, SQL, False)
                    End If
                End If
            End If

            ' Locks the header controls and the grid, and flips the caption to XL_ONAYIPTAL. The
            ' disabled Button7 sends the next click down the cancel branch.
            TextBox7.Enabled = False
            Button10.Enabled = False
            TextBox19.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox13.Enabled = False
            B_RezDep.Enabled = False
            ComboBox7.Enabled = False
            KurGuncelleCheck.Enabled = False
            ComboBox9.Enabled = False
            CB_IS_SUBE.Enabled = False
            Button7.Enabled = False

            BFis_Kaydet.Text = eyazdll4.XL_ONAYIPTAL
            TextBox20.Enabled = False
            XGrid1.GridView1.OptionsBehavior.Editable = False

            ' When sg1 is checked, yeni_belge("BFis_Kaydet") runs right after approval and the
            ' grid is made editable again.
            If sg1.Checked Then
                yeni_belge("BFis_Kaydet")
                XGrid1.GridView1.OptionsBehavior.Editable = True
            End If

            ' stok_fisi is called last, with the document type and the id taken from K_ID.Text.
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

            TextBox7.Focus()
            SUREC = False

        End If
    End Sub

End Class

' Toggles a sales invoice between approved and not approved, and Button7's enabled state picks the
' direction. Cancelling checks delete and accounting permissions and writes a log. It then calls
' belge_kredi, belge_kaydet, belge_yansit, stok_yansit and Boyut_Yansit with 0 and unlocks the
' header fields. Approving runs a long chain of checks, refreshes every grid row with
' T_kalem_guncelle, calls the same five routines with 1, locks the form and may start accounting,
' a backup or a new document. In both branches, a failed check shows a message and leaves with
' Exit Sub before those five routines run.
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll3
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports eyaz.eyazgrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports eyaz.XCari
Imports System.Data.SqlClient

Partial Public Class FATURA_SAT
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The branch is chosen by Button7.Enabled: approval disables it and cancelling enables it
    ''' again, and the caption of BFis_Kaydet is switched to XL_ONAYIPTAL or XL_ONAYLA to match.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        Dim sat, ss As Int32
        Dim x As String
        ' cri_id does not hold a record id. It takes the customer's a_risk column: 0 skips the
        ' risk test, 1 asks the user and 2 blocks.
        Dim cri_id As Int64 = 0
        Dim cri_risklim As Double = 0
        Dim cri_bakiyetut As Double = 0
        Dim cri_bakiyetur As String = ""
        Dim cri_targan As Double = 0
        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim dt4 As New DataTable
        Dim i64 As Int64
        ' sbr64 counts coded rows with a negative price and mik64 counts coded rows with a
        ' negative quantity. Each count blocks only when its parameter (105 or 106) is 1.
        Dim sbr64 As Int64 = 0
        Dim mik64 As Int64 = 0
        ' Collects one line per lot mismatch; any text here stops approval after the whole grid
        ' has been checked.
        Dim dip_msaj As String = ""
        Dim E_Msg As String = ""

        ' The transaction number must be filled in before either branch runs.
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        ' For an unsaved document, a row whose sid is not positive gets the empty-row warning;
        ' otherwise the next check stops the unsaved document anyway.
        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            For i64 = 0 To XGrid1.Rows.Count - 1
                If eyaz.eyazdll4.NULN(XGrid1, i64, "sid") <= 0 Then
                    SORU("Uyarı", "Boş satırları olan fiş onaylanamaz.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            Next
        End If

        If KKON.Text = eyaz.eyazdll4.X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        '>>>>>> CARI ISLEM KONTROLU
        If Val(eyaz.eyazdll4.Parametre(-1, "098")) = 1 Then
            ' The customer id comes from TextBox19.Tag and the document type from FTUR.Tag; a
            ' False result ends the click with no further message here.
            If CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then
                Exit Sub
            End If
        End If
        '>>>>>> CARI ISLEM KONTROLU

        '>>>>>> MIKTARI OLMAYAN VARMI KONTROLU
        For i64 = 0 To XGrid1.Rows.Count - 1
            ' Rows with a blank skod are ignored by all three tests. A zero quantity stops at
            ' once, while negative prices and quantities are only counted across the whole grid;
            ' for example, two coded rows with quantities -2 and -1 give mik64 = 2.
            If eyaz.eyazdll4.NULD(XGrid1, i64, "smik") = 0 And eyaz.eyazdll4.NULA(XGrid1, i64, "skod") <> "" Then
                SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Evrakta miktarı olmayan ürünler var.", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
            If eyaz.eyazdll4.NULD(XGrid1, i64, "sfiyat") < 0 And eyaz.eyazdll4.NULA(XGrid1, i64, "skod") <> "" Then
                sbr64 += 1
            End If
            If eyaz.eyazdll4.NULD(XGrid1, i64, "smik") < 0 And eyaz.eyazdll4.NULA(XGrid1, i64, "skod") <> "" Then
                mik64 += 1
            End If
        Next

        If Val(eyaz.eyazdll4.Parametre(-1, "106")) = 1 Then
            If mik64 <> 0 Then
                ' The count is spliced between two separately translated text fragments.
                SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Evrakta Negatif miktarı olan ", L_LISAN) & mik64 & eyaz.eyazdll4.Sozlukde_Bul(" adet ürün vardır. ", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If
        '>>>>>> MIKTARI OLMAYAN VARMI KONTROLU

        If Val(eyaz.eyazdll4.Parametre(-1, "105")) = 1 Then
            If sbr64 <> 0 Then
                SORU("Uyarı", eyaz.eyazdll4.Sozlukde_Bul("Evrakta Negatif fiyatı olan ", L_LISAN) & sbr64 & eyaz.eyazdll4.Sozlukde_Bul(" adet ürün var. ", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If

        ' The approval branch sets Button7.Enabled to False, so a disabled Button7 means the
        ' document is currently approved and this branch cancels the approval.
        If Button7.Enabled = False Then

            If Onay_Silebilirmi(Me) = False Then TextBox7.Focus() : Exit Sub

            If Val(eyaz.eyazdll4.Parametre(-1, "108")) <> 0 Then
                ' When parameter 108 is nonzero, the linked accounting record is removed first
                ' through MuhasebeEvrakSil; a False result shows E_Msg and leaves the approval in
                ' place.
                If genel.MuhasebeEvrakSil("stkhmas", Val(FTUR.Tag), Val(K_ID.Text), E_Msg, Sozlukde_Bul("Evrak Onayı İptal Edilemez", L_LISAN)) = False Then
                    MKUTU(E_Msg, "T", "Uyarı")
                    Exit Sub
                End If
            End If

            ' Here a True result means something still blocks cancelling, and E_Msg carries the
            ' reason.
            If genel.MuhasebeKontrol("stkhmas", Val(FTUR.Tag), Val(K_ID.Text), E_Msg, Sozlukde_Bul("Evrak Onayı İptal Edilemez", L_LISAN)) = True Then
                MKUTU(E_Msg, "T", "Uyarı")
                Exit Sub
            End If

            '>>>>>> LOG Kayıt
            Dim alat As String
            ' The log text holds one labelled line per header field followed by the totals, and
            ' Sil_Log stores it under XL_ONAYIPTAL before any reversal routine runs.
            alat = ""
            alat &= "Tür Id        : " & Val(FTUR.Tag) & vbCrLf
            alat &= "Tür Adı       : " & FTUR.Text & vbCrLf
            alat &= "Kayıt Id      : " & K_ID.Text & vbCrLf
            alat &= "İşlem No      : " & TextBox7.Text & vbCrLf
            alat &= "Belge Nosu    : " & TextBox8.Text & vbCrLf
            alat &= "İşlem Tarihi  : " & TextBox5.Text & vbCrLf
            alat &= "İrsaliye No   : " & TextBox3.Text & vbCrLf
            alat &= "İrsaliye Tar. : " & TextBox6.Text & vbCrLf
            alat &= "Vade Tar.     : " & TextBox24.Text & vbCrLf
            alat &= "Cari Kodu     : " & TextBox19.Text & vbCrLf
            alat &= "Cari Adı      : " & Label27.Text & vbCrLf
            alat &= "Depo Kodu     : " & TextBox12.Text & vbCrLf
            alat &= "Depo Adı      : " & Label21.Text & vbCrLf
            alat &= "Fatura Grubu  : " & ComboBox6.Text & vbCrLf
            alat &= "Fatura Satır S: " & L_SATSAY.Text & vbCrLf
            alat &= "Fatura Açıklam: " & TextBox9.Text & vbCrLf
            alat &= " * Gen İskont : " & TextBox20.Text & vbCrLf
            alat &= " * Ara Toplam : " & Label34.Text & vbCrLf
            alat &= " * Ötv Toplam : " & Label51.Text & vbCrLf
            alat &= " * Öiv Toplam : " & Label76.Text & vbCrLf
            alat &= " * Kdv Toplam : " & Label12.Text & vbCrLf
            alat &= " * İsk Toplam : " & Label17.Text & vbCrLf
            alat &= " * Gen Toplam : " & Label5.Text & vbCrLf

            eyaz.eyazdll4.Sil_Log("Satış Faturası", eyaz.eyazdll4.XL_ONAYIPTAL, CLng(Val(FTUR.Tag)), CLng(Val(K_ID.Text)), TextBox7.Text, TextBox8.Text, FTUR.Text, alat)
            '**********LOG Kayıt

            If eyaz.eyazdll4.Parametre(-1, "058") = eyaz.eyazdll4.XL_Evet Then
                ETICARET_BELGE_KONTROL(Val(FTUR.Tag), Val(K_ID.Tag), 0)
            End If

            ' These run in the same order as the approval calls further down, but with 0 for the
            ' reversal direction.
            Call belge_kredi(0)
            Call belge_kaydet(0)
            Call belge_yansit(0)
            Call stok_yansit(0)
            Call Boyut_Yansit(0, Val(FTUR.Tag), Val(K_ID.Text))

            ' After writing the reversal points entry, the customer's points are looked up again
            ' and redisplayed; the approval branch only writes the entry.
            If PUAN = True Then
                genel.PUAN_KAYIT(0, 1, Val(FTUR.Tag), Val(K_ID.Text), Val(TextBox19.Tag), TextBox5.Text, Val(V_SIL(Label5.Text)), Val(V_SIL(Label59.Text)), PPUAN)
                genel.PUAN_BUL(Val(TextBox19.Tag))
                Call PuanHesaplaGoster()
            End If

            '>>>>>> FATURA BAGLI ODEME HAREKETLERI KONTROL EDILMEK ISTENIYOR
            '>>>>>> FATURA BAGLI ODEME HAREKETLERI KONTROL EDILMEK ISTENIYOR

            x = ""
            ' Payment links in faturakapat only raise a warning at this point; the reversal calls
            ' above have already run by then.
            x = "SELECT a_ftur, a_fid"
            x &= " FROM " & KUL.tper & "faturakapat"
            x &= " WHERE a_ftur =" & Val(FTUR.Tag) & "  AND a_fid=" & Val(K_ID.Text)
            dt = eyaz.eyazdll4.SQL_TABLO(x, "DTG")
            If dt.Rows.Count <> 0 Then MKUTU("Belgeyi Bağlı Ödeme Hareketleri Vardır!!!" & vbCrLf & "Evraklar Silinemeyecektir.", "T", "Uyarı")
            BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYLA

            ' These fields are the same ones the approval branch disables. TextBox7 stays
            ' read-only in both states.
            TextBox12.Enabled = True
            TextBox19.Enabled = True
            TextBox8.Enabled = True
            TextBox20.Enabled = True
            Button7.Enabled = True
            Button10.Enabled = True
            Button12.Enabled = True
            Button14.Enabled = True
            CB_IS_SUBE.Enabled = True

            TextBox7.ReadOnly = True
            TextBox7.Focus()

            XGrid1.GridView1.OptionsBehavior.Editable = True
        Else

            '>>>>>> ONAY YETKISI
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                ' A user without document approval rights is stopped before any check touches the
                ' database.
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If
            '>>>>>> ONAY YETKISI

            '>>>>>>> NEGATIF FIYAT KONTROL <<<<<<<
            x = "SELECT tbl_user.a_id, tbl_user.a_kod, tbl_user.a_adi, tbl_user_grp.a_tur"
            ' The user's group a_tur selects whether the floor-price check applies: it runs only
            ' when a_tur is 0 and parameter 096 is 1.
            x &= " FROM "
            x &= " tbl_user LEFT OUTER JOIN"
            x &= " tbl_user_grp ON tbl_user.a_grpid = tbl_user_grp.a_id"
            x &= " WHERE(tbl_user.a_id = " & Val(KUL.KOD) & ")"
            dt4 = SQL_TABLO(B_SQL, x, "T")

            If eyaz.eyazdll4.NULN(dt4, 0, "a_tur") = 0 Then
                If Val(eyaz.eyazdll4.Parametre(-1, "096")) = 1 Then

                    Dim tutar As Double = 0
                    Dim dtf As New DataTable
                    For i64 = 0 To XGrid1.Rows.Count - 1
                        tutar = 0
                        x = ""
                        x = "SELECT a_dipfiyat, a_dipdov"
                        x &= " FROM " & KUL.tfrm & "stok"
                        x &= " WHERE a_id=" & eyaz.eyazdll4.NULN(XGrid1, i64, "sid")
                        dtf = SQL_TABLO(x, "T")
                        Try
                            ' The stock's floor price is divided by the rate of its currency on
                            ' the date in TextBox5; for example, a floor of 100 at a rate of 4
                            ' gives 25. Any exception leaves tutar at 0, which always passes the
                            ' comparison below.
                            tutar = eyaz.eyazdll4.NULD(dtf, 0, "a_dipfiyat") / eyaz.eyazdll4.doviz_kuru(eyaz.eyazdll4.NULN(dtf, 0, "a_dipdov"), TextBox5.Text)
                        Catch ex As Exception
                            tutar = 0
                        End Try

                        ' The row's net unit price is (stutar - tut_isk) / smik; for example, (120
                        ' - 20) / 4 = 25. A floor above that rejects the document and reports the
                        ' 1-based row number.
                        If tutar > (eyaz.eyazdll4.NULN(XGrid1, i64, "stutar") - eyaz.eyazdll4.NULN(XGrid1, i64, "tut_isk")) / eyaz.eyazdll4.NULN(XGrid1, i64, "smik") Then
                            MKUTU("Dip Fiyatın Altında Fiyat Girilmiştir." & vbCrLf & "Satır No : " & (i64 + 1), "T", "Uyarı")
                            Exit Sub
                        End If
                    Next

                End If
            End If
            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

            x = "SELECT  a_tur, a_id, a_cari_id "
            ' The customer stored on the saved document is compared with TextBox19.Tag to detect a
            ' change of customer on the form.
            x &= " FROM " & KUL.tper & "stkcmas"
            x &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            dt1 = eyaz.eyazdll4.SQL_TABLO(x, "T")
            If Val(TextBox19.Tag) <> NULN(dt1, 0, "a_cari_id") Then
                Dim XCari As New eyaz.XCari.Cari_Kartlar

                x = "SELECT     a_tur, a_id, a_cari_id"
                x &= " FROM " & KUL.tfrm & "caritaksit"
                x &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                dt = SQL_TABLO(x, "T")
                ' Instalment rows in caritaksit forbid the customer change; the form's customer
                ' code, name and Tag are restored from the stored customer before exiting.
                If dt.Rows.Count <> 0 Then
                    SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")
                    If XCari.Kayit_Bul_ID(NULN(dt1, 0, "a_cari_id")) Then
                        TextBox19.Tag = XCari.ID
                        TextBox19.Text = XCari.Cari_Hesap_Kodu
                        Label27.Text = XCari.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If

                x = ""
                x = "SELECT  a_etur, a_eid"
                x &= " FROM " & KUL.tper & "faturakapat"
                x &= " WHERE (a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Text) & ")"
                dt = eyaz.eyazdll4.SQL_TABLO(x, "T")
                ' Closing links in faturakapat forbid the change in the same way and restore the
                ' stored customer.
                If dt.Rows.Count <> 0 Then
                    MKUTU("Fatura ya bağlı Kapatma Hareketleri Var. Cari Hesap Değiştirilemez.", "T", "Uyarı")
                    If XCari.Kayit_Bul_ID(NULN(dt1, 0, "a_cari_id")) Then
                        TextBox19.Tag = XCari.ID
                        TextBox19.Text = XCari.Cari_Hesap_Kodu
                        Label27.Text = XCari.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If
            End If

            '>>>>>>>>>>Satış İade İse Belge Kontrolü Yapılmıyor<<<<<<<<<<<<<<
            If Val(FTUR.Tag) = 70 Then
            Else
                ' Document type 70 skips the non-empty document number rule.
                If Trim(TextBox8.Text) = "" Then
                    SORU("Uyarı", "Belge numarası boş olamaz.", "T")
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If
            If eyaz.eyazdll4.Parametre(-1, "050") <> eyaz.eyazdll4.XL_Hayir Then
                ' The number must be unique among other records of the same type, except for types
                ' 12, 13 and 70. Single quotes are doubled so the typed number stays inside the
                ' N'' literal.
                If Val(FTUR.Tag) <> 12 And Val(FTUR.Tag) <> 13 And Val(FTUR.Tag) <> 70 Then
                    x = "SELECT a_bno, a_id"
                    x &= " FROM " & KUL.tper & "stkcmas"
                    x &= " WHERE a_bno=N'" & Replace(TextBox8.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & " AND a_tur = " & Val(FTUR.Tag)
                    dt1 = SQL_TABLO(x, "T")
                    If dt1.Rows.Count <> 0 Then
                        SORU("Uyarı", "Bu Belge nosu başka bir evrakta kullanılmış", "T")
                        TextBox8.Focus()
                        Exit Sub
                    End If
                End If
            End If

            ' Tag is rebuilt from the typed customer code, so it matches the text even if the text
            ' was edited by hand; a result of 0 stops.
            TextBox19.Tag = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_id", TextBox19.Text))
            If Val(TextBox19.Tag) = 0 Then
                SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T")
                TextBox19.Focus() : Exit Sub
            End If

            ' The depot Tag is rebuilt from its typed code in the same way.
            TextBox12.Tag = Val(VT_BILGI(KUL.tfrm & "ambar", "a_kod", "a_id", TextBox12.Text))
            If Val(TextBox12.Tag) = 0 Then
                SORU("Bilgi", "Depo Kodu Hatalı", "T")
                TextBox12.Focus() : Exit Sub
            End If

            '>>>>>> Mali Donem Kontrol Ediyoruz.
            If MaliDonemKontrolPrm = 1 Then
                If MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            End If
            '>>>>>> Mali Donem Kontrol Ediyoruz.

            Dim NEGATIF_STOK_TUR As Integer = 0
            ' Parameter 118 sets the negative stock rule: 0 and 3 skip it, 1 blocks, 2 asks per
            ' offending group. Types 12 and 13 jump past the test to label 1556.
            NEGATIF_STOK_TUR = CInt(Val(eyaz.eyazdll4.Parametre(-1, "118")))
            Select Case NEGATIF_STOK_TUR
                Case 0 '>>>>>>>>>NEGATIF STOK YASAK DEGIL
                Case 1, 2 '>>>>>>HATA VEYA MESAJ

                    If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                        GoTo 1556
                    Else
                        Dim StkId As Int64 = 0
                        Dim AmbarId As Int64 = 0
                        Dim miktar As Double = 0
                        Dim dtSDeg As New DataTable
                        Dim sdl As Double = 0
                        Dim dtGrd As New DataTable
                        Dim sorgu As Object
                        Dim dtRW As Object

                        dtGrd = XGrid1.DataSource
                        ' Rows are grouped by stock id and depot with their smik summed, so split
                        ' lines are checked together. For example, rows of 3 and 4 for one stock
                        ' against a_kalan 6 give 7 and fail. sorgu and dtRW are Object, so these
                        ' members are resolved late.
                        sorgu = From row In dtGrd Group By Stk = row("sid"), Dp = row("a_ambar_id") Into g = Group Select Stk, Dp, Toplam = g.Sum(Function(r) r.Field(Of Double)("smik"))
                        For Each dtRW In sorgu
                            AmbarId = dtRW.Dp
                            StkId = dtRW.Stk
                            miktar = dtRW.toplam

                            x = ""
                            x = "SELECT SD.a_giren, SD.a_cikan, SD.a_kalan , ST.a_kod , ST.a_adi , DP.a_adi AS DEPO "
                            x &= " FROM " & KUL.tfrm & "stokdeg AS SD "
                            x &= " INNER JOIN " & KUL.tfrm & "Stok AS ST ON ST.a_id = SD.a_id "
                            x &= " INNER JOIN " & KUL.tfrm & "ambar AS DP ON DP.a_id = SD.a_ambid "
                            x &= " WHERE (SD.a_id = " & StkId & ") AND (SD.a_ambid = " & AmbarId & ")"
                            dtSDeg = SQL_TABLO(x, "T")

                            ' The grouped quantity is compared with a_kalan from stokdeg for the
                            ' same stock and depot; with rule 1 the first failing group ends the
                            ' click.
                            If miktar > NULD(dtSDeg, 0, "a_kalan") Then
                                'Negatife düşenler var
                                If NEGATIF_STOK_TUR = 1 Then
                                    MKUTU("Negatife Düşen Satırlar Vardır" & vbCrLf &
                                          "Depo : " & NULA(dtSDeg, 0, "DEPO") & "  Stok Adı : " & NULA(dtSDeg, 0, "a_adi"), "T", "Uyarı")
                                    Exit Sub

                                ElseIf NEGATIF_STOK_TUR = 2 Then

                                    If MKUTU("Negatife Düşen Satırlar Vardır" & vbCrLf &
                                          "Depo : " & NULA(dtSDeg, 0, "DEPO") & " Stok Adı : " & NULA(dtSDeg, 0, "a_adi") & vbCrLf & "Devam Etmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
                                End If
                            End If
                        Next
                    End If

1556:
                Case 3
            End Select

            ' With parameter 066 set to "1", a grand total at or above KDV_TEV_SINIR fills KDVT_OR
            ' from parameter 067 only if it is still 0, while a lower total forces it to 0. Totals
            ' are recomputed either way, so the later checks read the updated Label5.
            If eyaz.eyazdll4.Parametre(-1, "066") = "1" Then
                If Val(eyaz.eyazdll4.V_SIL(Label5.Text)) >= KDV_TEV_SINIR Then
                    If Val(KDVT_OR.Text) = 0 Then
                        KDVT_OR.Text = Val(eyaz.eyazdll4.Parametre(-1, "067"))
                        T_TOPLAM_HESAPLA()
                    End If
                Else
                    KDVT_OR.Text = "0"
                    T_TOPLAM_HESAPLA()
                End If
            End If

            Dim sfyt As Int32
            Dim sfyts As Int32
            If eyaz.eyazdll4.Parametre(-1, "120") = "1" Then
                sfyt = 0 : sfyts = 0

                ' Every grid row is counted here, including rows with a blank skod, and the
                ' question is asked once for the whole grid.
                For sfyt = 0 To XGrid1.Rows.Count - 1
                    If NULD(XGrid1, sfyt, "sbrmfiy") = 0 Then
                        sfyts += 1
                    End If
                Next

                If sfyts <> 0 Then
                    If MKUTU("Birim Fiyatı 0 (Sıfır) Olan Ürünler Vardır." & vbCrLf & "Devam Edilsin mi?", "HE", "Uyarı") = XL_Hayir Then
                        Exit Sub
                    End If
                End If
            End If

            ' Risk fields are read by the typed customer code; a_risk 0 skips the whole risk
            ' block.
            cri_id = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_risk", TextBox19.Text))
            If cri_id <> 0 Then

                cri_risklim = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_risklim", TextBox19.Text))
                cri_bakiyetut = Val(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_bakiye", TextBox19.Text))
                cri_bakiyetur = Trim(VT_BILGI(KUL.tfrm & "cari", "a_kod", "a_bakiyetur", TextBox19.Text))

                ' When parameter 057 is XL_Hayir, the total of this customer's bordro details of
                ' types ÇG and SG with status Portföyde is taken off the limit; otherwise nothing
                ' is taken off.
                If Parametre(-1, "057") = eyaz.eyazdll4.XL_Hayir Then
                    x = "SELECT  SUM(Det.a_tutar) AS TOPLAM"
                    x &= " FROM "
                    x &= " " & KUL.tfrm & "bordro AS Mas INNER JOIN"
                    x &= " " & KUL.tfrm & "bordrodetay AS Det ON Mas.a_tur = Det.a_tur AND Mas.a_id = Det.a_masterid"
                    x &= " WHERE (Mas.a_tur = N'ÇG' OR Mas.a_tur = N'SG') AND (Mas.a_cariid = " & Val(TextBox19.Tag) & ") AND (Det.a_durum = N'Portföyde')"
                    dt = SQL_TABLO(x, "T")
                    cri_targan = NULD(dt, 0, "TOPLAM")
                Else
                    cri_targan = 0
                End If

                ' For balance type B or blank, the balance plus this invoice is tested. For
                ' example, a limit of 10000, 2000 deducted, a balance of 7000 and an invoice of
                ' 1500 give 8500 >= 8000, so the limit is exceeded.
                If cri_bakiyetur = "B" Or cri_bakiyetur = "" Then
                    If cri_bakiyetut + Val(V_SIL(Label5.Text)) >= cri_risklim - cri_targan Then
                        ' Mode 1 asks and calls Mesaj_Yolla whether the user continues or not,
                        ' while mode 2 always stops; the type A test below never calls
                        ' Mesaj_Yolla.
                        If cri_id = 1 Then
                            If SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = XL_Hayir Then
                                TextBox9.Focus()
                                Call Mesaj_Yolla(cri_risklim, cri_bakiyetut, cri_bakiyetur)
                                Exit Sub
                            Else
                                Call Mesaj_Yolla(cri_risklim, cri_bakiyetut, cri_bakiyetur)
                            End If
                        End If
                        If cri_id = 2 Then
                            SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor !", "T")
                            TextBox9.Focus()
                            Call Mesaj_Yolla(cri_risklim, cri_bakiyetut, cri_bakiyetur)
                            Exit Sub
                        End If
                    End If
                End If

                If cri_bakiyetur = "A" Then
                    ' For balance type A, the balance is subtracted from the invoice total; for
                    ' example, a 1500 invoice against a 3000 balance gives -1500, which stays
                    ' under any non-negative limit.
                    If Val(V_SIL(Label5.Text)) - cri_bakiyetut >= cri_risklim - cri_targan Then
                        If cri_id = 1 Then
                            If SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Devamedilsin mi ?", "HE") = XL_Hayir Then
                                TextBox9.Focus()
                                Exit Sub
                            End If
                        End If
                        If cri_id = 2 Then
                            SORU("Bilgi", "Müşteri Risk Limitini Aşıyor İşleme Durduruluyor ! ", "T")
                            TextBox9.Focus()
                            Exit Sub
                        End If
                    End If
                End If

            End If

            ' A zero grand total needs explicit confirmation.
            If Val(V_SIL(Label5.Text)) = 0 Then
                If SORU("Uyarı", "Tutarı Sıfır (0) olan belgeyi onaylamak istiyormusunuz ? ", "HE") = XL_Hayir Then
                    TextBox9.Focus()
                    Exit Sub
                Else
                    TextBox9.Focus()
                End If
            End If

            Call Depo_Guncelle()

            sat = 0
            For ss = 0 To XGrid1.Rows.Count - 1
                ' SW is raised only while Stok_Min_Max runs for this row.
                SW = True

                ' Rows that Stok_Min_Max reports as going below the minimum get MMSEV 1 and are
                ' counted in sat, while the rest are reset to 0. The single question about them
                ' comes after the lot check.
                If eyaz.eyazdll4.Stok_Min_Max(eyaz.eyazdll4.NULN(XGrid1, ss, "a_ambar_id"), eyaz.eyazdll4.NULN(XGrid1, ss, "sid"), eyaz.eyazdll4.NULD(XGrid1, ss, "smik"), "Min") = True Then
                    sat += 1
                    XGrid1.GridView1.SetRowCellValue(ss, "MMSEV", 1)
                Else
                    XGrid1.GridView1.SetRowCellValue(ss, "MMSEV", 0)
                End If

                SW = False

                'Lot 
                If eyaz.eyazdll4.NULN(XGrid1, ss, "a_selo") <> 0 Then
                    x = "SELECT SUM(a_giren) AS GTOP, SUM(a_cikan) AS CTOP"
                    x &= " FROM " & KUL.tfrm & "stokparti"
                    x &= " WHERE "
                    x &= " (a_tur = " & eyaz.eyazdll4.NULN(XGrid1, ss, "a_tur") & ") "
                    x &= " AND (a_id = " & eyaz.eyazdll4.NULN(XGrid1, ss, "a_id") & ") "
                    x &= " AND (a_sira = " & eyaz.eyazdll4.NULN(XGrid1, ss, "sira") & ") "
                    x &= " AND (a_stok_id = " & eyaz.eyazdll4.NULN(XGrid1, ss, "sid") & ")"
                    dt = eyaz.eyazdll4.SQL_TABLO(x, "T")
                    If eyaz.eyazdll4.NULD(dt, 0, "CTOP") <> eyaz.eyazdll4.NULD(XGrid1, ss, "smik") Then
                        dip_msaj &= "Kod : " & eyaz.eyazdll4.NULA(XGrid1, ss, "skod") & " Lot Adet :" & eyaz.eyazdll4.NULD(dt, 0, "CTOP") & vbCrLf
                        XGrid1.GridView1.SelectRow(ss)

                    End If
                End If
                'Lot

            Next

            If dip_msaj <> "" Then
                eyaz.eyazdll4.MKUTU("Lot Uyumsuzluğu" & vbCrLf & dip_msaj, "T", "Uyarı")
                Exit Sub
            End If

            If sat <> 0 Then
                If eyaz.eyazdll4.SORU("Uyarı", "Minimum Seviye Altına Düşen Stoklar Var.  Devam Etmek İstiyor musunzuz?", "HE") = XL_Hayir Then
                    TextBox8.Focus()
                    Exit Sub
                End If
            End If

            ' Every grid row is updated through T_kalem_guncelle before the posting routines run.
            For i64 = 0 To XGrid1.RowCount - 1
                Call T_kalem_guncelle(i64)
            Next

            ' The same five routines as in the cancel branch, now with 1 for the approval
            ' direction.
            Call belge_kredi(1)
            Call belge_kaydet(1)
            Call belge_yansit(1)
            Call stok_yansit(1)
            Call Boyut_Yansit(1, Val(FTUR.Tag), Val(K_ID.Text))

            If eyaz.eyazdll4.Parametre(-1, "058") = eyaz.eyazdll4.XL_Evet Then
                ETICARET_BELGE_KONTROL(Val(FTUR.Tag), Val(K_ID.Tag), 1)
            End If

            If PUAN = True Then
                genel.PUAN_KAYIT(1, 1, Val(FTUR.Tag), Val(K_ID.Text), Val(TextBox19.Tag), TextBox5.Text, Val(V_SIL(Label5.Text)), Val(V_SIL(Label59.Text)), PPUAN)
            End If

            BFis_Kaydet.Text = eyaz.eyazdll4.XL_ONAYIPTAL

            ' These disables mirror the enables in the cancel branch and mark the document as
            ' approved for the next click.
            Button7.Enabled = False
            TextBox19.Enabled = False
            TextBox8.Enabled = False
            Button14.Enabled = False
            TextBox12.Enabled = False
            Button12.Enabled = False
            TextBox7.ReadOnly = True
            Button10.Enabled = False
            TextBox20.Enabled = False
            CB_IS_SUBE.Enabled = False

            x = ""
            ' If the user's a_otoyedek flag is XL_Evet, the backup menu action is triggered after
            ' approval.
            x = "SELECT a_id, a_kod, a_adi, a_otoyedek, a_yedekfiyat"
            x &= " FROM tbl_user"
            x &= " WHERE a_id = " & Val(KUL.KOD)
            dt1 = eyaz.eyazdll4.SQL_TABLO(x, "T")

            If NULA(dt1, 0, "a_otoyedek") = eyaz.eyazdll4.XL_Evet Then
                MenuItem17.PerformClick()
            End If


            ' When parameter 108 is nonzero, accounting starts through MenuItem51_Click; type 70
            ' asks first, and every other type starts it directly.
            If Val(eyaz.eyazdll4.Parametre(-1, "108")) <> 0 Then

                If Val(FTUR.Tag) = 70 Then 'Satış iade
                    If eyaz.eyazdll4.MKUTU("Satış Fişini Muhasebeleştirmek İstiyormusunuz?", "HE", "Uyarı") = eyaz.eyazdll4.XL_Evet Then
                        MenuItem51_Click(sender, e)
                    End If
                Else
                    MenuItem51_Click(sender, e)
                End If
            End If

            ' The grid becomes read-only once approved. If sg1 is checked, yeni_belge opens a
            ' fresh document and makes the grid editable again.
            XGrid1.GridView1.OptionsBehavior.Editable = False

            If sg1.Checked = True Then
                Call yeni_belge("BFis_Kaydet")
                XGrid1.GridView1.OptionsBehavior.Editable = True
            End If

            TextBox7.Focus()
        End If
        ' Runs after either branch finishes, but not after any early Exit Sub.
        Call KULLANICI_DE_YETKI()
    End Sub

End Class

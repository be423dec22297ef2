' Handles the purchase waybill form's general discount entry, its extra-note dialog, its
' approve/cancel toggle and a secondary account picker. The discount box turns either an amount
' (F5) or a percentage (F6) into the a_gsisko cell of the grid rows. After that, each line is
' recalculated, rows of reftip "A" get Tali_Satir_Guncelle, and the row and document totals are
' rebuilt, in that order. The approve button is a toggle keyed on Button7.Enabled: approving
' validates the document, saves it with state 1 and runs the document and stock reflections with
' 1, while cancelling logs a snapshot, saves with state 0 and runs them with 0. The SW field is
' set True around each programmatic grid edit and recalculation and back to False right after.
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Columns
Imports M = MySql.Data.MySqlClient
Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the general discount from TextBox20 on F5 or F6; any other key leaves everything
    ''' untouched. A zero value on either key instead offers to clear the discount.
    ''' </summary>
    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        Dim sat As Integer
        Dim sk1 As Double = 0
        Dim sk2 As Double = 0
        Dim sk3 As Double = 0
        Dim gis, yeni, yuz As Double
        yuz = 0
        ' V_SIL is applied before Val, the same call GotFocus makes, so text shown with the
        ' thousands format further down is cleaned the same way before parsing.
        gis = Val(V_SIL(TextBox20.Text))
        Select Case e.KeyCode
            ' F5 treats the entry as an amount and converts it into a percentage of the document
            ' totals.
            Case Is = Keys.F5 'net sonucu veriyor.
                If gis <> 0 Then
                    ' Each row is recalculated first so that stutar, tut_kdv and tut_isk are
                    ' current before summing; type tag 98 passes "D" to T_KALEM_HESAPLA, every
                    ' other type passes "H".
                    For sat = 0 To XGrid1.Rows.Count - 1
                        SW = True
                        If Val(FTUR.Tag) = 98 Then
                            T_KALEM_HESAPLA(sat, "D", "")
                        Else
                            T_KALEM_HESAPLA(sat, "H", "")
                        End If
                        SW = False
                        sk1 += NULD(XGrid1, sat, "stutar")
                        sk2 += NULD(XGrid1, sat, "tut_kdv")
                        sk3 += NULD(XGrid1, sat, "tut_isk")
                    Next
                    ' The percentage depends only on the three sums, so every row receives the
                    ' same value. Without Shift the base is amount plus VAT minus discount; with
                    ' Shift, VAT is left out. For sums 1000, 180 and 100 and an entry of 54, F5
                    ' gives 5400/1080 = 5 and Shift+F5 gives 5400/900 = 6. Nothing is written when
                    ' the amount sum is zero or negative.
                    For sat = 0 To XGrid1.Rows.Count - 1
                        If sk1 > 0 Then
                            If e.Shift = False Then
                                yuz = gis * 100 / (sk1 + sk2 - sk3)
                            Else
                                yuz = gis * 100 / (sk1 - sk3)
                            End If
                            If yuz <> 0 Then
                                yeni = yuz
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(sat, "a_gsisko", yeni)
                                SW = False
                            End If
                        End If
                    Next
                    ' The box is cleared before lines are rebuilt, so the discount now lives only
                    ' in the grid's a_gsisko cells.
                    TextBox20.Text = 0
                    ' Only rows with a stock code are recalculated from the new discount, and rows
                    ' with reftip "A" also get Tali_Satir_Guncelle. The totals are computed only
                    ' after every row is done.
                    For sat = 0 To XGrid1.Rows.Count - 1
                        If NULA(XGrid1, sat, "skod") <> "" Then
                            SW = True
                            T_kalem_duzelt(sat, NULA(XGrid1, sat, "skod"))
                            If XGrid1.X_NULA(sat, "a_reftip") = "A" Then Call Tali_Satir_Guncelle(sat)
                            SW = False
                        End If
                    Next
                    T_TOPLAM_HESAPLA()
                    TextBox20.Text = Format(Val(TextBox20.Text), "##,##0.#0######")
                    belge_toplam()
                    TextBox20.Focus()
                Else
                    ' Clearing needs the user's confirmation; only rows with a stock code get
                    ' a_gsisko 0 and are recalculated.
                    If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") = XL_Evet Then
                        For sat = 0 To XGrid1.Rows.Count - 1
                            If NULA(XGrid1, sat, "skod") <> "" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(sat, "a_gsisko", 0)
                                SW = False
                                SW = True
                                T_kalem_duzelt(sat, NULA(XGrid1, sat, "skod"))
                                If XGrid1.X_NULA(sat, "a_reftip") = "A" Then Call Tali_Satir_Guncelle(sat)
                                SW = False
                            End If
                        Next
                        T_TOPLAM_HESAPLA()
                        belge_toplam()
                    End If
                End If
            ' F6 writes the entry straight into a_gsisko as a percentage, with no conversion.
            ' Unlike the clearing path, it writes every row, including rows without a stock code,
            ' though only coded rows are recalculated.
            Case Is = Keys.F6
                If gis <> 0 Then
                    yeni = gis
                    For sat = 0 To XGrid1.Rows.Count - 1
                        SW = True
                        XGrid1.GridView1.SetRowCellValue(sat, "a_gsisko", yeni)
                        SW = False
                    Next
                    TextBox20.Text = 0
                    For sat = 0 To XGrid1.Rows.Count - 1
                        If NULA(XGrid1, sat, "skod") <> "" Then
                            SW = True
                            T_kalem_duzelt(sat, NULA(XGrid1, sat, "skod"))
                            If XGrid1.X_NULA(sat, "a_reftip") = "A" Then Call Tali_Satir_Guncelle(sat)
                            SW = False
                        End If
                    Next
                    T_TOPLAM_HESAPLA()
                    TextBox20.Text = Format(Val(TextBox20.Text), "##,##0.#0######")
                    belge_toplam()
                    TextBox20.Focus()
                Else
                    If MKUTU("Genel İskontoyu Kaldıralım mı ? ", "HE", "Uyarı") = XL_Evet Then
                        For sat = 0 To XGrid1.Rows.Count - 1
                            If NULA(XGrid1, sat, "skod") <> "" Then
                                SW = True
                                XGrid1.GridView1.SetRowCellValue(sat, "a_gsisko", 0)
                                SW = False
                                SW = True
                                T_kalem_duzelt(sat, NULA(XGrid1, sat, "skod"))
                                If XGrid1.X_NULA(sat, "a_reftip") = "A" Then Call Tali_Satir_Guncelle(sat)
                                SW = False
                            End If
                        Next
                        T_TOPLAM_HESAPLA()
                        belge_toplam()
                    End If
                End If
        End Select
    End Sub
    Private Sub TextBox20_LostFocus(sender As Object, e As EventArgs) Handles TextBox20.LostFocus
        If Trim(TextBox7.Text) = "" Then Exit Sub ' Satır hesaplatmak için 
    End Sub
    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        ' filtre_s decides per keystroke whether the character may enter the discount box; a
        ' rejected character is swallowed by setting Handled.
        If filtre_s(TextBox20, CStr(e.KeyChar)) = False Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Opens the extra notes dialog for the current document; a new, unsaved document is refused
    ''' before the dialog is built.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click

        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T")
            Exit Sub
        End If
        Dim EKN As New EK_NOTLAR()
        ' The dialog receives the process number, the record id in the Tag, and the document type
        ' name and tag. not_oku is called only after these are filled and before the dialog is
        ' shown.
        EKN.TextBox7.Text = TextBox7.Text
        EKN.TextBox7.Tag = K_ID.Text
        EKN.FTUR.Text = FTUR.Text
        EKN.FTUR.Tag = FTUR.Tag
        EKN.not_oku()
        EKN.ShowDialog()
        ' Disposed explicitly, since a form shown with ShowDialog is not disposed when it closes.
        EKN.Dispose()
        TextBox7.Focus()
    End Sub
    Private Sub TextBox20_GotFocus(sender As Object, e As EventArgs) Handles TextBox20.GotFocus
        TextBox20.Text = V_SIL(TextBox20.Text)
    End Sub
    ''' <summary>
    ''' Toggles approval of the document: an enabled Button7 means not yet approved, a disabled one
    ''' means approved. Shared checks run first for both directions, and any failed check shows a
    ''' message and returns before anything is saved.
    ''' </summary>
    Private Sub BFis_Kaydet_Click(sender As Object, e As EventArgs) Handles BFis_Kaydet.Click
        Dim sat, fsat As Integer
        Dim dsor As String
        Dim ftopla As Double = 0
        Dim fykadet As Double = 0
        Dim mesaj, komut As String
        mesaj = ""
        komut = ""
        Dim tbl1 As New DataTable
        XGrid1.GridView1.ClearColumnsFilter()
        dsor = ""
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' A grid of a single row whose stock id is zero counts as an empty document and is refused
        ' only when approving.
        If Button7.Enabled = True Then ' ONAY KISMI
            If XGrid1.Rows.Count = 1 Then
                If NULN(XGrid1, 0, "sid") = 0 Then
                    SORU("Uyarı", "Boş belge onaylanamaz.", "T")
                    TextBox7.Focus()
                    Exit Sub
                End If
            End If
        End If
        ' Any row with a zero or negative stock id blocks both approving and cancelling.
        For sat = 0 To XGrid1.Rows.Count - 1 Step 1
            If NULN(XGrid1, sat, "sid") <= 0 Then
                SORU("Uyarı", "Boş satırları olan fiş onaylanamaz.", "T")
                TextBox7.Focus()
                Exit Sub
            End If
        Next sat
        'Cari İşlem Kontrolü için yapıldı
        If Val(Parametre(-1, "098")) = 1 Then
            ' Parameter 098 set to 1 adds an account check through CariIslemKontrol with the
            ' account id and type tag.
            If CariIslemKontrol(Val(TextBox19.Tag), Val(FTUR.Tag)) = False Then Exit Sub
        End If


        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If

        'Negatif Ürün var mı?
        For sat = 0 To XGrid1.Rows.Count - 1
            ' Within one pass, a coded row with zero quantity stops at once, while negative prices
            ' and negative quantities are only counted. Whether those counts block depends on
            ' parameters 105 and 106 checked afterwards; two rows with quantity -1 under parameter
            ' 106 = 1 give a message naming 2 products.
            If NULD(XGrid1, sat, "smik") = 0 And NULA(XGrid1, sat, "skod") <> "" Then
                SORU("Uyarı", Sozlukde_Bul("Evrakta miktarı olmayan ürünler var.", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
            If NULD(XGrid1, sat, "sfiyat") < 0 And NULA(XGrid1, sat, "skod") <> "" Then
                fykadet += +1
            End If
            If NULD(XGrid1, sat, "smik") < 0 And NULA(XGrid1, sat, "skod") <> "" Then
                ftopla += +1
            End If
        Next sat
        If Val(Parametre(-1, "106")) = 1 Then
            If ftopla <> 0 Then
                SORU("Uyarı", Sozlukde_Bul("Evrakta Negatif miktarı olan ", L_LISAN) & ftopla & Sozlukde_Bul(" adet ürün vardır. ", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If
        If Val(Parametre(-1, "105")) = 1 Then
            If fykadet <> 0 Then
                SORU("Uyarı", Sozlukde_Bul("Evrakta Negatif fiyatı olan ", L_LISAN) & fykadet & Sozlukde_Bul(" adet ürün var. ", L_LISAN), "T")
                TextBox7.Focus()
                Exit Sub
            End If
        End If
        ' Cancelling an approval checks permission and the invoice link, writes a snapshot of
        ' header and totals with Sil_Log, saves with state 0, runs belge_yansit and stok_yansit
        ' with 0, and unlocks the controls that approval locked.
        If Button7.Enabled = False Then '##########################################################################################
            '########################## BELGE İPTAL ###################################################
            '##########################################################################################
            If Onay_Silebilirmi(Me) = False Then TextBox9.Focus() : Exit Sub

            ' A waybill for which FATURALI_MI returns True keeps its approval.
            If FATURALI_MI(Val(FTUR.Tag), Val(K_ID.Text)) = True Then
                TextBox7.Focus()
                Exit Sub
            End If
            dsor = ""
            dsor = dsor + "Tür Id        : " & Val(FTUR.Tag) & vbCrLf
            dsor = dsor + "Tür Adı       : " + FTUR.Text & vbCrLf
            dsor = dsor + "Kayıt Id      : " + K_ID.Text & vbCrLf
            dsor = dsor + "İşlem No      : " + TextBox7.Text & vbCrLf
            dsor = dsor + "Belge Nosu    : " + TextBox8.Text & vbCrLf
            dsor = dsor + "İşlem Tarihi  : " + TextBox5.Text & vbCrLf
            dsor = dsor + "Fatura No     : " + TextBox3.Text & vbCrLf
            dsor = dsor + "Sipariş No    : " + TextBox6.Text & vbCrLf
            dsor = dsor + "Cari Kodu     : " + TextBox19.Text & vbCrLf
            dsor = dsor + "Cari Adı      : " + Label27.Text & vbCrLf
            dsor = dsor + "Depo Kodu     : " + TextBox12.Text & vbCrLf
            dsor = dsor + "Depo Adı      : " + Label21.Text & vbCrLf
            dsor = dsor + "Belge Satır Sa: " + L_SATSAY.Text & vbCrLf
            dsor = dsor + "Belge Açıklam : " + TextBox9.Text & vbCrLf
            dsor = dsor + " * Gen İskont : " + TextBox20.Text & vbCrLf
            dsor = dsor + " * Ara Toplam : " + Label24.Text & vbCrLf
            dsor = dsor + " * Ötv Toplam : " + Label51.Text & vbCrLf
            dsor = dsor + " * Kdv Toplam : " + Label12.Text & vbCrLf
            dsor = dsor + " * İsk Toplam : " + Label17.Text & vbCrLf
            dsor = dsor + " * Gen Toplam : " + Label5.Text & vbCrLf
            Sil_Log("Alış İrsaliyesi", XL_ONAYIPTAL, Val(FTUR.Tag), Val(K_ID.Text), TextBox7.Text, TextBox8.Text, FTUR.Text, dsor)
            ' If this save fails, no reflection runs and the controls stay locked as approved.
            If belge_kaydet(0) = False Then Exit Sub
            belge_yansit(0)
            stok_yansit(0)
            BFis_Kaydet.Text = XL_ONAYLA
            TextBox7.ReadOnly = False
            TextBox12.Enabled = True
            TextBox19.Enabled = True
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
            ' Approving first checks the user's approval right, then resolves the typed account
            ' and depot codes to ids through VT_BILGI; a zero id stops with an invalid code
            ' message.
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If
            TextBox19.Tag = VT_BILGI(KUL.tfrm + "cari", "a_kod", "a_id", TextBox19.Text)
            If Val(TextBox19.Tag) = 0 Then
                SORU("Bilgi", "Cari Hesap Kodu Hatalı", "T")
                TextBox19.Focus()
                Exit Sub
            End If
            TextBox12.Tag = VT_BILGI(KUL.tfrm + "ambar", "a_kod", "a_id", TextBox12.Text)
            If Val(TextBox12.Tag) = 0 Then
                SORU("Bilgi", "Depo Kodu Hatalı", "T")
                TextBox12.Focus()
                Exit Sub
            End If
            ''Pasif Dönem Kontrolü.....
            If MaliDonemKontrolPrm = 1 Then
                ' The fiscal period check runs only when MaliDonemKontrolPrm is 1.
                If MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            End If
            Depo_Guncelle()
            Dim Maxbelge As Integer = 0
            Dim MaxSatir As Integer = 0
            ' For each row, Stok_Min_Max with "Max" is evaluated. A True result is stored as 1 in
            ' the MMSEV cell and counted; otherwise MMSEV is set to 0. The count is only asked
            ' about after the lot check passes.
            For sat = 0 To XGrid1.Rows.Count - 1 Step 1
                Dim st_id As Long = NULN(XGrid1, sat, "sid")
                Dim st_miktar As Double = NULD(XGrid1, sat, "smik")
                Dim st_Ambar As Long = NULN(XGrid1, sat, "a_ambar_id")
                If Stok_Min_Max(NULN(XGrid1, sat, "a_ambar_id"), NULN(XGrid1, sat, "sid"), NULD(XGrid1, sat, "smik"), "Max") = True Then
                    Maxbelge += 1
                    XGrid1.GridView1.SetRowCellValue(sat, "MMSEV", 1)
                Else
                    XGrid1.GridView1.SetRowCellValue(sat, "MMSEV", 0)
                End If
                'seri takip istesin ise
                If NULN(XGrid1, sat, "a_selo") <> 0 Then
                    dsor = "SELECT SUM(a_giren) AS GTOP, SUM(a_cikan) AS CTOP"
                    dsor = dsor & " FROM " & KUL.tfrm & "stokparti"
                    dsor += " WHERE "
                    dsor = dsor & " (a_tur = " & Val(FTUR.Tag) & ") "
                    dsor = dsor & " AND (a_id = " & Val(K_ID.Text) & ") "
                    dsor = dsor & " AND (a_sira = " & NULN(XGrid1, sat, "sira") & ") "
                    dsor = dsor & " AND (a_stok_id = " & NULN(XGrid1, sat, "sid") & ")"
                    tbl1 = SQL_TABLO(dsor, "T", False, False, False)
                    If Not (NULD(tbl1, 0, "GTOP") = NULD(XGrid1, sat, "smik")) Then
                        mesaj = mesaj + "Kod : " + NULA(XGrid1, sat, "skod") + " Lot Adet :" & NULD(tbl1, 0, "GTOP") & vbCrLf
                        XGrid1.GridView1.SelectRow(sat)
                    End If
                End If
            Next sat

            ' Any lot mismatch refuses approval before the maximum level question, so the user is
            ' never asked to confirm an approval that would still be refused.
            If Not mesaj = "" Then
                MKUTU("Lot Uyumsuzluğu" & vbCrLf & mesaj, "T", "Uyarı")
                Exit Sub
            Else
                If Not Maxbelge = 0 Then
                    If SORU("Uyarı", "Maksimum Seviye Üzerine Çıkan Stoklar Var.  Devam Etmek İstiyor musunzuz?", "HE") = XL_Hayir Then TextBox8.Focus() : Exit Sub
                End If
                ' The document is saved with state 1 before rows are updated with T_kalem_guncelle
                ' and the document and stock reflections run; a failed save stops before any of
                ' them.
                If belge_kaydet(1) = False Then Exit Sub
                For sat = 0 To XGrid1.RowCount - 1 Step 1
                    T_kalem_guncelle(sat)
                Next sat
                belge_yansit(1)
                stok_yansit(1)
                Button7.Enabled = False
                BFis_Kaydet.Text = XL_ONAYIPTAL
                TextBox19.Enabled = False
                Button14.Enabled = False
                TextBox12.Enabled = False
                Button12.Enabled = False
                CB_IS_SUBE.Enabled = False
                TextBox7.ReadOnly = True
                Button10.Enabled = False
                XGrid1.GridView1.OptionsBehavior.Editable = False
                ' With sg1 checked, a fresh document is started right after approval and the grid
                ' is made editable again.
                If sg1.Checked = True Then
                    yeni_belge("BFis_Kaydet")
                    XGrid1.GridView1.OptionsBehavior.Editable = True
                End If
                TextBox7.Focus()
            End If
        End If
        ' Reached after either direction completes, but not after any early exit above.
        KULLANICI_DE_YETKI()
    End Sub

    ''' <summary>
    ''' Picks an account from the CARI_Y dialog into TextBox14; an empty KOD leaves the fields as
    ''' they were.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim CARI As New CARI_Y
        CARI.ShowDialog()
        If Not CARI.KOD = "" Then
            TextBox14.Tag = CARI.ID
            TextBox14.Text = CARI.KOD
            Label9.Text = CARI.ADI
        End If
        CARI.Dispose()
        TextBox14.Focus()
    End Sub
End Class

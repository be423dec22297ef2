' Saves a stock count document and enters its lines on the STOK_SAYIM form. Button7 inserts or
' updates the stsaymas row keyed by the number in TextBox3. After the first insert it disables
' TextBox3, the date box and the depot picker, and the other handlers read that disabled state to
' know the document exists. Pressing Enter in TextBox8 then writes a stsaydet line for the stock
' whose id is in TextBox6.Tag: it adds to an existing line, re-enters that line's lots, or inserts
' a new line with the next a_sira, optionally after collecting lots in STOK_LOT_GIR. Every line
' save reloads the detail rows through Detay_Yukle and clears the entry fields for the next stock.
Imports eyaz

Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label10's text is stored as a_mevcut, the on-hand quantity, when a new line is inserted.
    ''' </summary>
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Label14 is read through Val, so non-numeric text counts as 0; it drives Label15's amount and
    ''' the a_miktar and a_tutar values of a new line.
    ''' </summary>
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As eyaz.XGrid
    ''' <summary>
    ''' TextBox18 holds the counted quantity: it is added to a_sayilan of an existing plain line,
    ''' replaces it on a lot line and becomes a_sayilan of a new line.
    ''' </summary>
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim SORGU As String = ""
        Dim TBA As New DataTable
        ' Val returns 0 for empty or non-numeric text, so both a blank box and a non-numeric
        ' number are rejected here.
        If Val(TextBox3.Text) = 0 Then
            eyazdll4.SORU("Uyarı", "İşlem nosu boş olamaz", "T")
            TextBox3.Focus()
            Exit Sub
        End If
        If Val(HL_LISTE1.T_Kod.Tag) = 0 Then
            HL_LISTE1.T_Kod.Focus()
            eyazdll4.SORU("Uyarı", "Depo Seçilmeden Evrak Kaydedilemez.", "T")
            HL_LISTE1.T_Button.Focus()
            Exit Sub
        End If
        ' TextBox3 is still enabled only until the header has been inserted, so this choice
        ' between insert and update depends on the locking done after the insert.
        If TextBox3.Enabled = True Then
            SORGU = ""
            SORGU = "Select a_id"
            SORGU = SORGU + " FROM " & eyazdll4.KUL.tper & "stsaymas"
            SORGU = SORGU + " WHERE(a_id = " & Val(TextBox3.Text) & ")"
            TBA = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
            ' If a stsaymas row already has this a_id, the save stops so that the same document
            ' number is not inserted twice.
            If Val(TextBox3.Text) = eyazdll4.NULN(TBA, 0, "a_id") Then
                eyazdll4.SORU("Bilgi", "Bu işlem nosu kullanılmış. Noyu değiştirin", "T")
                TextBox3.Focus()
                Exit Sub
            End If
            ' Locking the number, date and depot marks the document as saved: TextBox8_KeyPress
            ' refuses lines while TextBox3 is enabled, and the stock picker opens only once
            ' Ttextbox3 is disabled.
            TextBox3.Enabled = False
            Ttextbox3.Enabled = False
            HL_LISTE1.Enabled = False
            SORGU = ""
            SORGU = "INSERT INTO " & eyazdll4.KUL.tper & "stsaymas"
            ' Values are positional: a_tutar and a_kesin start at 0, the creation and modification
            ' user, date and time both get the current user and moment, and a_gfisid and a_cfisid
            ' start at -1.
            SORGU = SORGU + " (a_id, a_bno, a_depo_id, a_ack, a_tarih, a_tutar, a_kesin, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_gfisid, a_cfisid)"
            SORGU = SORGU + " VALUES ("
            SORGU = SORGU + " " & Val(TextBox3.Text) & ", "
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(TextBox4.Text) & "', "
            SORGU = SORGU + " " & Val(HL_LISTE1.T_Kod.Tag) & ", "
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(TextBox5.Text) & "', "
            SORGU = SORGU + " N'" & eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "', "
            SORGU = SORGU + " 0, "
            SORGU = SORGU + " 0, "
            SORGU = SORGU + " " & Val(eyazdll4.KUL.KOD) & ", "
            SORGU = SORGU + " N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
            SORGU = SORGU + " N'" & Date.Now.ToShortTimeString & "', "
            SORGU = SORGU + " " & Val(eyazdll4.KUL.KOD) & ", "
            SORGU = SORGU + " N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "', "
            SORGU = SORGU + " N'" & Date.Now.ToShortTimeString & "', "
            SORGU = SORGU + " -1, "
            SORGU = SORGU + " -1 "
            SORGU = SORGU + " )"
            eyazdll4.SQL_KOS(SORGU, True)
            ' Belge_Kilitle is called with "SAYIM", 999 and the document number; whatever it
            ' returns, the success message below is shown.
            If eyazdll4.Belge_Kilitle("SAYIM", 999, Val(TextBox3.Text), 0) = False Then
            End If
            eyazdll4.SORU("Bilgi", "Kayıt Eklendi", "T")
            TextBox5.Focus()
        Else
            ' ESKİ KAYDI GÜNCELLE
            SORGU = ""
            ' The update changes only a_bno, a_ack and the modification fields; a_id, depot and
            ' date stay as inserted because their controls are locked.
            SORGU = "Update " & eyazdll4.KUL.tper & "stsaymas"
            SORGU = SORGU + " SET "
            SORGU = SORGU + " a_bno = N'" & eyazdll4.TIRNAK(TextBox4.Text) & "',"
            SORGU = SORGU + " a_ack = N'" & eyazdll4.TIRNAK(TextBox5.Text) & "',"
            SORGU = SORGU + " a_muser = " & Val(eyazdll4.KUL.KOD) & ","
            SORGU = SORGU + " a_mdate = N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "' ,"
            SORGU = SORGU + " a_mtime = N'" & Date.Now.ToShortTimeString & "' "
            SORGU = SORGU + " WHERE(a_id = " & Val(TextBox3.Text) & ")"
            eyazdll4.SQL_KOS(SORGU, False)
            eyazdll4.SORU("Bilgi", "Kayıt Güncellendi", "T")
            TextBox5.Focus()
        End If
        ' Focus ends on TextBox6, the stock code box, overriding the TextBox5 focus set in either
        ' branch, so line entry can start at once.
        TextBox6.Focus()
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        ' Enter moves on to the quantity box and is marked handled so the text box does not
        ' process the key further.
        If e.KeyChar = ChrW(13) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        ' filtre_s decides per keystroke whether the character is accepted; rejected keys are
        ' swallowed, and Enter is then handled on its own to move to the price box.
        If (eyazdll4.filtre_s(TextBox7, e.KeyChar) = False) Then e.Handled = True
        If e.KeyChar = ChrW(13) Then
            TextBox8.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 opens STOKFIYAT prefilled with the stock code and name and C_KODU "0"; its FIYAT text is
    ''' copied into TextBox8 after the dialog closes and before the form is disposed.
    ''' </summary>
    Private Sub TextBox8_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox8.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                e.Handled = False
                Dim STOKFIYAT As New STOKFIYAT
                STOKFIYAT.S_KODU.Text = TextBox6.Text
                STOKFIYAT.S_ADI.Text = Label13.Text
                STOKFIYAT.C_KODU.Text = "0"
                STOKFIYAT.C_ADI.Text = ""
                STOKFIYAT.DOLDUR()
                STOKFIYAT.ShowDialog()
                TextBox8.Text = STOKFIYAT.FIYAT.Text
                TextBox8.Focus()
                STOKFIYAT.Dispose()
        End Select
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        ' An empty TextBox7 counts as 0; any other text goes through CDbl. Lot paths later
        ' overwrite this value with the lot total.
        Dim S_Giris As Double = If(TextBox7.Text = "", 0, CDbl(TextBox7.Text))
        Dim S_Sayilan As Double = 0
        Dim S_Miktar As Double = 0
        Dim S_Mikdur As Double = 0
        Dim S_Tutar As Double = 0
        Dim Toplam As Double = 0
        Dim L_No As String = ""
        Dim L_Parti As String = ""
        Dim L_Miktar As String = ""
        Dim L_Ack As String = ""
        If (eyazdll4.filtre_s(TextBox8, e.KeyChar) = False) Then e.Handled = True
        If e.KeyChar = ChrW(13) Then
            ' The amount is price times Label14 after V_SIL; for example price 2.5 and quantity 4
            ' give 10, shown with two decimals by the format on the next line.
            Label15.Text = Val(eyazdll4.V_SIL(TextBox8.Text)) * Val(eyazdll4.V_SIL(Label14.Text))
            Label15.Text = Format(Val(Label15.Text), "###,###.00")
            ' When Button1 shows XL_ONAYIPTAL, only the amount label is refreshed and no row is
            ' written.
            If Button1.Text = eyazdll4.XL_ONAYIPTAL Then Exit Sub
            If TextBox3.Enabled = True Then
                eyazdll4.SORU("Uyarı", "Belge henüz kaydedilmemiş", "T")
                TextBox8.Focus()
                Exit Sub
            End If
            ' TextBox6.Tag is the stock id used in every query below and is reset to "0" after
            ' each save, so 0 here means no stock is resolved.
            If Val(TextBox6.Tag) = 0 Then
                eyazdll4.SORU("Uyarı", "Stok Hatalı.", "T")
                TextBox6.Focus()
                Exit Sub
            End If
            Dim SORGU As String
            Dim sira As Long = 1
            Dim TBA As New DataTable
            SORGU = ""
            ' Only row 0 of the result is used. New lines are inserted only when this lookup finds
            ' nothing, which keeps one line per stock per document.
            SORGU = "SELECT a_id, a_sira, a_stok_id, a_mevcut, a_sayilan, a_miktar, a_fiyat, a_serilot,a_serilotmik , a_seriparti , a_seriack"
            SORGU = SORGU + " FROM " & eyazdll4.KUL.tper & "stsaydet"
            SORGU = SORGU + " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_stok_id = " & Val(TextBox6.Tag) & ")"
            TBA = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
            ' When the stock already has a line, the path depends on whether that line carries lot
            ' data.
            If eyazdll4.NULN(TBA, 0, "a_stok_id") = Val(TextBox6.Tag) Then
                ' Fişde Aynı Stok Var
                If eyazdll4.NULA(TBA, 0, "a_serilot") <> "" Then
                    ' Seri Lot Kontrolleri Arasındaki Aynı Stoklarda SORULMAZ

                    Dim LOT As String() = TBA.Rows(0).Item("a_serilot").ToString.Split("|"c)
                    ' The four columns are parallel pipe-separated lists, so element i of each
                    ' describes the same lot; for example a_serilot "A|B" with a_serilotmik "3|2".
                    Dim LOTMIK As String() = TBA.Rows(0).Item("a_serilotmik").ToString.Split("|"c)
                    Dim PARTI As String() = TBA.Rows(0).Item("a_seriparti").ToString.Split("|"c)
                    Dim ACK As String() = TBA.Rows(0).Item("a_seriack").ToString.Split("|"c)


                    ' The column names match those read back from STOK_LOT_GIR's grid (a_partino,
                    ' a_lotno, a_giren, a_ack), so the stored lots reappear for editing;
                    ' a_sonkultar is left empty.
                    Dim LotGridTablo As New DataTable
                    LotGridTablo.Columns.Add(New DataColumn("bos", Type.GetType("System.String")))
                    LotGridTablo.Columns.Add(New DataColumn("a_partino", Type.GetType("System.String")))
                    LotGridTablo.Columns.Add(New DataColumn("a_lotno", Type.GetType("System.String")))
                    LotGridTablo.Columns.Add(New DataColumn("a_giren", Type.GetType("System.Double")))
                    LotGridTablo.Columns.Add(New DataColumn("a_ack", Type.GetType("System.String")))
                    LotGridTablo.Columns.Add(New DataColumn("a_sonkultar", Type.GetType("System.DateTime")))
                    LotGridTablo.Columns.Add(New DataColumn("S", Type.GetType("System.String")))

                    Dim i As Long
                    ' Rows are counted from LOT's length and the other three lists are indexed
                    ' with the same i. Quantity strings go into the Double column a_giren.
                    For i = 0 To LOT.Length - 1
                        LotGridTablo.Rows.Add("", PARTI(i), LOT(i), LOTMIK(i), ACK(i), Nothing, "")
                    Next
                    Dim LOTGIR As New STOK_LOT_GIR(LotGridTablo)
                    LOTGIR.WindowState = FormWindowState.Normal
                    LOTGIR.StartPosition = FormStartPosition.CenterScreen
                    LOTGIR.LOT_Fis_Tur = 8 'STOK SAYIM 
                    LOTGIR.LOT_Fis_Id = Val(TextBox3.Text)
                    LOTGIR.L_Depo.Text = HL_LISTE1.T_TAdi
                    LOTGIR.LOT_Depo = HL_LISTE1.T_TId
                    ' The existing line's a_sira is passed so the lots belong to that line; a new
                    ' line passes 1 instead.
                    LOTGIR.LOT_Fis_Sira = eyazdll4.NULN(TBA, 0, "a_sira")
                    LOTGIR.LOT_Stok_Id = Val(TextBox6.Tag)
                    LOTGIR.LOT_Stok_Kodu = TextBox6.Text
                    LOTGIR.LOT_Stok_Adi = Label13.Text
                    LOTGIR.LOT_Stok_Miktar = Val(Label14.Text)
                    LOTGIR.LotKaydet = False
                    ' After the loop i equals LOT.Length, so L_TMIK shows the number of loaded
                    ' lots, for example 2 for "A|B".
                    LOTGIR.L_TMIK.Text = i.ToString
                    LOTGIR.ShowDialog()
                    ' An empty grid, or a first row without a lot number, cancels the line:
                    ' nothing is written and the entry fields stay filled.
                    If LOTGIR.DGV1.Rows.Count = 0 Then
                        LOTGIR.Dispose()
                        eyazdll4.MKUTU("Seri Lot Girişi Yapılmadan Satır Eklenemez", "T", "Uyarı")
                        Exit Sub
                    End If
                    If eyazdll4.NULA(LOTGIR.DGV1, 0, "a_lotno") = "" Then
                        LOTGIR.Dispose()
                        eyazdll4.MKUTU("Seri Lot Girişi Yapılmadan Satır Eklenemez", "T", "Uyarı")
                        Exit Sub
                    End If
                    ' S_Giris becomes the sum of a_giren over all rows. The L_ strings get "|"
                    ' between rows but not after the last, so lots A and B with 3 and 2 give
                    ' "A|B", "3|2" and a total of 5.
                    S_Giris = 0
                    Dim j As Long
                    For j = 0 To LOTGIR.DGV1.Rows.Count - 1
                        L_No = L_No & eyazdll4.NULA(LOTGIR.DGV1, j, "a_lotno")
                        L_Parti = L_Parti & eyazdll4.NULA(LOTGIR.DGV1, j, "a_partino")
                        L_Miktar = L_Miktar & eyazdll4.NULD(LOTGIR.DGV1, j, "a_giren")
                        S_Giris += eyazdll4.NULD(LOTGIR.DGV1, j, "a_giren")
                        L_Ack = L_Ack & eyazdll4.NULA(LOTGIR.DGV1, j, "a_ack")
                        If j <> LOTGIR.DGV1.Rows.Count - 1 Then
                            L_No = L_No + "|"
                            L_Parti = L_Parti + "|"
                            L_Miktar = L_Miktar + "|"
                            L_Ack = L_Ack + "|"
                        End If
                    Next
                    ' satir_hesapla runs after TextBox7 gets the lot total and before TextBox18 is
                    ' read, so whatever TextBox18 then holds is saved as the counted quantity.
                    TextBox7.Text = S_Giris
                    satir_hesapla()
                    LOTGIR.Dispose()

                    ' On a lot line the counted quantity replaces a_sayilan instead of adding to
                    ' it, while a_mevcut and a_fiyat are kept; with a_mevcut 10, counted 7 and
                    ' price 4 the row gets a_miktar -3 and a_tutar -12.
                    S_Sayilan = Val(TextBox18.Text)
                    S_Miktar = eyazdll4.NULD(TBA, 0, "a_mevcut")
                    S_Mikdur = S_Sayilan - S_Miktar
                    S_Tutar = eyazdll4.NULD(TBA, 0, "a_fiyat")
                    Toplam = S_Mikdur * S_Tutar
                    SORGU = ""
                    SORGU = "Update " & eyazdll4.KUL.tper & "stsaydet"
                    SORGU = SORGU + " SET "
                    SORGU = SORGU + " a_mevcut      = " & S_Miktar & ", "
                    SORGU = SORGU + " a_sayilan     = " & S_Sayilan & ", "
                    SORGU = SORGU + " a_miktar      = " & S_Mikdur & ", "
                    SORGU = SORGU + " a_tutar       = " & Toplam & ", "
                    SORGU = SORGU + " a_serilot     ='" & eyazdll4.TIRNAK(L_No) & "', "
                    SORGU = SORGU + " a_serilotmik  ='" & eyazdll4.TIRNAK(L_Miktar) & "', "
                    SORGU = SORGU + " a_seriparti   ='" & eyazdll4.TIRNAK(L_Parti) & "', "
                    SORGU = SORGU + " a_seriack     ='" & eyazdll4.TIRNAK(L_Ack) & "' "
                    SORGU = SORGU + " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_stok_id = " & Val(TextBox6.Tag) & ")"
                    eyazdll4.SQL_KOS(SORGU, False)
                    Detay_Yukle(Val(TextBox3.Text))
                    ' Every save path ends with this same reset, with Tag back to "0", so the next
                    ' Enter cannot reuse the previous stock.
                    TextBox6.Text = "" : TextBox6.Tag = "0" : Label13.Text = "" : Label10.Text = "" : TextBox7.Text = "" : TextBox18.Text = "" : Label14.Text = "" : TextBox8.Text = "" : Label15.Text = ""
                    TextBox6.Focus()
                    Exit Sub
                End If
                ' For a line without lots the user is asked whether to add TextBox18 to the stored
                ' count; the message parts go through Sozlukde_Bul with L_LISAN. Answering no
                ' leaves the row unchanged.
                If eyazdll4.SORU("Uyarı", eyazdll4.Sozlukde_Bul("Bu stok fişde zaten var. Sayım Miktarı: ", eyazdll4.L_LISAN) & eyazdll4.NULD(TBA, 0, "a_sayilan") & eyazdll4.Sozlukde_Bul(" Miktara ", eyazdll4.L_LISAN) & Val(TextBox18.Text) & eyazdll4.Sozlukde_Bul(" adet İlave Edilsin mi ? ", eyazdll4.L_LISAN), "EH") = eyazdll4.XL_Hayir Then
                    TextBox6.Focus()
                    Exit Sub
                End If
                ' Counts accumulate: stored a_sayilan 5 plus 3 gives 8; with a_mevcut 10 and price
                ' 2 the row gets a_miktar -2 and a_tutar -4. The lot columns are not touched on
                ' this path.
                S_Sayilan = eyazdll4.NULD(TBA, 0, "a_sayilan") + Val(TextBox18.Text)
                S_Miktar = eyazdll4.NULD(TBA, 0, "a_mevcut")
                S_Mikdur = S_Sayilan - S_Miktar
                S_Tutar = eyazdll4.NULD(TBA, 0, "a_fiyat")
                Toplam = S_Mikdur * S_Tutar
                SORGU = ""
                SORGU = "Update " & eyazdll4.KUL.tper & "stsaydet"
                SORGU = SORGU + " SET "
                SORGU = SORGU + " a_mevcut  = " & S_Miktar & ", "
                SORGU = SORGU + " a_sayilan = " & S_Sayilan & ", "
                SORGU = SORGU + " a_miktar  = " & S_Mikdur & ", "
                SORGU = SORGU + " a_tutar   = " & Toplam & " "
                SORGU = SORGU + " WHERE (a_id = " & Val(TextBox3.Text) & ") AND (a_stok_id = " & Val(TextBox6.Tag) & ")"
                eyazdll4.SQL_KOS(SORGU, False)
                Detay_Yukle(Val(TextBox3.Text))
                TextBox6.Text = "" : TextBox6.Tag = "0" : Label13.Text = "" : Label10.Text = "" : TextBox7.Text = "" : TextBox18.Text = "" : Label14.Text = "" : TextBox8.Text = "" : Label15.Text = ""
                TextBox6.Focus()
                Exit Sub
            End If
            ' Fişde Aynı Stok Yok
            If eyazdll4.ST_KART.SKART.S22_selo <> 0 Then
                'Lot No Girişi Zorunlu Ise
                Dim LOTGIR As New STOK_LOT_GIR(Nothing)
                LOTGIR.WindowState = FormWindowState.Normal
                LOTGIR.StartPosition = FormStartPosition.CenterScreen
                LOTGIR.LOT_Fis_Tur = 8 'STOK SAYIM 
                LOTGIR.LOT_Fis_Id = Val(TextBox3.Text)
                LOTGIR.L_Depo.Text = HL_LISTE1.T_TAdi
                LOTGIR.LOT_Depo = HL_LISTE1.T_TId
                LOTGIR.LOT_Fis_Sira = 1
                LOTGIR.LOT_Stok_Id = Val(TextBox6.Tag)
                LOTGIR.LOT_Stok_Kodu = TextBox6.Text
                LOTGIR.LOT_Stok_Adi = Label13.Text
                LOTGIR.LOT_Stok_Miktar = Val(Label14.Text)
                LOTGIR.LotKaydet = False
                LOTGIR.ShowDialog()
                If LOTGIR.DGV1.Rows.Count = 0 Then
                    LOTGIR.Dispose()
                    eyazdll4.MKUTU("Seri Lot Girişi Yapılmadan Satır Eklenemez", "T", "Uyarı")
                    Exit Sub
                End If
                If eyazdll4.NULA(LOTGIR.DGV1, 0, "a_lotno") = "" Then
                    LOTGIR.Dispose()
                    eyazdll4.MKUTU("Seri Lot Girişi Yapılmadan Satır Eklenemez", "T", "Uyarı")
                    Exit Sub
                End If
                ' Lots are joined and summed exactly as in the existing-line branch above.
                S_Giris = 0
                Dim i As Long
                For i = 0 To LOTGIR.DGV1.Rows.Count - 1
                    L_No = L_No & eyazdll4.NULA(LOTGIR.DGV1, i, "a_lotno")
                    L_Parti = L_Parti & eyazdll4.NULA(LOTGIR.DGV1, i, "a_partino")
                    L_Miktar = L_Miktar & eyazdll4.NULD(LOTGIR.DGV1, i, "a_giren")
                    S_Giris += eyazdll4.NULD(LOTGIR.DGV1, i, "a_giren")
                    L_Ack = L_Ack & eyazdll4.NULA(LOTGIR.DGV1, i, "a_ack")
                    If i <> LOTGIR.DGV1.Rows.Count - 1 Then
                        L_No = L_No + "|"
                        L_Parti = L_Parti + "|"
                        L_Miktar = L_Miktar + "|"
                        L_Ack = L_Ack + "|"
                    End If
                Next
                LOTGIR.Dispose()
            End If
            ' For a stock without lots, S_Giris still holds the TextBox7 value read on entry, so
            ' TextBox7 is written back unchanged before satir_hesapla.
            TextBox7.Text = S_Giris
            satir_hesapla()
            SORGU = ""
            SORGU = "SELECT MAX(a_sira) AS eb"
            SORGU = SORGU + " FROM " & eyazdll4.KUL.tper & "stsaydet"
            SORGU = SORGU + " WHERE(a_id = " & Val(TextBox3.Text) & ")"
            TBA = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
            sira = eyazdll4.NULN(TBA, 0, "eb") + 1
            SORGU = ""
            SORGU = "INSERT INTO " & eyazdll4.KUL.tper & "stsaydet"
            ' Values map as: a_mevcut from Label10, a_sayilan from TextBox18, a_miktar from
            ' Label14, a_mikdur the literal 'E', a_fiyat the price, a_tutar Label14 times price,
            ' a_kesin 0. Only creation fields are filled.
            SORGU = SORGU + " (a_id, a_sira, a_depo_id, a_stok_id, a_tarih, a_mevcut, a_sayilan, a_miktar, a_mikdur, a_fiyat, a_tutar, a_kesin,"
            SORGU = SORGU + " a_serilot, a_serilotmik, a_seriparti, a_seriack , a_cuser, a_cdate, a_ctime)"
            SORGU = SORGU + " VALUES ("
            SORGU = SORGU + " " & Val(TextBox3.Text) & ","
            SORGU = SORGU + " " & sira & ","
            SORGU = SORGU + " " & Val(HL_LISTE1.T_Kod.Tag) & ","
            SORGU = SORGU + " " & Val(TextBox6.Tag) & ","
            SORGU = SORGU + " N'" & eyazdll4.TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "',"
            SORGU = SORGU + " " & Val(Label10.Text) & ","
            SORGU = SORGU + " " & Val(TextBox18.Text) & ","
            SORGU = SORGU + " " & Val(Label14.Text) & ","
            SORGU = SORGU + " 'E',"
            SORGU = SORGU + " " & Val(eyazdll4.V_SIL(TextBox8.Text)) & ","
            ' This is the same product shown in Label15, for example 4 times 2.5 gives 10.
            SORGU = SORGU + " " & Val(Label14.Text) * Val(eyazdll4.V_SIL(TextBox8.Text)) & ","
            SORGU = SORGU + " 0,"
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(L_No) & "',"
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(L_Miktar) & "',"
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(L_Parti) & "',"
            SORGU = SORGU + " N'" & eyazdll4.TIRNAK(L_Ack) & "',"
            SORGU = SORGU + " " & Val(eyazdll4.KUL.KOD) & ","
            SORGU = SORGU + " N'" & eyazdll4.TTAR.TR2UK(eyazdll4.TTAR.TARIH) & "',"
            SORGU = SORGU + " N'" & Date.Now.ToShortTimeString & "'"
            SORGU = SORGU + " )"
            eyazdll4.SQL_KOS(SORGU, False)
            Detay_Yukle(Val(TextBox3.Text))
            TextBox6.Text = "" : TextBox6.Tag = "0" : Label13.Text = "" : Label10.Text = "" : TextBox7.Text = "" : TextBox18.Text = "" : Label14.Text = "" : TextBox8.Text = "" : Label15.Text = ""
            TextBox6.Focus()
            ' Handled is set only on this insert path; the earlier exits leave it as filtre_s set
            ' it.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F5 proposes MAX(a_id)+1 as the document number, for example 42 when the highest is 41.
    ''' Unlike Button6, it does this even when TextBox3 is disabled.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown
        Select Case e.KeyCode
            Case Keys.F5
                Dim SORGU As String = ""
                Dim TBA As New DataTable
                SORGU = ""
                SORGU = "SELECT MAX(a_id) AS EB"
                SORGU = SORGU + " FROM " & eyazdll4.KUL.tper & "stsaymas"
                TBA = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
                TextBox3.Text = Val(eyazdll4.NULN(TBA, 0, "EB")) + 1
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' While the document is unsaved, this button fills the next number and pads TextBox4 with
    ''' leading zeros to ten characters, so 42 becomes "0000000042".
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim SORGU As String = ""
        Dim TBA As New DataTable
        If TextBox3.Enabled = True Then
            SORGU = ""
            SORGU = "SELECT MAX(a_id) AS EB"
            SORGU = SORGU + " FROM " & eyazdll4.KUL.tper & "stsaymas"
            TBA = eyazdll4.SQL_TABLO(SORGU, "T", False, False, False)
            TextBox3.Text = Val(eyazdll4.NULN(TBA, 0, "EB")) + 1
            TextBox4.Text = StrDup(10 - TextBox3.Text.Length, "0") + TextBox3.Text
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' A disabled Ttextbox3 means the header has been saved; only then is the stock picker
        ' opened.
        If Ttextbox3.Enabled = False Then
            Dim STOKSEC As New STOK_Y
            STOKSEC.ShowDialog()
            ' Code and name are copied only when a stock was chosen, so cancelling the picker
            ' keeps the previous text.
            If STOKSEC.KOD <> "" Then
                TextBox6.Text = STOKSEC.KOD
                Label13.Text = STOKSEC.ADI
            End If
            STOKSEC.Dispose()
            TextBox6.Focus()
        Else
            eyazdll4.MKUTU("Evrak Kaydedilmeden Stok Kartı Eklenemez", "T", "Uyarı")
        End If
    End Sub

    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                ' F3 reuses Button9's handler only after the document is saved, so the not-saved
                ' warning appears only from the button.
                If Ttextbox3.Enabled <> True Then Button9_Click(sender, e)
        End Select
    End Sub

End Class

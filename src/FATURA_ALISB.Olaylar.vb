Imports eyaz
Imports eyaz.eyazdll4

' Handlers of the quick purchase invoice that the file lacked, written after its twin the quick
' purchase waybill (IRSALIYE_ALISB: Button7 saves, BFis_Kaydet approves or withdraws) on this
' form's line table (tablo, DG2) and its stkgmas/stkgdet pieces.
Partial Public Class FATURA_ALISB

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        belge_kaydet(0)
        TextBox7.Focus()
    End Sub

    Private Sub BFis_Kaydet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFis_Kaydet.Click
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "İşlem nosu boş olamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        ' A single row with no stock is the blank one SATIR_EKLE keeps for the next barcode.
        If tablo.Rows.Count = 0 OrElse (tablo.Rows.Count = 1 AndAlso Val(tablo.Rows(0)("sid") & "") = 0) Then
            SORU("Uyarı", "Boş belge kaydedilemez ve onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belge onaylanamaz.", "T")
            TextBox7.Focus()
            Exit Sub
        End If
        If Button7.Enabled = False Then
            If Onay_Silebilirmi(Me) = False Then
                TextBox7.Focus()
                Exit Sub
            End If
            belge_kaydet(0)
            belge_yansit(0)
            stok_yansit(0)
            BFis_Kaydet.Text = XL_ONAYLA
            Button7.Enabled = True
            GIZLE(True)
        Else
            If KUL.PRM_BelgeOnay = XL_Hayir Then
                SORU("Uyarı", "Kullanıcınızın Belge Onaylama Hakkı yok.", "T")
                Exit Sub
            End If
            If MaliDonemKontrolPrm = 1 AndAlso MaliDonemKontrol(TextBox5.Text) = False Then Exit Sub
            belge_kaydet(1)
            belge_yansit(1)
            stok_yansit(1)
            Button7.Enabled = False
            BFis_Kaydet.Text = XL_ONAYIPTAL
            GIZLE(False)
        End If
        TextBox1.Focus()
    End Sub

    ''' <summary>The "..." beside the customer code, which GIZLE enables with it: the customer picker.</summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim CAR As New CARI_Y
        CAR.ShowDialog()
        If CAR.KOD <> "" Then
            TextBox14.Text = CAR.KOD
            TextBox14_LostFocus(sender, e)
        End If
        CAR.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F3 Then Button2_Click(sender, e)
    End Sub

    Private Sub Kutu_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox14.GotFocus, TextBox14.Click, TextBox1.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    ''' <summary>F3 in the barcode box picks a stock from the stock list and adds it by its code.</summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        F_STOK.ShowDialog()
        If F_STOK.KOD = "" Then Exit Sub
        ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)
        TextBox1.Text = F_STOK.KOD
        TextBox1_KeyPress(sender, New KeyPressEventArgs(ChrW(13)))
    End Sub

    ''' <summary>
    ''' The cash box of the sale (KASA), which the user may change only with the cash-change
    ''' permission (the load enables TextBox22 and Button29 together): Button29 or F3 picks it,
    ''' a typed code is looked up when left.
    ''' </summary>
    Private Sub Button29_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button29.Click
        Dim YAR As New A_YARDIM
        YAR.YUKLE("KASA_Y")
        YAR.ShowDialog()
        If YAR.KOD <> "" Then
            TextBox22.Text = YAR.KOD
            KASA = CLng(Val(YAR.ID))
        End If
        YAR.Dispose()
        TextBox22.Focus()
    End Sub

    Private Sub TextBox22_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox22.KeyDown
        If e.KeyCode = Keys.F3 Then Button29_Click(sender, e)
    End Sub

    Private Sub TextBox22_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBox22.KeyPress
        If e.KeyChar = ChrW(13) Then e.Handled = True : TextBox1.Focus()
    End Sub

    Private Sub TextBox22_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox22.LostFocus
        If Trim(TextBox22.Text) = "" Then Exit Sub
        Dim ID As Long = CLng(Val(VT_BILGI(KUL.tfrm & "kasa", "a_kod", "a_id", TextBox22.Text)))
        If ID = 0 Then TextBox22.Text = "" Else KASA = ID
    End Sub

End Class

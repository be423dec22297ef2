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

End Class

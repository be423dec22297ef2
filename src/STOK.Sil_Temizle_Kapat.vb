' Handles the stock form's delete, clear and close buttons, resets DGV2 to an empty column set,
' and saves per-user settings when the form is disposed. A successful delete reuses the clear
' handler to reset the screen. Closing disposes the form, which fires the settings save.
Imports eyaz.eyazdll4

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        ' Val turns empty or non-numeric ID text into 0.
        If Stok_Sil(Val(K_ID.Text)) Then
            B_YENI_Click(sender, e)
        Else
            ' If the delete fails, the fields keep their contents and focus moves to TextBox2.
            TextBox2.Focus()
        End If
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        genel.U_YONET.CIKART("Stok Kartları")
        Me.Dispose()
    End Sub

    Private Sub B_YENI_Click(sender As Object, e As EventArgs) Handles B_YENI.Click
        ' The user is asked to confirm only when KKON already shows X_YENI_KAYIT; answering
        ' XL_Hayir leaves everything unchanged.
        If KKON.Text = X_YENI_KAYIT Then
            If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        End If
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        EKKON.Text = X_YENI_KAYIT : EKKON.ForeColor = Color.Green
        temizle()
        DGV5_Yukle()
        TextBox1.Focus()
    End Sub

    Public Sub DG2_BOSALT()
        Dim SQL_ As String = ""
        Dim TABLO As New DataTable

        SQL_ += " SELECT '' AS Tarih, '' AS Evrak_Adi, '' AS Evrak_No, '' AS Belge_No, "
        SQL_ += " '' AS Musteri_Kodu, '' AS Musteri_Adi, 0 AS Miktar, 0 AS Birim_Fiyat, "
        SQL_ += " 0 AS Tutar, 0 AS Iskonto_Orani, 0 AS Iskonto_Orani1, "
        SQL_ += " 0 AS Iskonto_Orani2, 0 As a_tur, 0 As a_id, 0 As a_hk6_sira, '' As a_deger"
        SQL_ += " FROM tbl_firma"
        ' The SELECT returns only constant columns, so DGV2 gets this column set; a row appears
        ' only for each tbl_firma row whose a_id is -1.
        SQL_ += " WHERE(a_id = -1)"

        TABLO = SQL_TABLO(SQL_, "ISLEM", False, False, False)
        DGV2.DataSource = TABLO

        Label56.Text = ""
    End Sub

    Private Sub STOK_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        Dim YT As New Kul_Param
        ' Both values are stored under the user code taken from KUL.KOD.
        YT.Ekle_Guncelle(Val(KUL.KOD), "SK_T1_Sira", "STOK", "", 0, TabAdi, "")
        YT.Ekle_Guncelle(Val(KUL.KOD), "SK_B1_Barkod", "STOK", TextBox42.Text, 0, 0, "")

    End Sub

End Class

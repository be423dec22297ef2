Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FListe
    Inherits System.Windows.Forms.Form

    ''' <summary>Bulunan fiyat listelerinin kolonları (DGV1); alanlar Button1 sorgusunun adlarıdır.</summary>
    Sub Grid1_Yukle()
        Dim FF As New Font("Arial", 8, FontStyle.Bold)
        Dim K() As Object = {"bos", " ", 10, True, "S", "S", 0, False, "a_id", "Id", 0, False, "a_kod", "Liste Kodu", 100, True, "a_adi", "Liste Adı", 200, True,
            "a_subeid", "Şube Id", 0, False, "Sube_Adi", "Şube", 120, True, "a_not", "Notlar", 150, True, "a_btarih", "Başlama", 110, True,
            "a_starih", "Bitiş", 110, True, "a_durum", "Durum", 60, True, "a_hgrp", "Cari Grubu", 100, True, "a_ak", "Açık / Kapalı", 60, True,
            "C_Kod", "Cari Kodu", 100, True, "C_Adi", "Cari Adı", 200, True}
        For I As Integer = 0 To K.Length - 1 Step 4
            DGV1.X_Kolon_Ekle("T", I \ 4, CStr(K(I + 1)), CStr(K(I)), CInt(K(I + 2)), 200, "", If(CStr(K(I)).EndsWith("tarih"), "dd.MM.yyyy HH:mm", ""), 0, True, CBool(K(I + 3)),
                              Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FF)
        Next
        DGV1.X_Tasarim_Yukle()
    End Sub

    ''' <summary>Yeni liste için kart alanlarını boşaltır: tarihler bugün (günün başı / sonu), şube kullanıcının şubesi, liste aktif.</summary>
    Sub TEMIZLE()
        TextBox4.Text = "" : TextBox1.Text = "" : TextBox2.Text = "" : TextBox5.Text = ""
        TbTarih3.TextBox1.Text = TTAR.TARIH : TbTarih4.TextBox1.Text = TTAR.TARIH
        TbSaat1.TextBox1.Text = "00:00:00" : TbSaat2.TextBox1.Text = "23:59:59"
        If ComboBox4.Items.Count > 0 Then ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        ComboBox6.SelectedValue = KUL.ID_SUBE
        CARI.T_Kod.Text = "" : CARI.T_Kod.Tag = "" : CARI.T_Adi.Text = ""
        XGrid1.DataSource = Nothing
    End Sub

End Class

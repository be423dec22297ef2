Imports eyaz
Imports eyaz.eyazdll4

' The stock card's buttons and boxes, working as the forms that do
' the same job: the stock report's card list (rapor_stok, r_stokkart.frx), the price list
' (STOK_FIYAT), the label print (Barkod_Bas), the group lists (STOK_GRUP6) and the card's own
' handlers in STOK.Kart_Bul_Doldur.
Partial Public Class STOK

    ''' <summary>"Rapor": the card on screen as the stock report's card list shows it (r_stokkart.frx).</summary>
    Private Sub B_RAPOR_Click(sender As Object, e As EventArgs) Handles B_RAPOR.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce stok kartını kaydediniz.", "T") : Exit Sub
        Dim VERI As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod, a_adi, a_aadi, a_tur, a_birim, a_barkod, a_grup1, a_grup2, a_grup3, a_grup4, a_grup5, a_grup6," &
            " a_afiyat, a_sfiyat, a_alkdvor, a_sakdvor, a_akpas, a_kalan FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", CLng(Val(K_ID.Text)))
        VERI.TableName = "VERI"
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = "r_stokkart.frx" : F.R_VERI = VERI : F.R_SQL = ""
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>"Liste": the price list (STOK_FIYAT) of the card on screen.</summary>
    Private Sub B_LISTE_Click(sender As Object, e As EventArgs) Handles B_LISTE.Click
        Dim F As New STOK_FIYAT
        F.MdiParent = genel.F_ANA
        F.Show()
        F.TextBox1.Text = TextBox1.Text
        F.Listele()
    End Sub

    ''' <summary>"Barkod Basım": TextBox45 labels of the card (Barkod_Bas), of the user's warehouse.</summary>
    Private Sub B_BARKOD_BAS_Click(sender As Object, e As EventArgs) Handles B_BARKOD_BAS.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce stok kartını kaydediniz.", "T") : Exit Sub
        If Val(TextBox45.Text) <= 0 Then SORU("Uyarı", "Barkod basım adedi giriniz.", "T") : TextBox45.Focus() : Exit Sub
        Dim Br_Bas As New Barkod_Bas
        Br_Bas.Ekle(CLng(Val(K_ID.Text)), CLng(Val(TextBox45.Text)), 0, 0, 0, CInt(KUL.ID_DEPO))
        Br_Bas.Yazdir()
    End Sub

    ''' <summary>"Grup7": a name from the group 7 list (stokgrup7) into Txt_Grup7, as the price update picks groups 5 and 6.</summary>
    Private Sub Btn_Grup7_Click(sender As Object, e As EventArgs) Handles Btn_Grup7.Click
        Dim frm As New STOK_GRUP6
        frm.HangiForm = "StokGrup7"
        frm.KOD = ""
        frm.ShowDialog()
        If frm.KOD <> "" Then Txt_Grup7.Text = frm.KOD
        frm.Dispose()
        Txt_Grup7.Focus()
    End Sub

    '---------------------------------------------------------------- additional barcodes

    ''' <summary>A double click on an additional barcode removes it, as Button32 does (it asks first).</summary>
    Private Sub DG3_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DG3.XGrid_DoubleClick
        Button32_Click(sender, e)
    End Sub

    ''' <summary>F5 in the additional barcode box makes a new barcode of the card's barcode type, as the card's other barcode boxes do.</summary>
    Private Sub TextBox64_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox64.KeyDown
        If e.KeyCode <> Keys.F5 Then Exit Sub
        TextBox64.Text = BARKOD_URET(If(C_BARKOD.Text = "", "EAN13", C_BARKOD.Text))
    End Sub

    Private Sub TextBox64_GotFocus(sender As Object, e As EventArgs) Handles TextBox64.GotFocus, TextBox64.Click
        TextBox64.SelectAll()
    End Sub

    Private Sub TextBox64_LostFocus(sender As Object, e As EventArgs) Handles TextBox64.LostFocus
        TextBox64.Text = TextBox64.Text.Replace("'", "´")
    End Sub

    '---------------------------------------------------------------- boxes

    ''' <summary>The quantities panel names its units after the card's main, 1st and 2nd units.</summary>
    Private Sub Birim_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged
        LBL_AnaBrm.Text = TextBox3.Text
        LBL_1Brm.Text = TextBox6.Text
        LBL_2Brm.Text = TextBox7.Text
    End Sub

    ''' <summary>The movement dates: date keys (F5 today), and a typed date is made whole when left.</summary>
    Private Sub Hareket_Tarih_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox61.KeyDown, TextBox62.KeyDown
        KeyDown_DATE(CType(sender, TextBox), e)
    End Sub

    Private Sub Hareket_Tarih_LostFocus(sender As Object, e As EventArgs) Handles TextBox61.LostFocus, TextBox62.LostFocus
        Dim T As TextBox = CType(sender, TextBox)
        T.Text = tarih_mi(T)
    End Sub

    ''' <summary>A customer code typed over is no longer the one looked up: its id (and the order list's name) clear until it is left.</summary>
    Private Sub Cari_TextChanged(sender As Object, e As EventArgs) Handles TextBox63.TextChanged, Txt_SipCari.TextChanged
        Dim T As TextBox = CType(sender, TextBox)
        If Not T.Focused Then Exit Sub
        T.Tag = 0
        If T Is Txt_SipCari Then Lbl_SipCari.Text = ""
    End Sub

    ''' <summary>The number boxes of the extra prices take what their sibling number boxes take; Enter moves on.</summary>
    Private Sub Tsayi_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Tsayi9.xEYAZ_KeyPress, Tsayi10.xEYAZ_KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TNsayi_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TNsayi8.xEYAZ_KeyDown, TNsayi9.xEYAZ_KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>A card that uses colours (a_kulrenk) has its colour list (Panel5, XGrid1) open for editing; the others do not.</summary>
    Private Sub CheckBox13_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox13.CheckedChanged
        Panel5.Enabled = CheckBox13.Checked
    End Sub

    '---------------------------------------------------------------- more ledger accounts

    ''' <summary>
    ''' The "..." buttons of the ledger accounts that sit outside the accounting tab, each in the
    ''' panel of its box: TabPage13 (TextBox78, TextBox80), the group 7 panel (TextBox90,
    ''' TextBox91) and Panel12 (TextBox93); each opens the chart of accounts as the box's F3 does.
    ''' </summary>
    Private Sub Hesap_Button2_Click(sender As Object, e As EventArgs) Handles SimpleButton15.Click, SimpleButton16.Click, SimpleButton27.Click, SimpleButton28.Click, Button41.Click
        Dim BUTONLAR As Object() = {SimpleButton15, SimpleButton16, SimpleButton27, SimpleButton28, Button41}
        Dim KUTULAR As TextBox() = {TextBox78, TextBox80, TextBox90, TextBox91, TextBox93}
        Hesap_Sec(KUTULAR(Array.IndexOf(BUTONLAR, sender)))
    End Sub

    '---------------------------------------------------------------- picture and alternatives

    ''' <summary>A double click on the card's picture chooses its file (a_bresim, TextBox66).</summary>
    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Dim DLG As New OpenFileDialog With {.Filter = "Resim Dosyaları (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Tüm Dosyalar (*.*)|*.*"}
        Dim YOL As String = CurDir()
        If DLG.ShowDialog() = DialogResult.OK Then TextBox66.Text = DLG.FileName
        ChDir(YOL)
    End Sub

    ''' <summary>The picture shows the file named in TextBox66, when there is one.</summary>
    Private Sub TextBox66_TextChanged(sender As Object, e As EventArgs) Handles TextBox66.TextChanged
        If TextBox66.Text <> "" AndAlso IO.File.Exists(TextBox66.Text) Then
            PictureBox2.ImageLocation = TextBox66.Text
        Else
            PictureBox2.Image = Nothing
            PictureBox2.ImageLocation = Nothing
        End If
    End Sub

    ''' <summary>The alternatives of the card (Alternatifstok, DGV5): Button24 adds a stock chosen from the list, Button23 removes the chosen one, LinkLabel2 lists them again.</summary>
    Private Sub Button24_Click(sender As Object, e As EventArgs) Handles Button24.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce stok kartını kaydediniz.", "T") : Exit Sub
        F_STOK.ShowDialog()
        If F_STOK.KOD = "" Then Exit Sub
        Dim AL As Long = CLng(Val(VT_BILGI(KUL.tfrm & "stok", "a_kod", "a_id", F_STOK.KOD)))
        If AL = 0 OrElse AL = CLng(Val(K_ID.Text)) Then Exit Sub
        If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stokid FROM " & KUL.tfrm & "Alternatifstok WHERE a_stokid = @SID AND a_stokal = @AL", "@SID", CLng(Val(K_ID.Text)), "@AL", AL).Rows.Count = 0 Then
            Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "Alternatifstok (a_stokid, a_stokal) VALUES (@SID, @AL)", "@SID", CLng(Val(K_ID.Text)), "@AL", AL)
        End If
        DGV5_Yukle()
    End Sub

    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        If DGV5.RowCount = 0 Then Exit Sub
        Dim S As Integer = DGV5.X_Secili_Satir
        If SORU("Uyarı", DGV5.X_NULA(S, "a_kod") & " alternatiflerden çıkarılsın mı?", "HE") = XL_Hayir Then Exit Sub
        Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "Alternatifstok WHERE a_stokid = @SID AND a_stokal = @AL", "@SID", CLng(Val(K_ID.Text)), "@AL", CLng(DGV5.X_NULN(S, "a_stokal")))
        DGV5_Yukle()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        DGV5_Yukle()
    End Sub

    ''' <summary>The e-commerce picture that Button29 sends with the card (ERESIM): the "..." before it chooses the file and PictureBox4 shows it.</summary>
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        Dim DLG As New OpenFileDialog With {.Filter = "Resim Dosyaları (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Tüm Dosyalar (*.*)|*.*"}
        Dim YOL As String = CurDir()
        If DLG.ShowDialog() = DialogResult.OK Then
            ERESIM.Text = DLG.FileName
            PictureBox4.ImageLocation = DLG.FileName
        End If
        ChDir(YOL)
    End Sub

    '---------------------------------------------------------------- sizes, shapes, attributes, files

    ''' <summary>
    ''' The size set (Stok_Beden) and the shape set (Stok_Kavala) of a card that uses them (CheckBox14
    ''' a_kulbeden, CheckBox15 a_kulkavala): SimpleButton8 and SimpleButton7 beside their ids (Label74,
    ''' Label75) pick one from the definition list opened for picking (B_SEC), which saving writes.
    ''' </summary>
    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Dim F As New Stok_Beden
        F.B_SEC.Enabled = True
        F.ShowDialog()
        If F.Tag & "" = "1" AndAlso F.XGrid1.RowCount > 0 Then
            Label74.Tag = F.XGrid1.X_NULN(F.XGrid1.X_Secili_Satir, "a_id")
            Label61.Text = F.XGrid1.X_NULA(F.XGrid1.X_Secili_Satir, "ADI")
        End If
        F.Dispose()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        Dim F As New Stok_Kavala
        F.B_SEC.Enabled = True
        F.ShowDialog()
        If F.Tag & "" = "1" AndAlso F.XGrid1.RowCount > 0 Then
            Label75.Tag = F.XGrid1.X_NULN(F.XGrid1.X_Secili_Satir, "a_id")
            Label62.Text = F.XGrid1.X_NULA(F.XGrid1.X_Secili_Satir, "ADI")
        End If
        F.Dispose()
    End Sub

    Private Sub CheckBox14_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox14.CheckedChanged
        SimpleButton8.Enabled = CheckBox14.Checked
    End Sub

    Private Sub CheckBox15_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox15.CheckedChanged
        SimpleButton7.Enabled = CheckBox15.Checked
    End Sub

    ''' <summary>SimpleButton30 beside "Öz Nitelik" (Label149, TextBox92): the card's attributes (STOK_Oznitelik, handed the card's id in L_STOK.Tag).</summary>
    Private Sub SimpleButton30_Click(sender As Object, e As EventArgs) Handles SimpleButton30.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce stok kartını kaydediniz.", "T") : Exit Sub
        Dim F As New STOK_Oznitelik
        F.L_STOK.Tag = Val(K_ID.Text)
        F.L_STOK.Text = TextBox1.Text & " - " & TextBox2.Text
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>The "..." beside the label design file (TextBox42), the small and the big picture (TextBox65, TextBox66) choose their file.</summary>
    Private Sub Dosya_Button_Click(sender As Object, e As EventArgs) Handles Button10.Click, Button33.Click, Button34.Click
        Dim T As TextBox = If(sender Is Button10, TextBox42, If(sender Is Button33, TextBox65, TextBox66))
        Dim DLG As New OpenFileDialog
        DLG.Filter = If(sender Is Button10, "Rapor Dosyaları (*.frx)|*.frx|Tüm Dosyalar (*.*)|*.*",
                        "Resim Dosyaları (*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif|Tüm Dosyalar (*.*)|*.*")
        Dim YOL As String = CurDir()
        If DLG.ShowDialog() = DialogResult.OK Then T.Text = DLG.FileName
        ChDir(YOL)
        T.Focus()
    End Sub

    ''' <summary>Back on the card's first page the code box has the focus, as on the customer and cash cards.</summary>
    Private Sub STOK_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If TabControl1.SelectedTabPageIndex = 0 Then TextBox1.Focus()
    End Sub

    ''' <summary>A click on the code's caption (L_Kod): the card's names in the other languages (Stok_adlari, handed the card's code, name and id in TextBox1.Tag).</summary>
    Private Sub L_Kod_Click(sender As Object, e As EventArgs) Handles L_Kod.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Önce stok kartını kaydediniz.", "T") : Exit Sub
        Dim F As New Stok_adlari
        F.TextBox1.Text = TextBox1.Text
        F.TextBox1.Tag = Val(K_ID.Text)
        F.TextBox2.Text = TextBox2.Text
        F.ShowDialog()
        F.Dispose()
    End Sub

End Class

Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_sip

    ''' <summary>Cari hesap türü seçimi (TextBox20, listede C.a_htur süzgeci), rapor_cari'deki gibi CARIHT ile.</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim FRM As New CARIHT
        FRM.KOD = ""
        FRM.ShowDialog()
        If FRM.KOD <> "" Then TextBox20.Text = FRM.KOD
        FRM.Dispose()
        TextBox20.Focus()
    End Sub

    ''' <summary>Cari hesap grubu seçimi (TextBox21, C.a_hgrp süzgeci), CARIHG ile.</summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim FRM As New CARIHG
        FRM.KOD = ""
        FRM.ShowDialog()
        If FRM.KOD <> "" Then TextBox21.Text = FRM.KOD
        FRM.Dispose()
        TextBox21.Focus()
    End Sub

    Private Sub TextBox20_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.F3 Then Button5_Click(sender, e)
    End Sub

    Private Sub TextBox21_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.F3 Then Button6_Click(sender, e)
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox20.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox21.Focus() : e.Handled = True
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox21.KeyPress
        If e.KeyChar = ChrW(13) Then Button1.Focus() : e.Handled = True
    End Sub

    ''' <summary>Stok kodu aralığının sonu (TextBox1 - TextBox12): F3 stok listesi (STOK_Y).</summary>
    Private Sub TextBox12_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        Dim XFRM As New STOK_Y
        XFRM.ShowDialog()
        If XFRM.KOD <> "" Then TextBox12.Text = XFRM.KOD
        XFRM.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox12.KeyPress
        If e.KeyChar = ChrW(13) Then TextBox3.Focus() : e.Handled = True
    End Sub

    ''' <summary>Aralığın sonu boş bırakılırsa başı ile aynı stok alınır (Button1 ikisi de doluyken süzer).</summary>
    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        If TextBox12.Text.Trim = "" Then TextBox12.Text = TextBox1.Text
    End Sub

    ''' <summary>Stok grubu süzgeci (Button1: CheckBox2 işaretliyse SGruplar1 grupları) yalnız işaretliyken seçilir.</summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        SGruplar1.Enabled = CheckBox2.Checked
    End Sub

    ''' <summary>Sipariş alt türü süzgeci (Button1: CheckBox3 işaretliyse ComboBox10) yalnız işaretliyken seçilir.</summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        ComboBox10.Enabled = CheckBox3.Checked
    End Sub
    ''' <summary>Cari kodu (TextBox5): F3 cari listesi açar; kutu bırakılınca carinin adı TextBox4'e, id'si TextBox4.Tag'e gelir (Button1'in D.a_cari_id süzgeci).</summary>
    Private Sub TextBox5_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode <> Keys.F3 Then Exit Sub
        Dim YAR As New CARI_Y
        YAR.ShowDialog()
        If YAR.KOD <> "" Then TextBox5.Text = YAR.KOD : TextBox5_LostFocus(sender, e)
        YAR.Dispose()
        TextBox5.Focus()
    End Sub

    Private Sub TextBox5_LostFocus(sender As Object, e As EventArgs) Handles TextBox5.LostFocus
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox5.Text))
        TextBox4.Tag = NULN(DT, 0, "a_id")
        TextBox4.Text = NULA(DT, 0, "a_adi")
    End Sub
End Class

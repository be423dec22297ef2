' A currency-conversion dialog. doviz_kodlari loads currencies from tbl_doviz into ComboBox4.
' Picking a currency, or clicking Button1, looks up that currency's a_spsatis rate in tbl_dovkur
' for the date in KURTARIHI and writes it to TextBox16. It then sets FIYAT to TextBox15 times that
' rate. Enter moves focus from ComboBox4 to TextBox15, TextBox16, FIYAT and then Button16, and
' leaving TextBox15 or TextBox16 recomputes FIYAT; both buttons only hide the form, and Button17
' empties FIYAT first.
Imports eyaz

Public Class doviz_bil
    ''' <summary>
    ''' Clears and refills ComboBox4 ordered by a_id, with a_id as the value and a_adi as the shown
    ''' text; SelectedValue is later read as the currency id.
    ''' </summary>
    Sub doviz_kodlari()
        Dim veri As New DataTable
        ComboBox4.Items.Clear()
        Dim metin As String = ""
        metin = ""
        metin = "SELECT a_id, a_kod, a_adi"
        metin = metin & " FROM tbl_doviz"
        metin = metin & " ORDER BY a_id"
        veri = eyazdll4.SQL_TABLO(metin, "T", False, False, False)
        eyazdll4.LCD_doldur(veri, "a_id", "a_adi", ComboBox4)
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        FIYAT.Text = ""
        Me.Visible = False
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Me.Visible = False
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Dim veri As New DataTable
        Dim metin As String = ""
        metin = ""
        metin = "SELECT a_did, a_tarih, a_spsatis"
        metin = metin & " FROM tbl_dovkur"
        ' Val turns an empty SelectedValue into 0, and KURTARIHI is passed through TTAR.TR2UK
        ' before being compared with a_tarih.
        metin = metin & " WHERE a_did = " & Val(ComboBox4.SelectedValue) & " AND a_tarih = N'" & eyazdll4.TTAR.TR2UK(KURTARIHI.Text) & "'"
        veri = eyazdll4.SQL_TABLO(metin)
        ' If no rate exists for that currency and date, TextBox16 and FIYAT keep whatever they
        ' held before.
        If veri.Rows.Count > 0 Then
            TextBox16.Text = eyazdll4.NULD(veri, 0, "a_spsatis")
            ' For example, TextBox15 "100" and rate "32.5" give FIYAT "3250".
            FIYAT.Text = Val(eyazdll4.V_SIL(TextBox15.Text)) * Val(eyazdll4.V_SIL(TextBox16.Text))
        End If

    End Sub

    Private Sub ComboBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox15.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged

    End Sub
    Private Sub TextBox15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        If e.KeyChar = Chr(13) Then
            TextBox16.Focus()
            e.Handled = True
        End If
        ' Enter has already been handled above; any other key that filtre_s rejects is cancelled
        ' and never reaches the box.
        If eyazdll4.filtre_s(TextBox15, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.F6 Then
            ' F6 turns a total typed into TextBox16 into a per-unit rate, e.g. 3250 / 100 = 32.5;
            ' with TextBox15 empty or zero the Double division gives a non-numeric result such as
            ' Infinity.
            TextBox16.Text = Val(TextBox16.Text) / Val(TextBox15.Text)
        End If
    End Sub
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged

    End Sub
    Private Sub TextBox16_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        If e.KeyChar = Chr(13) Then
            FIYAT.Focus()
            e.Handled = True
        End If
        If eyazdll4.filtre_s(TextBox16, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub FIYAT_TextChanged(sender As Object, e As EventArgs) Handles FIYAT.TextChanged
    End Sub
    Private Sub FIYAT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FIYAT.KeyPress
        If e.KeyChar = Chr(13) Then
            Button16.Focus()
            e.Handled = True
        End If
        If eyazdll4.filtre_s(FIYAT, e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    Private Sub doviz_bil_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub TextBox15_GotFocus(sender As Object, e As EventArgs) Handles TextBox15.GotFocus
        ' The text is passed through V_SIL on entry, the same call the FIYAT calculations apply to
        ' these fields.
        TextBox15.Text = eyazdll4.V_SIL(TextBox15.Text)
    End Sub
    Private Sub TextBox16_GotFocus(sender As Object, e As EventArgs) Handles TextBox16.GotFocus
        TextBox16.Text = eyazdll4.V_SIL(TextBox16.Text)
    End Sub
    Private Sub FIYAT_GotFocus(sender As Object, e As EventArgs) Handles FIYAT.GotFocus
        FIYAT.Text = eyazdll4.V_SIL(FIYAT.Text)
    End Sub
    Private Sub TextBox15_LostFocus(sender As Object, e As EventArgs) Handles TextBox15.LostFocus
        ' Recomputing on leaving either field keeps FIYAT in step with values typed by hand, not
        ' only with looked-up rates.
        FIYAT.Text = Val(eyazdll4.V_SIL(TextBox15.Text)) * Val(eyazdll4.V_SIL(TextBox16.Text))
    End Sub
    Private Sub TextBox16_LostFocus(sender As Object, e As EventArgs) Handles TextBox16.LostFocus
        FIYAT.Text = Val(eyazdll4.V_SIL(TextBox15.Text)) * Val(eyazdll4.V_SIL(TextBox16.Text))
    End Sub
    Private Sub FIYAT_LostFocus(sender As Object, e As EventArgs) Handles FIYAT.LostFocus
    End Sub

    ''' <summary>
    ''' Repeats the rate lookup without changing the selection, so a new KURTARIHI date can be
    ''' applied to the currency already chosen.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim veri As New DataTable
        Dim metin As String = ""
        Dim oid As Int64 = 0
        oid = CLng(Val(ComboBox4.SelectedValue))
        metin = ""
        metin = "SELECT a_tarih, a_did, a_spsatis"
        metin = metin & " FROM tbl_dovkur"
        metin = metin & " WHERE (a_tarih = N'" & eyazdll4.TTAR.TR2UK(KURTARIHI.Text) & "') AND (a_did = " & oid & ")"
        veri = eyazdll4.SQL_TABLO(metin, "T", False, False, False)
        If veri.Rows.Count > 0 Then
            TextBox16.Text = eyazdll4.NULD(veri, 0, "a_spsatis")
            FIYAT.Text = Val(eyazdll4.V_SIL(TextBox15.Text)) * Val(eyazdll4.V_SIL(TextBox16.Text))
        End If
    End Sub

End Class

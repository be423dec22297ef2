' Menu and link handlers of the main MDI form that open child forms. Most create a form, make this
' form its MdiParent and show it. The IRSALIYE_ALISB handler first reads the current user's
' a_depoid from tbl_user and hands it to the form, stopping with a warning when none is set. The
' A_YETKI dialog opens only for user code 1.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class Ana
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem256_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem256.Click
        Dim dt2 As New DataTable
        Dim sorgu As String
        sorgu = ""
        sorgu = "SELECT a_id, a_depoid, a_kasaid, a_bankaid"
        sorgu = sorgu & " FROM tbl_user "
        ' The query returns the tbl_user row whose a_id equals KUL.KOD; only a_depoid is used
        ' afterwards.
        sorgu = sorgu & " WHERE(a_id = " & KUL.KOD & ")"
        dt2 = SQL_TABLO(sorgu, "T", False, False, False)
        ' A depot id of zero ends the handler with a warning, so the form never opens without a
        ' depot.
        If NULN(dt2, 0, "a_depoid") = 0 Then
            SORU("Dikkat!!!", "Kulanıcının Depo Tanımı Yapılmamıştır Lütfen Önce Depo Tanıtınız!!!", "T") : Exit Sub

        End If
        Dim DEPOID As Long : DEPOID = NULN(dt2, 0, "a_depoid")
        Dim EYA As New IRSALIYE_ALISB
        EYA.MdiParent = Me
        ' DEPO is set before Show, so it is already assigned when the form's Load runs.
        EYA.DEPO = DEPOID

        Try
            EYA.Show()
        Catch ex As Exception
            SORU("Hata : ", ex.ToString(), "T")

        End Try

        ' This sits outside the Try, so it runs even when Show threw and the error was shown.
        EYA.TextBox1.Focus()
    End Sub

    Private Sub MenuItem257_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem257.Click
        Dim Formum As New Ajanda
        Formum.Tag = "0" 'Kontrol Edebilmek için birşeyler ekleyelim
        Formum.MdiParent = Me
        Formum.Show()
        Formum.WindowState = FormWindowState.Maximized
        Formum.BringToFront()
    End Sub

    Private Sub ToolTip1_Popup(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ToolTip1.Popup

    End Sub

    Private Sub LinkLabel35_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel35.LinkClicked

        ' Val turns KUL.KOD into a number, so only code 1 opens the dialog, which blocks until
        ' closed.
        If Val(KUL.KOD) = 1 Then
            Dim KayitF As New A_YETKI
            KayitF.ShowDialog()
        Else
            SORU("Uyarı", "Sadece Yetkili Kullanıcı (1) Girebilir.", "T")
        End If
        ' This runs after either branch whenever CheckBox1 is ticked, calling the close handler
        ' with new empty event arguments.
        If CheckBox1.Checked = True Then
            PB_KAPA_Click(sender, New System.EventArgs)
        End If
    End Sub

    Private Sub MenuItem258_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem258.Click
        Dim FC As New Fatura_Cevir
        FC.MdiParent = Me
        FC.Show()

    End Sub

    Private Sub MenuItem260_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem260.Click
        Dim Formum As New DEPISTEK
        Formum.MdiParent = Me
        Formum.Show()
    End Sub

    Private Sub MenuItem261_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem261.Click
        Dim Formum As New DEPISTEK_ONAY
        Formum.MdiParent = Me
        Formum.Show()
    End Sub

End Class

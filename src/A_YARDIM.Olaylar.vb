' A pick-list form that shows records in a grid and returns the chosen row's code, name and id
' through the KOD, ADI and ID fields. Enter moves focus from ComboBox1 to ComboBox4 to TextBox1,
' then runs the search and jumps to the grid when it has rows. Enter or a double-click there
' selects the row. Selecting or cancelling hides the form rather than closing it, so the calling
' code can still read the three fields afterwards. XEKLE opens an add dialog chosen by KEY once a
' permission check passes.
Imports eyaz.eyazdll4

Partial Public Class A_YARDIM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets all three results before reading, so an empty grid or a failed read leaves a blank
    ''' code and name and a zero id instead of an earlier pick.
    ''' </summary>
    Sub SEC_TIK()
        KOD = ""
        ADI = ""
        ID = 0
        ' An empty grid exits with the cleared values and the form still visible.
        If DGV1.Rows.Count = 0 Then Exit Sub
        ' If there is no current cell, reading RowIndex throws, and the catch shows the warning
        ' and keeps the form open.
        Try
            KOD = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_kod")
            ADI = DGV1.X_NULA(DGV1.CurrentCell.RowIndex, "a_adi")
            ID = DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_id")
        Catch ex As Exception
            SORU("Uyarı", "Seçilmek istenilen kayıt belirtilmemiş.", "T") : Exit Sub
        End Try
        ' Only a successful read hides the form, which returns control to the caller with the
        ' fields filled.
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' The cancel path clears the fields just as SEC_TIK does, so the caller sees an empty code and
    ''' ID 0.
    ''' </summary>
    Private Sub XCIK_Click(sender As Object, e As EventArgs) Handles XCIK.Click
        KOD = ""
        ADI = ""
        ID = 0
        Me.Visible = False
    End Sub
    Private Sub XSEC_Click(sender As Object, e As EventArgs) Handles XSEC.Click
        SEC_TIK()
    End Sub
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                XCIK_Click(sender, e)
            Case Else
        End Select
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Character 13 is Enter. Marking it handled keeps the key from being processed further by
        ' the text box.
        If e.KeyChar = System.Convert.ToChar(13) Then
            e.Handled = True
            XBUL_Click(sender, e)
            ' Focus moves to the grid only when the search returned rows, so a second Enter
            ' selects a row.
            If DGV1.Rows.Count <> 0 Then DGV1.Focus() : DGV1.GridView1.Focus()
        End If
    End Sub
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Enter steps focus to the next filter instead of acting on the combo box.
        If e.KeyChar = System.Convert.ToChar(13) Then
            e.Handled = True
            ComboBox4.Focus()
        End If
    End Sub
    Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = System.Convert.ToChar(13) Then
            e.Handled = True
            TextBox1.Focus()
        End If
    End Sub
    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        SEC_TIK()
    End Sub
    ''' <summary>
    ''' In the grid, Escape goes back to the search box without cancelling, and Enter selects the
    ''' current row.
    ''' </summary>
    Private Sub DGV1_XGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                e.Handled = True
                TextBox1.Focus()
            Case Keys.Enter
                e.Handled = True
                XSEC_Click(sender, e)
            Case Else

        End Select
    End Sub
    Private Sub A_YARDIM_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
    End Sub
    Private Sub A_YARDIM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only a parameter value of "1" checks the box; any other value unchecks it.
        If Parametre(-1, "021") = "1" Then CheckBox1.Checked = True Else CheckBox1.Checked = False
    End Sub
    ''' <summary>
    ''' Only the BANKA, KASA, AMBAR, SUBE, PERSONEL, KULLANICI and POSTAKODU keys open a dialog;
    ''' every other listed key does nothing. Each of these branches passes a menu item name and the
    ''' numeric value of the user code to the permission check, and a refusal exits without a
    ''' message.
    ''' </summary>
    Private Sub XEKLE_Click(sender As Object, e As EventArgs) Handles XEKLE.Click
        Select Case KEY
            Case "PuantajGrup_Y"
            Case "BANKA_Y"
                If Menuye_Yetkili_mi("MenuItem5", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New BANKA : YENI.ShowDialog()
            Case "KASA_Y"
                If Menuye_Yetkili_mi("MenuItem7", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New KASA : YENI.ShowDialog()
            Case "AGAC_Y"
            Case "AMBAR_Y"
                If Menuye_Yetkili_mi("MenuItem29", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New AMBAR : YENI.ShowDialog()
            Case "AVUKAT_Y"
            Case "Birim_Y"
            Case "Departman_Y"
            Case "SUBE_Y"
                If Menuye_Yetkili_mi("MenuItem222", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New SUBE : YENI.ShowDialog()
            Case "DOVIZ_Y"
            Case "FATURATUR_Y"
            Case "FIRMA_Y"
            Case "FLISTE_Y"
            Case "HAREKETTUR_Y"
            Case "ID_DEPAR_Y"
            Case "idsinif_Y"
            Case "KARTOTEKS_Y"
            Case "ODEMEPL_Y"
            Case "HPLAN_Y"
            Case "PERSONEL_Y"
                If Menuye_Yetkili_mi("MenuItem32", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New PERSONEL() : YENI.ShowDialog()
            Case "KULLANICI_Y"
                If Menuye_Yetkili_mi("MenuItem48", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New KULLANICI : YENI.ShowDialog()
            Case "ODETUR_Y"
            Case "OTV_Y"
            Case "TEK_DURUM_Y"
            Case "TEK_OZEL_Y"
            Case "ULKE_Y"
            Case "YAYIN_EVI_Y"
            Case "YAZAR_Y"
            Case "MAS_MER_Y"
            Case "OZELGUN_Y"
            Case "PSABLON_Y"
            Case "STOKTUR_Y"
            Case "STOKTUR1_Y"
            Case "STOKTUR2_Y"
            Case "STOKTUR3_Y"
            Case "POSTAKODU_Y"
                If Menuye_Yetkili_mi("MenuItem264", Val(eyaz.eyazdll4.KUL.KOD)) = False Then Exit Sub
                Dim YENI As New POSTAKODU() : YENI.ShowDialog()
            Case "Meslek_Y"
            Case "Bölüm_Y"
            Case "Görev_Y"


        End Select

    End Sub
    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load

    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class

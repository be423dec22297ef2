' Opens a new purchase or sales invoice or waybill form inside the main MDI window, already set up
' for a given account, document type and the user's warehouse. Each function shows its form, picks
' the document type in both CbMs1 and ComboBox2, and runs Button3_Click and Button10_Click with
' the caller's sender and e. It then fills the account code (TextBox19) and warehouse code
' (TextBox12) and runs their LostFocus handlers so the form reacts as if a user had typed them.
' Focus ends on TextBox9.
Imports eyaz.eyazdll4

Public Class KARTAEKLE
    ''' <summary>
    ''' The caller's TUR is turned into a type code: 1 becomes 54, 2 becomes 17, and 18, 21, 22, 71
    ''' and 88 are used as they are. Any other TUR leaves both type selectors as Show left them.
    ''' </summary>
    Function AL_FATURA_EKLE(ByVal CID As Double, ByVal TUR As Byte, ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim i As Integer = 0
        Dim AL_SEC As Integer = 0
        Dim IAde_SEC As Integer = 0
        Dim IAra_SEC As Integer = 0
        Dim DS_SEC As Integer = 0
        Dim ARAS_SEC As Integer = 0
        Dim RP_SEC As Integer = 0
        Dim IKHS_SEC As Integer = 0
        U_YONET.EKLE("Alış Faturası")
        Dim EKLE_BELGE1 As New FATURA_AL
        EKLE_BELGE1.MdiParent = F_ANA
        ' The form is shown before ComboBox2 is read, because the loop below needs its items to be
        ' loaded already.
        EKLE_BELGE1.Show()

        ' The second column of each item is compared with each code. If several items match a
        ' code, the last index wins. If no item matches, the index stays 0 and the first item gets
        ' selected.
        For i = 0 To EKLE_BELGE1.ComboBox2.Items.Count - 1
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 54 Then AL_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 17 Then IAde_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 18 Then IAra_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 21 Then ARAS_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 22 Then DS_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 88 Then IKHS_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 71 Then RP_SEC = i
        Next

        ' Example: TUR = 2 clears CbMs1, marks code 17 in it, and selects the ComboBox2 item whose
        ' second column is 17.
        If TUR = 1 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(54, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(AL_SEC)
        If TUR = 2 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(17, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(IAde_SEC)
        If TUR = 18 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(18, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(IAra_SEC)
        If TUR = 21 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(21, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(ARAS_SEC)
        If TUR = 22 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(22, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(DS_SEC)
        If TUR = 71 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(71, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(RP_SEC)
        If TUR = 88 Then EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(88, True) : EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(IKHS_SEC)
        ' CID is passed to VT_BILGI with the company-prefixed "cari" table name, and the account
        ' code it returns is stored in A_KOD.
        Dim A_KOD As String = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CID)
        ' These two handlers run before the code fields are filled, so anything they set or reset
        ' comes before TextBox19 and TextBox12 get their values.
        EKLE_BELGE1.Button3_Click(sender, e)
        EKLE_BELGE1.Button10_Click(sender, e)

        EKLE_BELGE1.TextBox19.Text = A_KOD
        ' Setting Text from code does not raise LostFocus. The handler is called directly so the
        ' form handles the entered account code.
        EKLE_BELGE1.TextBox19_LostFocus(sender, e)
        ' The warehouse code comes from the user's KUL.ID_DEPO, not from the account.
        EKLE_BELGE1.TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        EKLE_BELGE1.TextBox12_LostFocus(sender, e)
        EKLE_BELGE1.TextBox9.Focus()
        ' Returning Nothing from a Boolean function gives False, so callers always get False.
        Return Nothing
    End Function
    ''' <summary>
    ''' Unlike the purchase invoice, TUR is passed straight to CbMs1 and ComboBox2 without any
    ''' remapping.
    ''' </summary>
    Function SAT_FATURA_EKLE(ByVal CID As Double, ByVal TUR As Byte, ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim i As Integer = 0
        Dim SAT_SEC As Integer = 0
        Dim SAde_SEC As Integer = 0
        Dim SAra_SEC As Integer = 0
        Dim DD_SEC As Integer = 0
        Dim KMZ_SEC As Integer = 0
        U_YONET.EKLE("Satış Faturası")
        Dim EKLE_BELGE1 As New FATURA_SAT
        EKLE_BELGE1.MdiParent = F_ANA
        EKLE_BELGE1.Show()
        For i = 0 To EKLE_BELGE1.ComboBox2.Items.Count - 1
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 10 Then SAT_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 11 Then SAde_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 14 Then SAra_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 16 Then DD_SEC = i
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = 70 Then KMZ_SEC = i
        Next
        EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(TUR, True)
        ' SelectedValue is matched against the combo's value member. A TUR with no matching value
        ' changes no selection.
        EKLE_BELGE1.ComboBox2.SelectedValue = TUR

        Dim A_KOD As String = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CID)
        EKLE_BELGE1.Button3_Click(sender, e)
        EKLE_BELGE1.Button10_Click(sender, e)

        EKLE_BELGE1.TextBox19.Text = A_KOD
        EKLE_BELGE1.TextBox19_LostFocus(sender, e)
        EKLE_BELGE1.TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        EKLE_BELGE1.TextBox12_LostFocus(sender, e)
        EKLE_BELGE1.TextBox9.Focus()

        Return Nothing
    End Function
    ''' <summary>
    ''' Same setup as the sales invoice, but with no search over the ComboBox2 items first.
    ''' </summary>
    Function SAT_IRSALIYE_EKLE(ByVal CID As Double, ByVal TUR As Byte, ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim i As Integer = 0
        Dim AL_SEC As Integer = 0
        U_YONET.EKLE("Satış İrsaliyeleri")
        Dim EKLE_BELGE1 As New IRSALIYE_SAT
        EKLE_BELGE1.MdiParent = F_ANA
        EKLE_BELGE1.Show()

        EKLE_BELGE1.CbMs1.X_Temizle() : EKLE_BELGE1.CbMs1.X_Sec(TUR, True)
        EKLE_BELGE1.ComboBox2.SelectedValue = TUR

        Dim A_KOD As String = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CID)
        EKLE_BELGE1.Button3_Click(sender, e)
        EKLE_BELGE1.Button10_Click(sender, e)

        EKLE_BELGE1.TextBox19.Text = A_KOD
        EKLE_BELGE1.TextBox19_LostFocus(sender, e)
        EKLE_BELGE1.TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        EKLE_BELGE1.TextBox12_LostFocus(sender, e)
        EKLE_BELGE1.TextBox9.Focus()

        Return Nothing
    End Function
    Function AL_IRSALIYE_EKLE(ByVal CID As Double, ByVal TUR As Byte, ByVal sender As System.Object, ByVal e As System.EventArgs) As Boolean
        Dim i As Integer = 0
        Dim AL_SEC As Integer = 0
        U_YONET.EKLE("Alış İrsaliyeleri")
        Dim EKLE_BELGE1 As New IRSALIYE_AL
        EKLE_BELGE1.MdiParent = F_ANA
        EKLE_BELGE1.Show()

        For i = 0 To EKLE_BELGE1.ComboBox2.Items.Count - 1
            ' TUR is compared directly with each item's second column. If nothing matches, item 0
            ' is selected.
            If Val(EKLE_BELGE1.ComboBox2.Items(i).Item(1)) = TUR Then AL_SEC = i
        Next

        EKLE_BELGE1.CbMs1.X_Sec(TUR, True)
        EKLE_BELGE1.ComboBox2.SelectedItem = EKLE_BELGE1.ComboBox2.Items(AL_SEC)
        Dim A_KOD As String = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CID)
        EKLE_BELGE1.Button3_Click(sender, e)
        EKLE_BELGE1.Button10_Click(sender, e)

        EKLE_BELGE1.TextBox19.Text = A_KOD
        EKLE_BELGE1.TextBox19_LostFocus(sender, e)
        EKLE_BELGE1.TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        EKLE_BELGE1.TextBox12_LostFocus(sender, e)
        EKLE_BELGE1.TextBox9.Focus()

        Return Nothing
    End Function
End Class

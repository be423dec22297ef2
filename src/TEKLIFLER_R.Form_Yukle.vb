Imports eyaz
Imports eyaz.eyazdll4

' Members of the offer revision form that its other pieces call, as on the offer and order
' forms (TEKLIFLER, SIPARIS).
Partial Public Class TEKLIFLER_R

    ''' <summary>Fills the list's filters as the offer form's Load does: dates, offer types, states, currencies, warehouses and branches.</summary>
    Private Sub TEKLIFLER_R_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = TARIH_FILTE_OKU(1, Me.Name)
        TextBox2.Text = TARIH_FILTE_OKU(2, Me.Name)
        TextBox3.Text = TTAR.TARIH()
        Grid1_Yukle()
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(XL_Tumu) : ComboBox3.Items.Add(XL_ONAYLI) : ComboBox3.Items.Add(XL_ONAYSIZ)
        ComboBox3.SelectedIndex = 0
        ComboBox8.Items.Clear()
        For Each T As String In TEKLIFLER.BASKI_TURLERI
            ComboBox8.Items.Add(Sozlukde_Bul(T, L_LISAN))
        Next
        ComboBox8.SelectedIndex = 0

        tur_doldur(ComboBox1)
        durum_doldur(ComboBox6, True)
        durum_doldur(ComboBox7, False)
        DOVIZ_DOLDUR(ComboBox23)

        Dim DT As DataTable = SQL_TABLO("SELECT a_id, a_adi FROM " & KUL.tfrm & "ambar ORDER BY a_adi", "T", False, False)
        DT.Rows.Add("0", Sozlukde_Bul("Tüm Depolarda", L_LISAN))
        D_Combo.ValueMember = "a_id"
        D_Combo.DisplayMember = "a_adi"
        D_Combo.DataSource = DT
        D_Combo.SelectedIndex = D_Combo.Items.Count - 1

        CbM_Sube_Doldur(CbM_Sube, Val(KUL.KOD), True, CB_IS_SUBE, True)
        TAB_IZIN = False
        KULLANICI_DE_YETKI()
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The warehouse may be changed only with the user's warehouse-change right (as on the offer and order forms).</summary>
    Public Sub KULLANICI_DE_YETKI()
        Dim Degisir As Boolean = (KUL.PRM_EHa_degdepo = XL_Evet)
        TextBox12.ReadOnly = Not Degisir
        If Not Degisir Then D_Combo.SelectedValue = KUL.ID_DEPO
        D_Combo.Enabled = Degisir
    End Sub

    ''' <summary>"..." beside the list's Cari Hesap: the customer whose revisions Bul lists (as on the offer form).</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim FORM As New CARI_Y
        FORM.ShowDialog()
        If FORM.KOD <> "" Then
            TextBox14.Tag = FORM.ID
            TextBox14.Text = FORM.KOD
            Label9.Text = FORM.ADI
        End If
        FORM.Dispose()
        TextBox14.Focus()
    End Sub

    ''' <summary>İncele: the revision chosen in the list is shown (the revisions are read only).</summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        belge_duzelt()
    End Sub

    ''' <summary>Kapat: back from the revision to the list, which is read again.</summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        TAB_IZIN = True
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        TAB_IZIN = False
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        Button2_Click(sender, e)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        U_YONET.CIKART("Teklif Takibi")
        Me.Dispose()
    End Sub

End Class

' Fills ComboBox1 with the a_id and a_adi rows of the muhentsabl table and sets up four
' account-code list controls whose T_ENT_GIT links form a ring. On load the query runs first, then
' each list gets its heading text and tag, the form moves to the top-left corner, and Lisan_Yukle
' runs on it. The exit button and the closing handler both pass the same title to U_YONET.CIKART.
Imports eyaz.eyazdll4

Partial Public Class MUH_ENT
    Inherits System.Windows.Forms.Form

    Private Sub Button60_Click(sender As Object, e As EventArgs)
        Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        U_YONET.CIKART("Muhasebe Entegrasyon Tanımları")
        Dispose()
    End Sub

    Private Sub MUH_ENT_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        U_YONET.CIKART("Muhasebe Entegrasyon Tanımları")
    End Sub
    Sub Sablon_Yukle()
        Dim SQL_CUMLE As String = ""
        Dim DS As New DataTable

        SQL_CUMLE = ""
        SQL_CUMLE = "SELECT a_id, a_adi"
        ' The table name is KUL.tfrm with muhentsabl appended.
        SQL_CUMLE &= " FROM " & eyaz.eyazdll4.KUL.tfrm & "muhentsabl"
        SQL_CUMLE &= " ORDER BY a_adi"

        DS = SQL_TABLO(SQL_CUMLE)
        ComboBox1.DisplayMember = "a_adi"
        ComboBox1.ValueMember = "a_id"
        ' DataSource is set last, so bound items show a_adi and SelectedValue returns a_id.
        ComboBox1.DataSource = DS
    End Sub
    Private Sub MUH_ENT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Sablon_Yukle()
        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Hesap Kodu", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "HPLAN_Y"
        ' Each list's T_ENT_GIT points to the next list, and the fourth points back to the first.
        HL_LISTE1.T_ENT_GIT = HL_LISTE2
        HL_LISTE2.T_BASLIK.Text = Sozlukde_Bul("Hesap Kodu", L_LISAN)
        HL_LISTE2.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE2.T_ENT_GIT = HL_LISTE3
        HL_LISTE3.T_BASLIK.Text = Sozlukde_Bul("Hesap Kodu", L_LISAN)
        HL_LISTE3.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE3.T_ENT_GIT = HL_LISTE4
        HL_LISTE4.T_BASLIK.Text = Sozlukde_Bul("Hesap Kodu", L_LISAN)
        HL_LISTE4.T_BASLIK.Tag = "HPLAN_Y"
        HL_LISTE4.T_ENT_GIT = HL_LISTE1

        Me.Location = New System.Drawing.Point(0, 0)
        Lisan_Yukle("T-SET", Me)
    End Sub

End Class

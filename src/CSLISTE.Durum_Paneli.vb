' Opens a status-change panel for the document selected in grid DGV1. It copies that row's fields
' into labels and fills ComboBox4 with the target statuses allowed for the row's current status
' and type. Documents whose status is "Ciro" are refused with a warning. For statuses outside the
' fixed lists, the row's a_tahtur/a_tahid pick a nakitgc record, and its kasa or banka account is
' shown, locked, in ComboBox5 and HL_LISTE1. Button6 hides the panel, and any change or click on
' ComboBox1 or ComboBox2 reruns csdurum.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Partial Public Class CSLISTE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the selected row's a_durum text, and every branch of Button3_Click decides on it.
    ''' </summary>
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Lists the offered target statuses; it is cleared and refilled on each Button3 click.
    ''' </summary>
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' The branches are tested in order and each one exits, so only one set of options is ever
    ''' added.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim dt1 As New DataTable

        Dim s1tur, s1id As Long
        Dim hata, DURUM As String
        ' Reading DGV1.CurrentCell throws when no cell is current; the catch turns that into the
        ' same warning as an empty type.
        Try
            CSTUR.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            SCID.Text = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_masterid")
            CSNO.Text = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            CPNO.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_portno")
            Label19.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_vadetar")
            Label20.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_kod")
            Label21.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_adi")
            ' For example, 1234.5 is shown as "1,234.50".
            Label22.Text = Format(NULD(DGV1, DGV1.CurrentCell.RowIndex, "a_tutar"), "###,###.00")
            Label11.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_durum")

            ' s1tur and s1id are used only in the final branch, to find the linked cash or bank
            ' movement.
            s1tur = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tahtur")
            s1id = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tahid")
        Catch ex As Exception
            SORU("Uyarı", "Durumu değişecek evrak seçilmemeiş.", "T")
            DGV1.Focus()
            Exit Sub
        End Try
        ' An empty a_tur means no usable row, even though no exception was raised.
        If CSTUR.Text = "" Then
            SORU("Uyarı", "Durumu değişecek evrak seçilmemeiş.", "T")
            DGV1.Focus()
            Exit Sub
        End If
        hata = "Ciro edilen Evrak durumu buradan değiştirilemez."
        hata += vbCrLf + "Pörtföye iade için Çek Çıkış Bordrosundan kaydı siliniz."

        ' Endorsed documents are rejected before the panel is shown or changed.
        If Label11.Text = "Ciro" Then
            SORU("Uyarı", hata, "T")
            DGV1.Focus()
            Exit Sub
        End If

        GB1.Size = New Size(455, 286)
        ' Places the 455 px wide panel 460 px from Panel3's right edge, leaving a 5 px margin.
        GB1.Location = New Point(Panel3.Width - 460, 10)
        GB1.BringToFront()
        GB1.Visible = True
        ComboBox4.Focus()
        csdurum()
        ComboBox4.Items.Clear()

        ' Bank-held documents may only be marked collected or bounced; the account selectors are
        ' reset to index 0 and an empty entry with Tag 0, then locked.
        If Label11.Text = "Banka Tahsil" Or Label11.Text = "Banka Teminat" Then
            ComboBox4.Items.Add("Bankada Tahsil Edildi")
            ComboBox4.Items.Add("Bankada Karşılıksız")
            ComboBox5.Enabled = False
            HL_LISTE1.Enabled = False
            ComboBox5.SelectedIndex = 0
            HL_LISTE1.T_Kod.Tag = 0 : HL_LISTE1.T_Kod.Text = "" : HL_LISTE1.T_Adi.Text = ""
            Exit Sub
        End If
        ' Once a bank outcome is recorded, reverting is the only option.
        If Label11.Text = "Bankada Tahsil Edildi" Or Label11.Text = "Bankada Karşılıksız" Then
            ComboBox4.Items.Add("Önceki Duruma Dön")
            ComboBox5.Enabled = False
            HL_LISTE1.Enabled = False
            ComboBox5.SelectedIndex = 0
            HL_LISTE1.T_Kod.Tag = 0 : HL_LISTE1.T_Kod.Text = "" : HL_LISTE1.T_Adi.Text = ""
            Exit Sub
        End If

        ' For portfolio, own or blank statuses, the options depend on the type code, and the
        ' selectors stay enabled for the user to choose an account.
        If Label11.Text = "Portföyde" Or Label11.Text = "Kendimizin" Or Label11.Text = "" Then
            ' Type codes other than these four add nothing to ComboBox4.
            If CSTUR.Text = "ÇÇC" Or CSTUR.Text = "SÇC" Then
                ComboBox4.Items.Add("Ödendi")
                ComboBox4.Items.Add("Pörtföye İade")
            End If
            If CSTUR.Text = "ÇG" Or CSTUR.Text = "SG" Then
                ComboBox4.Items.Add("Tahsil Edildi")
                ComboBox4.Items.Add("Müşteriye İade")
                ComboBox4.Items.Add("Karşılıksız")
            End If
            ComboBox5.Enabled = True
            HL_LISTE1.Enabled = True
            ComboBox5.SelectedIndex = 0
            HL_LISTE1.T_Kod.Tag = 0 : HL_LISTE1.T_Kod.Text = "" : HL_LISTE1.T_Adi.Text = ""
            Exit Sub
        Else
            ' Every other status can only revert, and the linked movement is read so the account
            ' it was booked to can be shown.
            ComboBox4.Items.Add("Önceki Duruma Dön")

            DURUM = ""
            DURUM = "SELECT a_tur, a_id, a_banka_id, a_kasa_id"
            DURUM &= " FROM " & KUL.tper & "nakitgc "
            DURUM &= " WHERE (a_tur = " & s1tur & ") AND (a_id = " & s1id & ")"

            dt1 = SQL_TABLO(DURUM, "T", False, False, False)
            ComboBox5.Enabled = True
            HL_LISTE1.Enabled = True

            ' Types 29/30 select index 0 and show the kasa from a_kasa_id; 27/28 select index 1
            ' and show the banka from a_banka_id; any other type leaves the selectors as they
            ' were.
            If s1tur = 29 Or s1tur = 30 Then
                ComboBox5.SelectedIndex = 0
                HL_LISTE1.T_Kod.Tag = NULN(dt1, 0, "a_kasa_id")
                HL_LISTE1.T_Kod.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_kod", NULN(dt1, 0, "a_kasa_id"))
                HL_LISTE1.T_Adi.Text = VT_BILGI(KUL.tfrm & "kasa", "a_id", "a_adi", NULN(dt1, 0, "a_kasa_id"))
            End If
            If s1tur = 27 Or s1tur = 28 Then
                ComboBox5.SelectedIndex = 1
                HL_LISTE1.T_Kod.Tag = NULN(dt1, 0, "a_banka_id")
                HL_LISTE1.T_Kod.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_kod", NULN(dt1, 0, "a_banka_id"))
                HL_LISTE1.T_Adi.Text = VT_BILGI(KUL.tfrm & "banka", "a_id", "a_adi", NULN(dt1, 0, "a_banka_id"))
            End If
            ' The selectors end disabled, so the prefilled account cannot be changed here.
            ComboBox5.Enabled = False
            HL_LISTE1.Enabled = False
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Only hides GB1; its contents remain until the next Button3 click rebuilds them.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GB1.Visible = False : Exit Sub
    End Sub

    ''' <summary>
    ''' Selection changes and clicks on both ComboBox1 and ComboBox2 all rerun csdurum.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        csdurum() : Exit Sub
    End Sub

    Private Sub ComboBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Click
        csdurum() : Exit Sub
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        csdurum() : Exit Sub
    End Sub

    Private Sub ComboBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.Click
        csdurum() : Exit Sub
    End Sub
End Class

Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The handlers of the bank slips: Ekle / Düzelt open the slip panel (GroupBox1) for a new or the
''' chosen movement (Düzelt reads it through Button10, by type and number), Kapat goes back to the
''' list, the bank of the slip is picked by code or from the list (its currency goes to dtur), and
''' the counter account (Label12 names its kind) from its own list.
''' </summary>
Partial Public Class BANKA_ISLEM

    ''' <summary>The pieces lost the designer's constructor: the controls are made here, before Load reads them.</summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ComboBox4.Items.Count = 0 Then
            SORU("Uyarı", "Belge türleri bulunamıyor", "T")
            Exit Sub
        End If
        Yenile("Button3")
        Ekran_yenile()
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        TabControl1.SelectedIndex = 1
        ComboBox4.Focus()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If DGV1.Rows.Count <= 0 Then Exit Sub
        Dim TUR As Long = NULN(DGV1, DGV1.X_Secili_Satir, "a_tur")
        Dim ISLEMNO As String = NULA(DGV1, DGV1.X_Secili_Satir, "a_islemno")
        If TUR = 0 Then
            SORU("Uyarı", "Düzeltilmek istenilen kayıt seçilmemiş", "T")
            Exit Sub
        End If
        ComboBox4.SelectedIndex = ComboBox4.FindStringExact(VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", TUR))
        TextBox7.Text = ISLEMNO
        Button10_Click(sender, e)
        Ekran_yenile_Hesap()
        TabControl1.SelectedIndex = 1
    End Sub

    ''' <summary>Ekran_yenile empties the counter account; an opened movement reads it again from its row.</summary>
    Private Sub Ekran_yenile_Hesap()
        If KKON.Text <> X_ESKI_KAYIT Then Exit Sub
        Dim KOD As String = TextBox6.Text, ADI As String = Label13.Text
        Ekran_yenile()
        TextBox6.Text = KOD
        Label13.Text = ADI
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        TabControl1.SelectedIndex = 0
        HIZLI_BUL(0, 0)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub DGV1_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Button4_Click(sender, e)
    End Sub

    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter : Button4_Click(sender, e)
            Case Keys.Insert : Button3_Click(sender, e)
        End Select
    End Sub

    '---------------------------------------------------------------- the bank of the slip
    ''' <summary>The bank with the code: its id in Txt_BnkKod.Tag, its name and its currency (dtur); an unknown code empties them.</summary>
    Private Sub Banka_Oku(ByVal KOD As String)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT b.a_id, b.a_kod, b.a_adi, b.a_isldov, d.a_kod AS dov_kod FROM " & KUL.tfrm & "banka b" &
            " LEFT OUTER JOIN tbl_doviz d ON d.a_id = b.a_isldov WHERE b.a_kod = @KOD", "@KOD", KOD)
        If DT.Rows.Count = 0 Then
            Txt_BnkKod.Tag = ""
            Lbl_BnkAdi.Text = ""
            dtur.Tag = ""
            dtur.Text = ""
            Exit Sub
        End If
        Txt_BnkKod.Text = NULA(DT, 0, "a_kod")
        Txt_BnkKod.Tag = NULN(DT, 0, "a_id")
        Lbl_BnkAdi.Text = NULA(DT, 0, "a_adi")
        dtur.Tag = Val(NULA(DT, 0, "a_isldov"))
        dtur.Text = NULA(DT, 0, "dov_kod")
    End Sub

    Private Sub Btn_BnkY_Click(sender As Object, e As EventArgs) Handles Btn_BnkY.Click
        Dim FRM As New A_YARDIM
        FRM.YUKLE("BANKA_Y")
        FRM.ShowDialog()
        If FRM.KOD <> "" Then Banka_Oku(FRM.KOD)
        FRM.Dispose()
        Txt_BnkKod.Focus()
    End Sub

    Private Sub Txt_BnkKod_KeyDown(sender As Object, e As KeyEventArgs) Handles Txt_BnkKod.KeyDown
        If e.KeyCode = Keys.F3 Then Btn_BnkY_Click(sender, e)
        If e.KeyCode = Keys.Enter Then TbTarih5.Focus()
    End Sub

    Private Sub Txt_BnkKod_LostFocus(sender As Object, e As EventArgs) Handles Txt_BnkKod.LostFocus
        If Txt_BnkKod.Enabled Then Banka_Oku(Trim(Txt_BnkKod.Text))
    End Sub

    '---------------------------------------------------------------- the counter account
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim KOD As String = "", ADI As String = ""
        If Label12.Text = Sozlukde_Bul("Müşteri Nosu", L_LISAN) Then
            Dim FRM As New CARI_Y
            FRM.ShowDialog()
            KOD = FRM.KOD : ADI = FRM.ADI
            FRM.Dispose()
        ElseIf Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN) Or Label12.Text = Sozlukde_Bul("Banka Nosu", L_LISAN) Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE(If(Label12.Text = Sozlukde_Bul("Kasa Nosu", L_LISAN), "KASA_Y", "BANKA_Y"))
            FRM.ShowDialog()
            KOD = FRM.KOD : ADI = FRM.ADI
            FRM.Dispose()
        End If
        If KOD <> "" Then
            TextBox6.Text = KOD
            Label13.Text = ADI
        End If
        TextBox6.Focus()
    End Sub

    ''' <summary>Single card payments and other bank cards take no instalments.</summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Dim TAKSITLI As Boolean = Not (ComboBox5.SelectedIndex = 0 Or ComboBox5.SelectedIndex = 2)
        Label25.Visible = TAKSITLI And ComboBox5.Visible
        ComboBox6.Visible = TAKSITLI And ComboBox5.Visible
    End Sub

    '---------------------------------------------------------------- the account of types 90 / 91
    ''' <summary>The accounting account of a bank money in / out slip: its id in TextBox12.Tag, its name in Label37.</summary>
    Private Sub Hesap_Oku(ByVal KOD As String)
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", KOD)
        TextBox12.Tag = NULN(DT, 0, "a_id")
        Label37.Text = NULA(DT, 0, "a_adi")
        If DT.Rows.Count > 0 Then TextBox12.Text = NULA(DT, 0, "a_kod")
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Dim HPL As New A_YARDIM
        HPL.YUKLE("HPLAN_Y")
        HPL.ShowDialog()
        If HPL.KOD <> "" Then Hesap_Oku(HPL.KOD)
        HPL.Dispose()
        TextBox12.Focus()
    End Sub

    Private Sub TextBox12_LostFocus(sender As Object, e As EventArgs) Handles TextBox12.LostFocus
        Hesap_Oku(Trim(TextBox12.Text))
    End Sub

    '---------------------------------------------------------------- the list's menu: due date
    Private Sub DGV1_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles DGV1.XGrid_RowCellClick
        If e.Button = MouseButtons.Right Then CMS3.Show(DGV1, New Point(e.X, e.Y))
    End Sub

    ''' <summary>Vade Tarihi Güncelle: the panel takes the new due date of the chosen movements (Güncelle writes it, Vazgeç closes).</summary>
    Private Sub VadeTarihiGüncelleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VadeTarihiGüncelleToolStripMenuItem.Click
        If DGV1.Rows.Count = 0 Then Exit Sub
        TbTarih1.TextBox1.Text = TTAR.KTAR(NULA(DGV1, DGV1.X_Secili_Satir, "a_vtarih"))
        Panel6.Visible = True
        Panel6.BringToFront()
        TbTarih1.Focus()
    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If DGV1.GridView1.IsRowSelected(i) Then
                SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "nakitgc SET a_vtarih = @VTAR WHERE a_tur = @TUR AND a_id = @ID",
                                              "@VTAR", CDate(TbTarih1.TextBox1.Text), "@TUR", NULN(DGV1, i, "a_tur"), "@ID", NULN(DGV1, i, "a_id"))
            End If
        Next
        Panel6.Visible = False
        HIZLI_BUL(0, 0)
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        Panel6.Visible = False
    End Sub

End Class

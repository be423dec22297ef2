Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' The instalment payment window's start and its missing handlers: Load builds the grids and the
''' tables they show, Button1 finds the customer typed in TextBox6 and lists its instalments, an
''' amount typed in a line's "Ödenen" cell marks the line for kaydet, and SimpleButton3 saves.
''' </summary>
Partial Public Class TAKSIT_ODE

    Private SW As Boolean

    Private Sub TAKSIT_ODE_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bF9 As New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)

        ' The columns that TAKSIT_ODE_oku, SATIR_EKLEx, Toplam_Hesapla and kaydet fill and read.
        tablo = New DataTable
        For Each AD As String In New String() {"bos", "a_ttarih", "a_otarih", "a_odetur", "a_ack"}
            tablo.Columns.Add(AD, GetType(String))
        Next
        For Each AD As String In New String() {"sira", "a_gun", "a_tur", "a_id", "a_sira", "a_fisno", "isaret", "a_ggun"}
            tablo.Columns.Add(AD, GetType(Int64))
        Next
        For Each AD As String In New String() {"a_borcu", "a_borcu2", "a_odenen", "a_sodenen", "a_kalan", "a_faiz"}
            tablo.Columns.Add(AD, GetType(Double))
        Next

        XGrid1.X_Kolon_Ekle("T", 0, "Sıra", "sira", 30, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("TAR", 1, "Taksit Tarihi", "a_ttarih", 90, 10, "", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 2, "Taksit Tutarı", "a_borcu", 100, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 3, "Ödenmiş", "a_odenen", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 4, "Ödenen", "a_sodenen", 100, 20, "0", "##,###.#0", 4, False, True, Color.WhiteSmoke, Color.Red, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 5, "Kalan", "a_kalan", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("TAR", 6, "Ödeme Tarihi", "a_otarih", 90, 10, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 7, "Ödeme Türü", "a_odetur", 80, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 8, "Açıklama", "a_ack", 150, 512, "", "", 0, False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 9, "Gecikme Gün", "a_ggun", 60, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("HM", 10, "Faiz", "a_faiz", 80, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 11, "Tür", "a_tur", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 12, "Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 13, "Taksit Sıra", "a_sira", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Kolon_Ekle("T", 14, "İşaret", "isaret", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid1.X_Tasarim_Yukle()
        XGrid1.GridView1.OptionsView.ShowGroupPanel = False
        XGrid1.DataSource = tablo

        XGrid2.X_Kolon_Ekle("T", 0, "Evrak Türü", "a_adi", 150, 512, "", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid2.X_Kolon_Ekle("HM", 1, "Tutar", "a_tutar", 100, 20, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid2.X_Kolon_Ekle("T", 2, "Tür", "a_tur", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid2.X_Kolon_Ekle("T", 3, "Id", "a_id", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.NotSortable, bF9)
        XGrid2.X_Tasarim_Yukle()
        X_GRID3_olustur()
        X_GRID4_olustur()
        tablo1 = New DataTable
        DG1_Olustur()

        genel.KulSube_Yukle(CB_IS_SUBE)
        If KUL.ID_SUBE <> 0 Then CB_IS_SUBE.SelectedValue = KUL.ID_SUBE

        TbTarih3.TextBox1.Text = TTAR.TARIH()
        Label16.Text = "0"
        GroupBox3.Visible = False
        GroupBox4.Visible = False

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(Sozlukde_Bul("Kasa", L_LISAN))
        ComboBox1.Items.Add(Sozlukde_Bul("Banka", L_LISAN))
        ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>Finds the customer by the code in TextBox6 (the customer list when none is typed) and lists its instalments.</summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Trim(TextBox6.Text) = "" Then
            Dim FRM As New A_YARDIM
            FRM.YUKLE("CARI_Y")
            FRM.ShowDialog()
            TextBox6.Text = FRM.KOD
            FRM.Dispose()
            If Trim(TextBox6.Text) = "" Then Exit Sub
        End If
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_ack FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Trim(TextBox6.Text))
        If DT.Rows.Count = 0 Then
            SORU("Uyarı", "Cari kaydı bulunamadı.", "T")
            TextBox6.Tag = 0
            Label5.Text = ""
            TextBox6.Focus()
            Exit Sub
        End If
        TextBox6.Tag = NULN(DT, 0, "a_id")
        Label5.Text = NULA(DT, 0, "a_adi")
        TextBox8.Text = NULA(DT, 0, "a_ack")
        TAKSIT_ODE_oku()
    End Sub

    ''' <summary>
    ''' A changed line is marked for kaydet; its remainder follows the instalment amount less what
    ''' was paid before and what is paid now, and a payment takes the payment date.
    ''' </summary>
    Private Sub XGrid1_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid1.XGrid_CellValueChanged
        If SW OrElse e.Column Is Nothing Then Exit Sub
        Select Case e.Column.FieldName
            Case "a_sodenen", "a_borcu", "a_ttarih", "a_ack", "a_odetur"
                Dim R As Integer = e.RowHandle
                SW = True
                XGrid1.GridView1.SetRowCellValue(R, "isaret", 1)
                XGrid1.GridView1.SetRowCellValue(R, "a_kalan", XGrid1.X_NULD(R, "a_borcu") - XGrid1.X_NULD(R, "a_odenen") - XGrid1.X_NULD(R, "a_sodenen"))
                If e.Column.FieldName = "a_sodenen" Then XGrid1.GridView1.SetRowCellValue(R, "a_otarih", TbTarih3.TextBox1.Text)
                SW = False
                Toplam_Hesapla()
        End Select
    End Sub

    ''' <summary>Choosing an instalment lists its payments in DG1, where Sil (Button5) takes them back.</summary>
    Private Sub XGrid1_XGrid_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles XGrid1.XGrid_FocusedRowChanged
        If e.FocusedRowHandle >= 0 Then TAKSIT_ODEDET_oku()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        kaydet(True)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Me.Dispose()
    End Sub

    ''' <summary>Picks the cash box or bank of the payment, by the kind chosen in ComboBox1.</summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim KASA As Boolean = (ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN))
        Dim FRM As New A_YARDIM
        FRM.YUKLE(If(KASA, "KASA_Y", "BANKA_Y"))
        FRM.ShowDialog()
        If FRM.KOD <> "" Then
            TextBox11.Text = FRM.KOD
            TextBox11.Tag = Val(VT_BILGI(KUL.tfrm & If(KASA, "kasa", "banka"), "a_kod", "a_id", FRM.KOD))
            Label15.Text = FRM.ADI
        End If
        FRM.Dispose()
    End Sub

    ''' <summary>A new interest rate reckons the overdue interest of the list again.</summary>
    Private Sub Label16_LostFocus(sender As Object, e As EventArgs) Handles Label16.LostFocus
        If Val(TextBox6.Tag) <> 0 Then TAKSIT_ODE_oku()
    End Sub

    ''' <summary>Çift tık: seçili planın belgesi açılır (Button14 gibi).</summary>
    Private Sub XGrid2_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid2.XGrid_DoubleClick
        If XGrid2.RowCount = 0 Then Exit Sub
        Button14_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Faiz: the overdue interest of the list (Label22) through TAKSIT_ODE_FAIZ, as an instalment or an invoice collected into the
    ''' cash box or bank of the payment (ComboBox1, TextBox11); the list is read again afterwards.
    ''' </summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        If Val(TextBox6.Tag) = 0 Or Val(Label22.Tag) = 0 Then Exit Sub
        Dim KASA As Boolean = (ComboBox1.Text = Sozlukde_Bul("Kasa", L_LISAN))
        Dim F As New TAKSIT_ODE_FAIZ
        F.Cari_ID = Val(TextBox6.Tag)
        F.Faiz_Tutar = Val(Label22.Tag)
        F.Sube_ID = Val(CB_IS_SUBE.SelectedValue & "")
        F.Ode_Tur = If(KASA, 29, 65)
        If KASA Then F.Kasa_ID = Val(TextBox11.Tag) Else F.Banka_ID = Val(TextBox11.Tag)
        F.ShowDialog()
        If Val(F.Tag & "") <> 0 Then TAKSIT_ODE_oku()
        F.Dispose()
    End Sub

    ''' <summary>Çek / Senet: the customer's cheques and notes in the portfolio are applied to its open instalments (TAKSIT_ODE_CEKSEN); the list is read again.</summary>
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        If Val(TextBox6.Tag) = 0 Then Exit Sub
        Dim F As New TAKSIT_ODE_CEKSEN
        F.C_ID = Val(TextBox6.Tag)
        F.Tutar = Val(V_SIL(Label11.Text))
        F.Yer = "TAKSIT"
        F.ShowDialog()
        TAKSIT_ODE_oku()
    End Sub
End Class

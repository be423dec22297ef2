' Runs the balance sheet design form's commands: delete a whole sheet, compute it, print it, fill
' rows through an edit box, and route keys and context-menu commands to the row grids. Most
' handlers read KKON.Tag as the id of the open sheet and do nothing when it is zero. The context
' menu has no grid of its own. It uses SecGrid, which the last grid cell click set, to call that
' grid's own KeyDown or DoubleClick handler, so menu and keyboard share one code path. TAB_IZIN
' decides whether the tab control may change page.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class rapor_bilanco2

    ''' <summary>Sekmeler yalnız kodla (TAB_IZIN açıkken: Button3, Button4, Button8) değişir.</summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' Cancelling Selecting blocks both mouse and keyboard page changes, so code that switches
        ' pages must set TAB_IZIN to True first.
        If Not TAB_IZIN Then e.Cancel = True
    End Sub

    ''' <summary>Listede seçili bilançoyu satırları ve formülleriyle siler ("Sil").</summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim SAT As Long = NULN(XGrid1, XGrid1.X_Secili_Satir, "a_id")
        ' A zero id means no row was read from the list, and nothing is deleted.
        If SAT = 0 Then Exit Sub
        If MKUTU("Seçilen Bilanço Silinecektir. Devam Etmek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' The sheet's formulas and rows hold its id in a_mid, and its header row in
        ' malitablomasbil holds it in a_id. The detail tables are cleared before the header row.
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "maliformulbil WHERE a_mid = @MID", "@MID", SAT)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "malitablobil WHERE a_mid = @MID", "@MID", SAT)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tfrm & "malitablomasbil WHERE a_id = @MID", "@MID", SAT)
        Button2.PerformClick()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    ''' <summary>Hesap kodu düğmesi: TM_HKod'daki F3 gibi hesap planı yardımını açar.</summary>
    Private Sub Btn_HKod_Click(sender As Object, e As EventArgs) Handles Btn_HKod.Click
        ' This passes a made-up F3 event to TM_HKod's key handler, so the button and the F3 key
        ' open the same lookup.
        TM_HKod_xEYAZ_KeyDown(TM_HKod, New KeyEventArgs(Keys.F3))
    End Sub

    ''' <summary>"Hesapla": bilanço satırlarını dönemin hareketlerinden hesaplar.</summary>
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        If Val(KKON.Tag) = 0 Then Exit Sub
        Bilanco_Hesapla()
    End Sub

    ''' <summary>"Yazdır": değeri olan satırlar ve açıklamalar r_bilanco.frx ile (rapor_bilanco'nun baskısı gibi).</summary>
    Private Sub Btn_Yazdir_Click(sender As Object, e As EventArgs) Handles Btn_Yazdir.Click
        If Val(KKON.Tag) = 0 Then Exit Sub
        FARE(Me, 1)
        ' Only rows with a nonzero previous or current period amount are printed, plus description
        ' rows (a_hestur 'Açıklama'). GRP takes the first two code characters, so "01.3" falls
        ' under "01". Rows are sorted by a_tur and then code, so each section prints together.
        Dim TABLO As DataTable = SqlServer.Veritabani.Tablo(B_SQL,
            "SELECT a_kod, a_adi, a_ondon, a_caridon, a_hestur, @FIRMA AS firma, SUBSTRING(a_kod, 1, 2) AS GRP, a_isltur, a_tur, a_bastar AS itar, a_bittar AS star" &
            " FROM " & KUL.tfrm & "malitablobil WHERE a_mid = @MID AND (a_ondon <> 0 OR a_caridon <> 0 OR a_hestur = N'Açıklama') ORDER BY a_tur, a_kod",
            "@FIRMA", KUL.FIRAD, "@MID", Val(KKON.Tag))
        TABLO.TableName = "VERI"
        FARE(Me, 0)
        Dim rapor As New FR_Goster
        rapor.R_TUR = "DATA"
        rapor.R_DOSYA = "r_bilanco.frx"
        rapor.R_VERI = TABLO
        rapor.R_SQL = ""
        rapor.MdiParent = genel.F_ANA
        rapor.Show()
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = ChrW(13) Then TbTarih1.Focus() : e.Handled = True
    End Sub

    Private Sub CB_Tur_KeyDown(sender As Object, e As KeyEventArgs) Handles CB_Tur.KeyDown
        ' This moves forward to the next tab-stop control, including nested ones, and wraps around
        ' after the last control.
        If e.KeyCode = Keys.Enter Then Me.SelectNextControl(CB_Tur, True, True, True, True) : e.Handled = True
    End Sub

    ''' <summary>Satır kodu (01, 01.1 ...): rakam ve nokta.</summary>
    Private Sub TM_BKod_xEYAZ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TM_BKod.xEYAZ_KeyPress
        ' Setting Handled drops the character, so "01.1" can be typed but the "a" in "01a" is
        ' refused. Control keys such as Backspace still pass.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> "."c And Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>Sağ tık menüsünün (Ekle/Düzelt/Sil/Yazdır) işlediği ızgara: son tıklanan (2 aktif, 3 pasif, 4 açıklama).</summary>
    Private Sub XGrid2_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid2.XGrid_RowCellClick
        SecGrid = 2
    End Sub

    Private Sub XGrid3_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid3.XGrid_RowCellClick
        SecGrid = 3
    End Sub

    Private Sub XGrid4_XGrid_RowCellClick(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellClickEventArgs) Handles XGrid4.XGrid_RowCellClick
        SecGrid = 4
    End Sub

    ''' <summary>Açıklama satırları (a_tur 3): Insert yeni, Delete siler (XGrid2 ve XGrid3 gibi).</summary>
    Private Sub XGrid4_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid4.XGrid_KeyDown
        If Val(KKON.Tag) = 0 Then Exit Sub
        ' Insert opens a cleared edit box preset to type 3, with LBL_TUR and CB_Tur index 3, for a
        ' new description row.
        If e.KeyCode = Keys.Insert Then
            GroupBox_Temizle()
            LBL_TUR.Text = 3
            CB_Tur.SelectedIndex = 3
            GroupBox1.Visible = True
        ElseIf e.KeyCode = Keys.Delete Then
            If MKUTU("Seçilen Açıklama Satırını Silmek İstiyormusunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            ' The row's id, code and type 3 are passed to Detay_Sil.
            Detay_Sil(NULN(XGrid4, XGrid4.X_Secili_Satir, "a_id"), NULA(XGrid4, XGrid4.X_Secili_Satir, "a_kod"), 3)
        End If
    End Sub

    ''' <summary>Açıklama satırını düzeltmek için kutuya getirir.</summary>
    Private Sub XGrid4_XGrid_DoubleClick(sender As Object, e As EventArgs) Handles XGrid4.XGrid_DoubleClick
        If Val(KKON.Tag) = 0 Then Exit Sub
        ' The row is read again with a_tur 3 and the open sheet's id, so a row missing from the
        ' database is not edited. The grid is reloaded instead.
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi FROM " & KUL.tfrm & "malitablobil WHERE a_tur = 3 AND a_id = @ID AND a_mid = @MID",
            "@ID", NULN(XGrid4, XGrid4.X_Secili_Satir, "a_id"), "@MID", Val(KKON.Tag))
        If DT.Rows.Count = 0 Then MKUTU("Düzeltimek İstenilen Kayıt Bulunamadı", "T", "Uyarı") : Grid_Yukle(3) : Exit Sub
        GroupBox_Temizle()
        ' K_ID gets the existing row's id here. The Insert path leaves it as GroupBox_Temizle set
        ' it.
        K_ID.Text = NULN(DT, 0, "a_id")
        LBL_TUR.Text = 3
        TM_BKod.Metin.Text = NULA(DT, 0, "a_kod")
        TM_BAdi.Metin.Text = NULA(DT, 0, "a_adi")
        CB_Tur.SelectedIndex = 3
        GroupBox1.Visible = True
    End Sub

    Private Sub EkleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EkleToolStripMenuItem.Click
        Izgara_Tusu(Keys.Insert)
    End Sub

    Private Sub SilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SilToolStripMenuItem.Click
        Izgara_Tusu(Keys.Delete)
    End Sub

    Private Sub DüzeltToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DüzeltToolStripMenuItem.Click
        ' Edit reuses each grid's double-click handler. A SecGrid value other than 2, 3 or 4 does
        ' nothing.
        Select Case SecGrid
            Case 2 : XGrid2_XGrid_DoubleClick(XGrid2, e)
            Case 3 : XGrid3_XGrid_DoubleClick(XGrid3, e)
            Case 4 : XGrid4_XGrid_DoubleClick(XGrid4, e)
        End Select
    End Sub

    Private Sub YazdırToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YazdırToolStripMenuItem.Click
        Btn_Yazdir.PerformClick()
    End Sub

    ''' <summary>Menü komutunu son tıklanan ızgaranın tuşu (Insert yeni, Delete sil) olarak yürütür.</summary>
    Private Sub Izgara_Tusu(ByVal Tus As Keys)
        ' A made-up key event lets the menu reuse the grid's Insert and Delete logic.
        Dim e As New KeyEventArgs(Tus)
        Select Case SecGrid
            Case 2 : XGrid2_XGrid_KeyDown(XGrid2, e)
            Case 3 : XGrid3_XGrid_KeyDown(XGrid3, e)
            Case 4 : XGrid4_XGrid_KeyDown(XGrid4, e)
        End Select
    End Sub
End Class

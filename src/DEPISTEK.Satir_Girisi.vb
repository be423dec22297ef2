Imports eyaz
Imports eyaz.eyazdll4

''' <summary>
''' Line entry of the depot request (XGrid2): a stock code typed or picked from the stock list
''' fills the line, quantity and price give its amount, and each line is written to depistdet of
''' the document at once (a new document gets its header by EVRAK_EKLE on its first line).
''' </summary>
Partial Public Class DEPISTEK

    Private SATIR_SW As Boolean

    Private Sub XGrid2_XGrid_But_Click(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles XGrid2.XGrid_But_Click
        If XGrid2.GridView1.FocusedColumn Is Nothing OrElse XGrid2.GridView1.FocusedColumn.FieldName <> "a_kod" Then Exit Sub
        Dim SS As New STOK_Y
        SS.STU = ""
        SS.ShowDialog()
        If Trim(SS.KOD) <> "" Then XGrid2.GridView1.SetRowCellValue(XGrid2.GridView1.FocusedRowHandle, "a_kod", SS.KOD)
        SS.Dispose()
    End Sub

    Private Sub XGrid2_XGrid_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles XGrid2.XGrid_CellValueChanged
        If SATIR_SW OrElse e.Column Is Nothing Then Exit Sub
        Dim R As Integer = e.RowHandle
        SATIR_SW = True
        Try
            Select Case e.Column.FieldName
                Case "a_kod"
                    Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi, a_birim FROM " & KUL.tfrm & "stok WHERE a_kod = @KOD", "@KOD", Trim(XGrid2.X_NULA(R, "a_kod")))
                    If DT.Rows.Count = 0 Then
                        SORU("Uyarı", "Stok kaydı bulunamadı.", "T")
                        Exit Select
                    End If
                    XGrid2.GridView1.SetRowCellValue(R, "a_stok_id", NULN(DT, 0, "a_id"))
                    XGrid2.GridView1.SetRowCellValue(R, "a_adi", NULA(DT, 0, "a_adi"))
                    XGrid2.GridView1.SetRowCellValue(R, "a_birim", NULA(DT, 0, "a_birim"))
                    XGrid2.GridView1.SetRowCellValue(R, "sabirim", NULA(DT, 0, "a_birim"))
                    If XGrid2.X_NULD(R, "a_miktar") = 0 Then XGrid2.GridView1.SetRowCellValue(R, "a_miktar", 1)
                    Satir_Yaz(R)
                Case "a_miktar", "a_fiyat", "a_sack"
                    Satir_Yaz(R)
            End Select
        Finally
            SATIR_SW = False
        End Try
    End Sub

    ''' <summary>Writes grid line R to depistdet (a new line takes the next a_sira) and totals the document.</summary>
    Private Sub Satir_Yaz(ByVal R As Integer)
        If XGrid2.X_NULN(R, "a_stok_id") = 0 Then Exit Sub
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then Exit Sub
        End If
        T_TOPLAM_HESAPLA()
        Dim MIKTAR As Double = XGrid2.X_NULD(R, "a_miktar")
        Dim CARPAN As Double = If(XGrid2.X_NULD(R, "sbrmcarp") = 0, 1, XGrid2.X_NULD(R, "sbrmcarp"))
        Dim SIRA As Long = XGrid2.X_NULN(R, "a_sira")
        Dim PRM As New List(Of Object) From {"@ID", Val(K_ID.Text), "@STOK", XGrid2.X_NULN(R, "a_stok_id"), "@MIK", MIKTAR,
            "@FIY", XGrid2.X_NULD(R, "a_fiyat"), "@TUT", XGrid2.X_NULD(R, "a_tutar"), "@SBRM", XGrid2.X_NULA(R, "sabirim"),
            "@CRP", CARPAN, "@SMIK", MIKTAR / CARPAN, "@ACK", XGrid2.X_NULA(R, "a_sack"), "@KUL", Val(KUL.KOD),
            "@TAR", Date.Today, "@SAAT", Date.Now.ToShortTimeString}
        If SIRA = 0 Then
            SIRA = Val(NULA(SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EB FROM " & KUL.tper & "depistdet WHERE a_id = @ID", "@ID", Val(K_ID.Text)), 0, "EB")) + 1
            PRM.AddRange({"@SIRA", SIRA})
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "depistdet (a_id, a_sira, a_stok_id, a_miktar, a_fiyat, a_tutar, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_kapamik, a_sack, a_cuser, a_cdate, a_ctime)" &
                " VALUES (@ID, @SIRA, @STOK, @MIK, @FIY, @TUT, @SBRM, @CRP, @SMIK, @FIY, 0, @ACK, @KUL, @TAR, @SAAT)", PRM.ToArray())
            XGrid2.GridView1.SetRowCellValue(R, "a_sira", SIRA)
        Else
            PRM.AddRange({"@SIRA", SIRA})
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistdet SET a_stok_id = @STOK, a_miktar = @MIK, a_fiyat = @FIY, a_tutar = @TUT, a_sbrm = @SBRM," &
                " a_sbrmcrp = @CRP, a_sbrmmik = @SMIK, a_sbrmfiy = @FIY, a_sack = @ACK, a_muser = @KUL, a_mdate = @TAR, a_mtime = @SAAT WHERE a_id = @ID AND a_sira = @SIRA", PRM.ToArray())
        End If
        XGrid2.GridView1.SetRowCellValue(R, "sbrmmik", MIKTAR / CARPAN)
        XGrid2.GridView1.SetRowCellValue(R, "sbrmcarp", CARPAN)
        belge_toplam()
    End Sub

    ''' <summary>Which quantities Button1 (Hesapla) suggests from: "SAT" sales, "CIK" every outflow of the requesting depot.</summary>
    Private ONERI_TUR As String = ""
    Private BIRIM_SW As Boolean

    ''' <summary>
    ''' Önerilen Miktar (a_oneri) of every line for the requesting depot (GG_Combo): "MIN" what it lacks to its
    ''' minimum level, "SAT" / "CIK" what it sold (sales invoices) / let out between TbTarih5 and TbTarih6.
    ''' </summary>
    Private Sub Oneri_Yaz(ByVal Kaynak As String)
        Dim DEPO As Long = Val(GG_Combo.SelectedValue & "")
        For R As Integer = 0 To XGrid2.RowCount - 1
            Dim SID As Long = XGrid2.X_NULN(R, "a_stok_id")
            If SID = 0 Then Continue For
            Dim DEGER As Double
            If Kaynak = "MIN" Then
                Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_minstok, a_kalan FROM " & KUL.tfrm & "stokdeg WHERE a_id = @S AND a_ambid = @D", "@S", SID, "@D", DEPO)
                DEGER = Math.Max(0, NULD(T, 0, "a_minstok") - NULD(T, 0, "a_kalan"))
            Else
                Dim SQL As String = "SELECT SUM(a_mik) AS M FROM " & KUL.tper & "stkhdet WHERE a_gc = N'C' AND a_stok_id = @S AND a_ambar_id = @D AND a_tarih >= @T1 AND a_tarih <= @T2"
                If Kaynak = "SAT" Then SQL &= " AND a_tur IN (SELECT a_id FROM " & KUL.tper & "maxid WHERE a_tur = N'SCFAT' AND a_gc = N'C')"
                DEGER = NULD(SqlServer.Veritabani.Tablo(B_SQL, SQL, "@S", SID, "@D", DEPO, "@T1", CDate(TbTarih5.TextBox1.Text), "@T2", CDate(TbTarih6.TextBox1.Text)), 0, "M")
            End If
            XGrid2.GridView1.SetRowCellValue(R, "a_oneri", DEGER)
        Next
    End Sub

    Private Sub MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.Click
        Oneri_Yaz("MIN")
    End Sub

    ''' <summary>Satış / Çıkış Miktarına Göre Öneri: the date range panel (GroupBox3) asks for the period first.</summary>
    Private Sub Oneri_Araligi(sender As Object, e As EventArgs) Handles SatışToolStripMenuItem.Click, ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.Click
        ONERI_TUR = If(sender Is SatışToolStripMenuItem, "SAT", "CIK")
        Label17.Text = Sozlukde_Bul(If(ONERI_TUR = "SAT", "Satışlar", "Çıkışlar"), L_LISAN)
        If TbTarih5.TextBox1.Text = TbTarih.BOS Then TbTarih5.TextBox1.Text = "01.01." & Now.Year
        If TbTarih6.TextBox1.Text = TbTarih.BOS Then TbTarih6.TextBox1.Text = TTAR.TARIH
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsDate(TbTarih5.TextBox1.Text) Or Not IsDate(TbTarih6.TextBox1.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TbTarih5.Focus() : Exit Sub
        Oneri_Yaz(ONERI_TUR)
        GroupBox3.Visible = False
    End Sub

    ''' <summary>Seçilenleri Stok Miktar Listesinde Göster: the focused line's stock in each warehouse.</summary>
    Private Sub StokMiktarListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StokMiktarListesiToolStripMenuItem.Click
        If XGrid2.RowCount = 0 OrElse XGrid2.X_NULA(XGrid2.X_Secili_Satir, "a_kod") = "" Then Exit Sub
        Dim F As New STOK_MIKTAR
        F.BUL_KOD(XGrid2.X_NULA(XGrid2.X_Secili_Satir, "a_kod"))
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>Sipariş Oluştur: one purchase order (type 34) to the chosen customer (CARI) for what is left of every line.</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim CID As Long = Val(CARI.T_Kod.Tag & "")
        If CID = 0 Then SORU("Uyarı", "Siparişin verileceği cari seçilmemiş !", "T") : CARI.T_Kod.Focus() : Exit Sub
        If XGrid2.RowCount = 0 Then SORU("Uyarı", "Siparişin verileceği Stok seçilmemiş !", "T") : Exit Sub
        Dim M_ID As Long = 34, M_FNO As Long = TSAY.MAX_FIS_SIP(M_ID, 1, "")
        Dim TUT As Double = 0, KDV As Double = 0, SIRA As Integer = 0
        For A As Integer = 0 To XGrid2.RowCount - 1
            Dim SID As Long = XGrid2.X_NULN(A, "a_stok_id"), MIK As Double = XGrid2.X_NULD(A, "a_kalan"), FIY As Double = XGrid2.X_NULD(A, "a_fiyat")
            If SID = 0 Or MIK <= 0 Then Continue For
            Dim SB As New STOK_BILGI
            SB.BUL(SID)
            Dim K As Double = MIK * FIY * SB.SKART.S08_sakdvor / 100
            SIRA += 1
            SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipdet (a_tur, a_id, a_sira, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut," &
                " a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) VALUES (@TUR, @ID, @SIRA, @TAR, @TAR, @CID, @SID, @DEPO, @MIK, 0, @FIY, @KDV, @KDVT," &
                " 0, 0, @TUT, @ACK, 0, 0, @BRM, 1, @MIK, @FIY)",
                "@TUR", M_ID, "@ID", M_FNO, "@SIRA", SIRA, "@TAR", Date.Today, "@CID", CID, "@SID", SID, "@DEPO", KUL.ID_DEPO, "@MIK", MIK, "@FIY", FIY,
                "@KDV", SB.SKART.S08_sakdvor, "@KDVT", K, "@TUT", MIK * FIY + K, "@ACK", GG_Combo.Text, "@BRM", SB.SKART.S03_birim)
            TUT += MIK * FIY + K : KDV += K
        Next
        If SIRA = 0 Then SORU("Uyarı", "Siparişin verileceği Stok seçilmemiş !", "T") : Exit Sub
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "sipmas (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_cari_id, a_ambar_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop," &
            " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) VALUES (@TUR, @ID, @KOD, @KOD, @ACK, @TAR, @TAR, @CID, @DEPO, 0, 0, @KDV, @TUT, @KUL, @TAR, @SAAT, @KUL, @TAR, @SAAT, 0, 0)",
            "@TUR", M_ID, "@ID", M_FNO, "@KOD", M_FNO.ToString, "@ACK", TextBox7.Text, "@TAR", Date.Today, "@CID", CID, "@DEPO", KUL.ID_DEPO, "@KDV", KDV, "@TUT", TUT,
            "@KUL", Val(KUL.KOD), "@SAAT", Date.Now.ToShortTimeString)
        GroupBox4.Visible = False
        SORU("Bilgi", "Verilen sipariş kaydı oluşturuldu", "T")
    End Sub

    ''' <summary>Yazdır: the request's lines as the grid shows them.</summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        XGrid2.GridControl1.ShowPrintPreview()
    End Sub

    ''' <summary>
    ''' Dosyadan Al: a text file of stock code and quantity, one line each, split by the separator chosen
    ''' beside the button (space, tab or comma); each becomes a line of the request.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        If Button7.Enabled = False Then SORU("Uyarı", "Kesinleşmiş belge düzeltilemez.", "T") : Exit Sub
        Dim DOSYA As String = ""
        Using D As New OpenFileDialog With {.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"}
            If D.ShowDialog() = DialogResult.OK Then DOSYA = D.FileName
        End Using
        If DOSYA <> "" Then Dosyadan_Oku(DOSYA)
    End Sub

    Private Sub Dosyadan_Oku(ByVal DOSYA As String)
        Dim AYRAC As Char = If(RadioButton3.Checked, ","c, If(RadioButton4.Checked, ChrW(9), " "c))
        For Each SATIR As String In IO.File.ReadAllLines(DOSYA, System.Text.Encoding.Default)
            Dim A() As String = SATIR.Split(New Char() {AYRAC}, StringSplitOptions.RemoveEmptyEntries)
            If A.Length = 0 Then Continue For
            Dim R As Integer = XGrid2.RowCount - 1
            If R < 0 OrElse XGrid2.X_NULN(R, "a_stok_id") <> 0 Then XGrid2.GridView1.AddNewRow() : R = XGrid2.RowCount - 1
            XGrid2.GridView1.SetRowCellValue(R, "a_miktar", If(A.Length > 1, Val(A(1).Replace(",", ".")), 1))
            XGrid2.GridView1.SetRowCellValue(R, "a_kod", Trim(A(0)))
        Next
    End Sub

    ''' <summary>The pages change only through the form's buttons, which set the Tag to "1" around the change.</summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TabControl1.Tag & "" <> "1" Then e.Cancel = True
    End Sub

    ''' <summary>A right click on the lines opens their menu; any click, scroll or resize takes the unit picker away.</summary>
    Private Sub XGrid2_XGrid_MouseDown(sender As Object, e As MouseEventArgs) Handles XGrid2.XGrid_MouseDown
        BIRIMLER.Visible = False
        If e.Button = MouseButtons.Right Then Kisa_Menu.Show(XGrid2, e.Location)
    End Sub

    Private Sub Birim_Gizle(sender As Object, e As EventArgs) Handles XGrid2.XGrid_LeftCoordChanged, XGrid2.XGrid_TopRowChanged, XGrid2.Resize
        BIRIMLER.Visible = False
    End Sub

    ''' <summary>
    ''' The focused line follows into the open order and movement panels; on the unit column of a line with a
    ''' stock, the unit picker (BIRIMLER: name 1-30, factor after) opens over the cell with the card's units.
    ''' </summary>
    Private Sub Satir_Sutun_Degisti(sender As Object, e As EventArgs) Handles XGrid2.XGrid_FocusedRowChanged, XGrid2.XGrid_FocusedColumnChanged
        BIRIMLER.Visible = False
        If XGrid2.RowCount = 0 Then Exit Sub
        Dim R As Integer = XGrid2.X_Secili_Satir
        If GroupBox7.Visible Then Liste_Siparis()
        If genel.F_STOKHRK.Visible Then StokHareketleriToolStripMenuItem_Click(sender, e)
        Dim KOLON = XGrid2.GridView1.FocusedColumn
        If KOLON Is Nothing OrElse KOLON.FieldName <> "a_birim" OrElse Button7.Enabled = False OrElse XGrid2.X_NULN(R, "a_stok_id") = 0 Then Exit Sub
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_birim, a_1birim, a_1brmcar, a_2birim, a_2brmcar FROM " & KUL.tfrm & "stok WHERE a_id = @ID", "@ID", XGrid2.X_NULN(R, "a_stok_id"))
        BIRIM_SW = True
        BIRIMLER.Items.Clear()
        BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_birim"), 30, "SOL") & " 1")
        For Each B As String In {"1", "2"}
            If NULA(T, 0, "a_" & B & "birim") <> "" Then BIRIMLER.Items.Add(Yasla(NULA(T, 0, "a_" & B & "birim"), 30, "SOL") & " " & NULD(T, 0, "a_" & B & "brmcar"))
        Next
        Dim H As Rectangle = XGrid2.X_Koordinat(R, KOLON.AbsoluteIndex)
        BIRIMLER.Location = New Point(H.X + 1, H.Y + XGrid2.Location.Y)
        BIRIMLER.Size = New Size(H.Width, H.Height)
        BIRIMLER.Visible = True
        BIRIMLER.BringToFront()
        BIRIM_SW = False
    End Sub

    ''' <summary>The unit chosen is the line's unit (sabirim) with its factor (sbrmcarp); the line is written again.</summary>
    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        If BIRIM_SW OrElse Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        Dim R As Integer = XGrid2.X_Secili_Satir
        Dim CARPAN As Double = Val(Trim(Mid(BIRIMLER.Text, 31)))
        SATIR_SW = True
        XGrid2.GridView1.SetRowCellValue(R, "a_birim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        XGrid2.GridView1.SetRowCellValue(R, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        XGrid2.GridView1.SetRowCellValue(R, "sbrmcarp", If(CARPAN <= 0, 1, CARPAN))
        SATIR_SW = False
        Satir_Yaz(R)
        BIRIMLER.Visible = False
    End Sub

    ''' <summary>Ins adds an empty line (unless the last one is still empty), Delete takes the selected lines out (Button13).</summary>
    Private Sub XGrid2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid2.XGrid_KeyDown
        If Button7.Enabled = False Then Exit Sub
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            If XGrid2.RowCount > 0 AndAlso XGrid2.X_NULN(XGrid2.RowCount - 1, "a_stok_id") = 0 Then Exit Sub
            XGrid2.GridView1.AddNewRow()
        ElseIf e.KeyCode = Keys.Delete Then
            e.Handled = True
            Button13.PerformClick()
        End If
    End Sub

    ''' <summary>F3 in the stock code cell opens the stock list, as the cell's button does.</summary>
    Private Sub XGrid2_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles XGrid2.XGrid_Text_KeyDown
        If e.KeyCode = Keys.F3 Then e.Handled = True : XGrid2_XGrid_But_Click(sender, Nothing)
    End Sub

End Class

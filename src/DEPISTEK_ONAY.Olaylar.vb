Imports eyaz.eyazdll4

''' <summary>
''' "Transfer Fişi Oluştur": turns the opened, manager-approved depot request into a depot transfer
''' slip (stkhmas header with exit lines 49 and entry lines 50, as DEPO_TRANS writes them), marks
''' the lines as sent and closed (a_hesmik, a_kapamik) and links the slip to the request in depistbag (request type 89).
''' </summary>
Partial Public Class DEPISTEK_ONAY

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim IST_ID As Long = Val(K_ID.Text)
        If IST_ID = 0 Then
            SORU("Uyarı", "Transfer fişi oluşturulacak istek belgesi seçilmemiş.", "T") : Exit Sub
        End If
        Dim MAS As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_kod, a_bno, a_ack, a_cdepo_id, a_gdepo_id, a_sube_id, a_yononay FROM " & KUL.tper & "depistmas WHERE a_id = @ID", "@ID", IST_ID)
        If MAS.Rows.Count = 0 Then
            SORU("Uyarı", "İstek belgesi bulunamadı.", "T") : Exit Sub
        End If
        If NULN(MAS, 0, "a_yononay") <> 1 Then
            SORU("Uyarı", "Onaylanmamış istekten transfer fişi oluşturulamaz.", "T") : Exit Sub
        End If
        Dim CDEPO As Long = NULN(MAS, 0, "a_cdepo_id")
        Dim GDEPO As Long = NULN(MAS, 0, "a_gdepo_id")
        If CDEPO = 0 Or GDEPO = 0 Or CDEPO = GDEPO Then
            SORU("Uyarı", "Giriş ve çıkış depoları hatalı.", "T") : Exit Sub
        End If
        Dim DET As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_sira, a_stok_id, COALESCE(a_miktar,0) - COALESCE(a_kapamik,0) AS kalan, COALESCE(a_fiyat,0) AS fiyat FROM " & KUL.tper & "depistdet WHERE a_id = @ID AND COALESCE(a_miktar,0) - COALESCE(a_kapamik,0) > 0 ORDER BY a_sira", "@ID", IST_ID)
        If DET.Rows.Count = 0 Then
            SORU("Uyarı", "İstekte gönderilecek kalem kalmamış.", "T") : Exit Sub
        End If
        Dim TURLAR As DataTable = SQL_TABLO("SELECT a_id FROM " & KUL.tper & "maxid WHERE a_tur = N'DEPO' ORDER BY a_id", "T", False, False, False)
        If TURLAR.Rows.Count = 0 Then
            SORU("Uyarı", "Depo transfer fiş türü bulunamıyor.", "T") : Exit Sub
        End If
        Dim TUR As Long = NULN(TURLAR, 0, "a_id")
        Dim FIS_ID As Long = TSAY.MAX_FIS_DEPO(TUR, 1)
        Dim TOPLAM As Double = 0
        For Each R As DataRow In DET.Rows
            Dim MIK As Double = Val(R("kalan")) : Dim FIY As Double = Val(R("fiyat"))
            TOPLAM += MIK * FIY
            For Each GC As String In {"C", "G"}
                SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhdet (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_sube_id, a_sbrmmik, a_sbrmcrp, a_sbrmfiy, a_tarih, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_tutar, a_ack, a_bloke, a_kesin) " &
                    "VALUES (@GC, @TUR, @ID, @TUR, @ID, @SIRA, @SUBE, @MIK, 1, @FIY, @TARIH, @STOK, @AMBAR, @MIK, @FIY, @TUT, @ACK, 0, 0)",
                    "@GC", GC, "@TUR", If(GC = "C", 49, 50), "@ID", FIS_ID, "@SIRA", Val(R("a_sira")), "@SUBE", NULN(MAS, 0, "a_sube_id"), "@TARIH", Now.Date,
                    "@STOK", Val(R("a_stok_id")), "@AMBAR", If(GC = "C", CDEPO, GDEPO), "@MIK", MIK, "@FIY", FIY, "@TUT", MIK * FIY, "@ACK", "")
                BG.depo_stok_miktar(If(GC = "C", CDEPO, GDEPO), Val(R("a_stok_id")), MIK, GC & "+")
            Next
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistdet SET a_hesmik = COALESCE(a_hesmik,0) + @MIK, a_kapamik = COALESCE(a_kapamik,0) + @MIK WHERE a_id = @ID AND a_sira = @SIRA",
                                          "@MIK", MIK, "@ID", IST_ID, "@SIRA", Val(R("a_sira")))
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "stkhmas (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) " &
            "VALUES ('C', @TUR, @ID, @KOD, @BNO, @ACK, @TARIH, @CDEPO, @GDEPO, 0, 0, @TOP, @USER, @TARIH, @SAAT, @USER, @TARIH, @SAAT, 0, 0)",
            "@TUR", TUR, "@ID", FIS_ID, "@KOD", NULA(MAS, 0, "a_kod"), "@BNO", NULA(MAS, 0, "a_bno"), "@ACK", NULA(MAS, 0, "a_ack"), "@TARIH", Now.Date,
            "@CDEPO", CDEPO, "@GDEPO", GDEPO, "@TOP", TOPLAM, "@USER", Val(KUL.KOD), "@SAAT", Now.ToShortTimeString)
        SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tper & "depistbag (a_dif_id, a_dif_tur, a_dtf_id, a_dtf_tur) VALUES (@IID, 89, @FID, @TUR)",
                                      "@IID", IST_ID, "@FID", FIS_ID, "@TUR", TUR)
        stok_fisi(89, IST_ID)
        SORU("Bilgi", "Depo transfer fişi oluşturuldu.", "T")
        BFis_Kaydet_Click(sender, e)
    End Sub

    Private Sub Button36_Click(sender As Object, e As EventArgs) Handles Button36.Click
        ' The lines' column layout, under the key Grid1_Yukle reads it with (as Button35 does for the list).
        Tablo_Kolon_Kaydet("TGrid1", TGrid1.DGV, Me)
        SORU("Bilgi", "Tablo Kolon Ayarları Kaydedildi", "T")
        TGrid1.Focus()
    End Sub

    Private Sub DGV2_CurrentCellChanged(sender As Object, e As EventArgs) Handles DGV2.CurrentCellChanged
        ' The exit lines of the chosen transfer slip are shown under the list of slips.
        If DGV2.CurrentCell Is Nothing Then Exit Sub
        Dim SAT As Integer = DGV2.CurrentCell.RowIndex
        Dim DT As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT '' AS bos, '' AS sec, DET.a_sira AS sira, DET.a_stok_id AS sid, STOK.a_kod AS skod, STOK.a_adi AS sadi," &
            " DET.a_mik AS smik, DET.a_ack AS sack, DET.a_brmfiy AS sfiy, DET.a_isk AS sisko, DET.a_tutar AS stut, DET.a_isktut AS sist" &
            " FROM " & KUL.tper & "stkhdet AS DET INNER JOIN " & KUL.tfrm & "stok AS STOK ON DET.a_stok_id = STOK.a_id" &
            " WHERE DET.a_gc = N'C' AND DET.a_fattur = @TUR AND DET.a_fatid = @ID ORDER BY DET.a_sira",
            "@TUR", Val(NULA(DGV2, SAT, "a_tur")), "@ID", Val(NULA(DGV2, SAT, "a_id")))
        DGV_Data_Yukle(DGV3, DT)
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        If Val(K_ID.Text) = 0 Then
            SORU("Uyarı", "Statüsü güncellenecek belge seçilmemiş.", "T") : Exit Sub
        End If
        SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistmas SET a_statu = @STATU WHERE a_id = @ID",
                                      "@STATU", Val(ComboBox2.SelectedValue), "@ID", Val(K_ID.Text))
        SORU("Bilgi", "Statü güncellendi.", "T")
    End Sub

    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        ' The pages change only through the list's buttons, which set the Tag to "1" around the change.
        If TabControl1.Tag = "0" Then e.Cancel = True
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Stok Bul: the first line whose stock code or name holds the text becomes the current one.
        Dim ARANAN As String = UCase(Trim(TextBox1.Text))
        If ARANAN = "" Then Exit Sub
        For SAT As Integer = 0 To TGrid1.DGV.Rows.Count - 1
            If InStr(UCase(NULA(TGrid1.DGV, SAT, "a_kod")), ARANAN) > 0 Or InStr(UCase(NULA(TGrid1.DGV, SAT, "a_adi")), ARANAN) > 0 Then
                TGrid1.DGV.CurrentCell = TGrid1.DGV.Item("a_adi", SAT)
                Exit For
            End If
        Next
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            TGrid1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>Which quantities Button1 (Hesapla) suggests from: "SAT" sales, "CIK" every outflow of the requesting depot.</summary>
    Private ONERI_TUR As String = ""

    ''' <summary>
    ''' Önerilen Miktar (a_oneri) of every line for the requesting depot (GG_Combo), as the request form
    ''' suggests it: "MIN" what it lacks to its minimum level, "SAT" / "CIK" what it sold / let out between
    ''' TbTarih5 and TbTarih6.
    ''' </summary>
    Private Sub Oneri_Yaz(ByVal Kaynak As String)
        Dim DEPO As Long = Val(GG_Combo.SelectedValue & "")
        For R As Integer = 0 To TGrid1.DGV.Rows.Count - 1
            Dim SID As Long = NULN(TGrid1.DGV, R, "a_stok_id")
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
            TGrid1.DGV.Item("a_oneri", R).Value = DEGER
        Next
    End Sub

    Private Sub MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MinimumStokSeviyesineGöreÖneriOluşturToolStripMenuItem.Click
        Oneri_Yaz("MIN")
    End Sub

    ''' <summary>Satış / Çıkış Miktarına Göre Öneri: the date range panel (GroupBox3) asks for the period first.</summary>
    Private Sub Oneri_Araligi(sender As Object, e As EventArgs) Handles SatışToolStripMenuItem.Click, ÇıkışMiktarlarınaGöreÖneriOluşturToolStripMenuItem.Click
        ONERI_TUR = If(sender Is SatışToolStripMenuItem, "SAT", "CIK")
        Label17.Text = Sozlukde_Bul(If(ONERI_TUR = "SAT", "Satışlar", "Çıkışlar"), L_LISAN)
        If TbTarih5.TextBox1.Text = eyaz.TbTarih.BOS Then TbTarih5.TextBox1.Text = "01.01." & Now.Year
        If TbTarih6.TextBox1.Text = eyaz.TbTarih.BOS Then TbTarih6.TextBox1.Text = TTAR.TARIH
        GroupBox3.Visible = True
        GroupBox3.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not IsDate(TbTarih5.TextBox1.Text) Or Not IsDate(TbTarih6.TextBox1.Text) Then SORU("Uyarı", "Tarih hatalı.", "T") : TbTarih5.Focus() : Exit Sub
        Oneri_Yaz(ONERI_TUR)
        GroupBox3.Visible = False
    End Sub

    ''' <summary>Seçilenleri Stok Miktar Listesinde Göster: the current line's stock in each warehouse.</summary>
    Private Sub StokMiktarListesiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StokMiktarListesiToolStripMenuItem.Click
        If TGrid1.DGV.CurrentCell Is Nothing Then Exit Sub
        Dim KOD As String = NULA(TGrid1.DGV, TGrid1.DGV.CurrentCell.RowIndex, "a_kod")
        If KOD = "" Then Exit Sub
        Dim F As New STOK_MIKTAR
        F.BUL_KOD(KOD)
        F.ShowDialog()
        F.Dispose()
    End Sub

    ''' <summary>
    ''' PDA Sevkleri Aktar: the hand terminal's shipment file (stock code and quantity a line, split by space,
    ''' tab, comma or semicolon) into the lines' PDA Sevk column (a_pdasevk), summed by stock code.
    ''' </summary>
    Private Sub PDASevkleriAktarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDASevkleriAktarToolStripMenuItem.Click
        Dim DOSYA As String = ""
        Using D As New OpenFileDialog With {.Filter = "Text Dosyaları (*.txt)|*.txt|Tüm Dosyalar (*.*)|*.*"}
            If D.ShowDialog() = DialogResult.OK Then DOSYA = D.FileName
        End Using
        If DOSYA <> "" Then PDA_Sevk_Oku(DOSYA)
    End Sub

    Private Sub PDA_Sevk_Oku(ByVal DOSYA As String)
        Dim SEVK As New Dictionary(Of String, Double)(StringComparer.OrdinalIgnoreCase)
        For Each SATIR As String In IO.File.ReadAllLines(DOSYA, System.Text.Encoding.Default)
            Dim A() As String = SATIR.Split(New Char() {" "c, ChrW(9), ","c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            If A.Length = 0 Then Continue For
            Dim MIK As Double = If(A.Length > 1, Val(A(1)), 1)
            SEVK(A(0)) = If(SEVK.ContainsKey(A(0)), SEVK(A(0)), 0) + MIK
        Next
        For R As Integer = 0 To TGrid1.DGV.Rows.Count - 1
            Dim KOD As String = NULA(TGrid1.DGV, R, "a_kod")
            If KOD <> "" AndAlso SEVK.ContainsKey(KOD) Then TGrid1.DGV.Item("a_pdasevk", R).Value = SEVK(KOD)
        Next
    End Sub

    ''' <summary>The lines' keys: the menu key opens their menu (Kisa_Menu), F7 the current stock's quantities.</summary>
    Private Sub TGrid1_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles TGrid1.xEYAZ_KeyDown
        If e.KeyCode = Keys.Apps OrElse (e.Shift AndAlso e.KeyCode = Keys.F10) Then
            e.Handled = True
            Dim H As Rectangle = If(TGrid1.DGV.CurrentCell Is Nothing, Rectangle.Empty, TGrid1.DGV.GetCellDisplayRectangle(TGrid1.DGV.CurrentCell.ColumnIndex, TGrid1.DGV.CurrentCell.RowIndex, False))
            Kisa_Menu.Show(TGrid1.DGV, New Point(H.X, H.Bottom))
        ElseIf e.KeyCode = Keys.F7 Then
            e.Handled = True
            StokMiktarListesiToolStripMenuItem_Click(sender, e)
        End If
    End Sub

    ''' <summary>Stok Bul's "...": the stock list; the code picked is looked for among the lines (TextBox1).</summary>
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Dim F As New STOK_Y
        F.ShowDialog()
        If F.KOD <> "" Then TextBox1.Text = F.KOD
        F.Dispose()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F3 Then e.Handled = True : SimpleButton3_Click(sender, e)
    End Sub

    ''' <summary>The request on screen, printed as the transfer it asks for: lines with the exit and entry depots.</summary>
    Private Sub Button23_Click(sender As Object, e As EventArgs) Handles Button23.Click
        If Val(K_ID.Text) = 0 Then SORU("Uyarı", "Kaydedilmeyen belge yazdrılamaz.", "T") : Exit Sub
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_sira, D.a_stok_id AS sid, D.a_miktar AS smik, D.a_sack AS sack, D.a_fiyat AS sfiy, D.a_tutar AS stut," &
            " S.a_kod AS skod, S.a_adi AS sadi, D.a_sbrm AS sbirim, M.a_kod AS Islem_No, M.a_bno AS Belge_No, M.a_tarih AS Islem_Tarihi, C.a_kod AS CD_Kod, C.a_adi AS CD_Adi," &
            " G.a_kod AS GD_Kod, G.a_adi AS GD_Adi, M.a_ack AS Aciklama FROM " & KUL.tper & "depistdet AS D INNER JOIN " & KUL.tper & "depistmas AS M ON D.a_id = M.a_id" &
            " INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id LEFT OUTER JOIN " & KUL.tfrm & "ambar AS C ON M.a_cdepo_id = C.a_id" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS G ON M.a_gdepo_id = G.a_id WHERE D.a_id = @ID ORDER BY D.a_sira", "@ID", Val(K_ID.Text))
        Rapor_Ac(T, "r_depotrans.frx")
    End Sub

    Private Sub Rapor_Ac(ByVal T As DataTable, ByVal Dosya As String)
        T.TableName = "VERI"
        T.Columns.Add("Firma_Adi", GetType(String))
        For Each R As DataRow In T.Rows
            R("Firma_Adi") = KUL.FIRAD
        Next
        Dim F As New FR_Goster
        F.R_TUR = "DATA" : F.R_DOSYA = Dosya : F.R_VERI = T : F.R_SQL = ""
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>The transfer slip chosen in the request's slips (DGV2): its exit lines under its head, on the given report.</summary>
    Private Sub Transfer_Yazdir(ByVal Dosya As String)
        If DGV2.CurrentCell Is Nothing Then SORU("Uyarı", "Yazdırılacak fiş seçilmemiş.", "T") : Exit Sub
        Dim S As Integer = DGV2.CurrentCell.RowIndex
        Dim T As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT D.a_tur, D.a_id, D.a_sira, D.a_stok_id AS sid, D.a_sbrmmik AS smik, D.a_ack AS sack, D.a_sbrmfiy AS sfiy, D.a_isk AS sisko," &
            " D.a_tutar AS stut, D.a_isktut AS sist, S.a_kod AS skod, S.a_adi AS sadi, D.a_sbrm AS sbirim, M.a_kod AS Islem_No, M.a_bno AS Belge_No, M.a_tarih AS Islem_Tarihi," &
            " C.a_kod AS CD_Kod, C.a_adi AS CD_Adi, G.a_kod AS GD_Kod, G.a_adi AS GD_Adi, M.a_ack AS Aciklama" &
            " FROM " & KUL.tper & "stkhdet AS D INNER JOIN " & KUL.tfrm & "stok AS S ON D.a_stok_id = S.a_id" &
            " INNER JOIN " & KUL.tper & "stkhmas AS M ON M.a_gc = N'C' AND M.a_tur = D.a_fattur AND M.a_id = D.a_fatid" &
            " LEFT OUTER JOIN " & KUL.tfrm & "ambar AS C ON M.a_ambar_id = C.a_id LEFT OUTER JOIN " & KUL.tfrm & "ambar AS G ON M.a_oplan_id = G.a_id" &
            " WHERE D.a_gc = N'C' AND D.a_fattur = @TUR AND D.a_fatid = @ID ORDER BY D.a_sira",
            "@TUR", Val(NULA(DGV2, S, "a_tur")), "@ID", Val(NULA(DGV2, S, "a_id")))
        Rapor_Ac(T, Dosya)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Transfer_Yazdir("r_depotrans.frx")
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Transfer_Yazdir("r_depotransg.frx")
    End Sub

    ''' <summary>
    ''' Fişi Sil: the chosen transfer slip of the request is undone: its exit and entry lines leave the depots'
    ''' quantities, the request's lines are open again by what it sent, and the slip and its link are deleted.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If DGV2.CurrentCell Is Nothing Then SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş", "T") : Exit Sub
        If Kayit_Silebilirmi(Me) = False Then Exit Sub
        Dim S As Integer = DGV2.CurrentCell.RowIndex
        Dim TUR As Long = Val(NULA(DGV2, S, "a_tur")), ID As Long = Val(NULA(DGV2, S, "a_id")), IST_ID As Long = Val(K_ID.Text)
        If MKUTU("Seçilen transfer fişi silinecektir.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        ' Button3 writes the exit lines under the slip's type and the entry lines under type 50, both on the slip's id.
        Dim SATIRLAR As String = " FROM " & KUL.tper & "stkhdet WHERE a_fatid = @ID AND ((a_gc = N'C' AND a_fattur = @TUR) OR (a_gc = N'G' AND a_fattur = 50))"
        Dim D As DataTable = SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_gc, a_sira, a_stok_id, a_ambar_id, a_mik" & SATIRLAR, "@TUR", TUR, "@ID", ID)
        For R As Integer = 0 To D.Rows.Count - 1
            BG.depo_stok_miktar(NULN(D, R, "a_ambar_id"), NULN(D, R, "a_stok_id"), NULD(D, R, "a_mik"), NULA(D, R, "a_gc") & "-")
            If NULA(D, R, "a_gc") = "C" Then
                SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistdet SET a_hesmik = COALESCE(a_hesmik,0) - @MIK, a_kapamik = COALESCE(a_kapamik,0) - @MIK WHERE a_id = @IST AND a_sira = @SIRA",
                    "@MIK", NULD(D, R, "a_mik"), "@IST", IST_ID, "@SIRA", NULN(D, R, "a_sira"))
            End If
        Next
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE" & SATIRLAR, "@TUR", TUR, "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "stkhmas WHERE a_gc = N'C' AND a_tur = @TUR AND a_id = @ID", "@TUR", TUR, "@ID", ID)
        SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM " & KUL.tper & "depistbag WHERE a_dif_tur = 89 AND a_dif_id = @IST AND a_dtf_tur = @TUR AND a_dtf_id = @ID", "@IST", IST_ID, "@TUR", TUR, "@ID", ID)
        stok_fisi(89, IST_ID)
        BFis_Kaydet_Click(sender, e)
    End Sub

    ''' <summary>Fişleri Analiz Et: the requests of a period summed by stock (DEPISTEK_ANALIZ).</summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim F As New DEPISTEK_ANALIZ
        F.MdiParent = genel.F_ANA
        F.Show()
    End Sub

    ''' <summary>Toplu Fiş Yönetimi: the manager's approval (a_yononay) to every request selected in the list that its user approved.</summary>
    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim IDLER As New List(Of Long)
        For Each R As DataGridViewRow In DGV1.SelectedRows
            If Val(NULA(DGV1, R.Index, "a_kulonay")) = 1 And Val(NULA(DGV1, R.Index, "a_yononay")) = 0 Then IDLER.Add(Val(NULA(DGV1, R.Index, "a_id")))
        Next
        If IDLER.Count = 0 Then SORU("Uyarı", "Onaylanacak belge seçilmemiş.", "T") : Exit Sub
        If MKUTU("Seçilen " & IDLER.Count & " adet istek onaylanacaktır.", "HE", "Uyarı") = XL_Hayir Then Exit Sub
        For Each ID As Long In IDLER
            SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "depistmas SET a_yononay = 1, a_muser = @MUSER, a_mdate = @MDATE WHERE a_id = @ID", "@MUSER", Val(KUL.KOD), "@MDATE", Now.Date, "@ID", ID)
        Next
        Button2_Click(sender, e)
    End Sub

End Class

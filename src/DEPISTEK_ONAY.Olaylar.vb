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

End Class

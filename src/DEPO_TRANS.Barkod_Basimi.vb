' Adds unit switching, label printing and record checking to the DEPO_TRANS form. A unit chosen in
' BIRIMLER rewrites the unit, unit price and multiplier of the current XDG2 row, then re-runs the
' line and total calculations. BarkodYazdir opens ContextMenu3, whose two items call Barkod_Basimi
' with either a fixed copy count or 0 for each row's own quantity. Barkod_Basimi fills a label
' template with stock and lot data for every selected XDG2 row, writes the result to out.txt and
' hands it to yaz.bat. SimpleButton2 opens a DEPO_TRANS_KON window for the record under the DGV1
' cursor.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports eyaz.eyazdll4
Partial Public Class DEPO_TRANS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The BIRIMLER text carries the unit name in its first 30 characters and a multiplier from
    ''' character 30 onward. For example, with unit KOLI, multiplier 12 and row price sfiy 5, the
    ''' row gets sabirim KOLI, sbrmfiy 60 and sbrmcarp 12.
    ''' </summary>
    Private Sub BIRIMLER_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BIRIMLER.SelectedIndexChanged
        Dim B$ = ""
        Dim I% = 0
        Dim J% = 0
        Dim BIRIM As Double = 0
        Dim ESKI$ = ""
        ' A blank unit name leaves the row untouched, and this exit happens before SW is raised.
        If Trim(Mid(BIRIMLER.Text, 1, 30)) = "" Then Exit Sub
        SW = True
        I = XDG2.CurrentCell.RowIndex
        J = XDG2.CurrentCell.ColIndex
        ESKI = NULA(XDG2, I, "sabirim")
        ' The new unit is written before the comparison, so re-picking the same unit only rewrites
        ' sabirim and then jumps to CIK.
        XDG2.GridView1.SetRowCellValue(I, "sabirim", Trim(Mid(BIRIMLER.Text, 1, 30)))
        If ESKI = Trim(Mid(BIRIMLER.Text, 1, 30)) Then GoTo CIK
        BIRIM = XDG2.X_NULD(I, "sfiy")


        ' Val returns 0 for a missing or non-numeric multiplier, so both that case and a negative
        ' value fall back to the base price with multiplier 1.
        If Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))) <= 0 Then
            XDG2.GridView1.SetRowCellValue(I, "sbrmfiy", BIRIM)
            XDG2.GridView1.SetRowCellValue(I, "sbrmcarp", 1)
        Else
            XDG2.GridView1.SetRowCellValue(I, "sbrmfiy", BIRIM * Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
            XDG2.GridView1.SetRowCellValue(I, "sbrmcarp", Val(Trim(Mid(BIRIMLER.Text, 30, Len(BIRIMLER.Text)))))
        End If

        B = XDG2.X_NULA(I, "skod")

        ' Only rows that already have a stock id (sid not 0) are recalculated. The line is
        ' computed before the totals, and T_kalem_duzelt then receives the row's stock code and
        ' the changed field name.
        If XDG2.X_NULN(I, "sid") <> 0 Then
            T_KALEM_HESAPLA(I)
            T_TOPLAM_HESAPLA()
            T_kalem_duzelt(I, B, "sabirim")
        End If
' Both the normal path and the same-unit jump end here, so SW is always cleared once it has been
' raised.
CIK:
        SW = False

    End Sub
    ''' <summary>
    ''' AdetTur 0 prints each selected row smik times; any other value prints that many copies for
    ''' every selected row. Nothing is written unless at least one row is selected and a template
    ''' file is picked.
    ''' </summary>
    Public Sub Barkod_Basimi(ByVal AdetTur As Long)
        Dim SQL$ = ""
        Dim DT1 As New DataTable
        Dim DT2 As New DataTable
        Dim FIY$ = ""
        Dim YFIY$ = ""
        Dim TCNV$ = ""
        Dim AAA$ = ""
        Dim J% = 0
        Dim I% = 0
        Dim K% = 0
        Dim [BYTE] As String = ""
        Dim ADET As Long = 0
        Dim DOS$
        Dim OFD As New OpenFileDialog
        If XDG2.X_Secili_Satir = 0 Then
            SORU("Uyarı", "Barkodlanacak Fatura Satırları Seçilmemiştir.", "T")
            XDG2.Focus()
            Exit Sub
        End If
        ' Saving and restoring the working directory matters because OpenFileDialog can change it,
        ' and out.txt and yaz.bat are opened by relative path.
        DOS = CurDir()
        OFD.Filter = "Norvel Barkod Tasarımı (*.LDF)|*.LDF|Tüm Dosyalar (*.*)|*.*"
        OFD.FilterIndex = 1
        If OFD.ShowDialog() = DialogResult.OK Then [BYTE] = OFD.FileName.ToString()
        ChDir(DOS)
        If [BYTE] = "" Then Exit Sub
        Try
            ' The whole template is read into TCNV and file number 1 is closed, so the same number
            ' can be reused for out.txt.
            FileOpen(1, [BYTE], OpenMode.Input)
            TCNV = InputString(1, CInt(LOF(1)))
            FileClose(1)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod tasarım dosyası açılamadı  ", L_LISAN) & [BYTE], "T")
            Exit Sub
        End Try
        Try
            ' OpenMode.Output truncates any earlier out.txt, so each run holds only this batch of
            ' labels.
            FileOpen(1, "out.txt", OpenMode.Output)
        Catch ex As Exception
            SORU("Hata : ", Sozlukde_Bul("barkod dosyası oluşturulamıyor  ", L_LISAN) & "out.txt", "T")
            Exit Sub
        End Try
        FARE(CType(Me, System.Windows.Forms.Form), 1)
        ' Each selected row costs one stock query by its sid. The template is then copied and
        ' filled once per printed copy.
        For I = 0 To XDG2.X_RowCount - 1
            If XDG2.X_IsRowSelected(I) = True Then
                SQL = ""
                SQL = "SELECT a_id, a_kod, a_adi, a_aadi, a_birim, a_tur, a_ekod, a_eadi, a_okod, a_barkod, a_1birim, a_1brmcar, a_2birim, a_2brmcar, a_alkdvor, a_sakdvor, "
                SQL = SQL & " a_aisk, a_sisk, a_acik, a_giren, a_cikan, a_kalan, a_afiyat, a_sfiyat, a_flkul, a_afliste, a_sfliste, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, "
                SQL = SQL & " a_mtime, a_bloke, a_grup1, a_grup2, a_grup3, a_aon, a_son, a_afkurid, a_sfkurid, a_fcarp, a_yazar, a_yayinevi, a_malim, a_muretim_giris, "
                SQL = SQL & " a_malim_iade, a_mdiger_giris, a_malim_indirim, a_msatis, a_msarf, a_mfire, a_msatis_iade, a_msatis_indirim, a_mdiger_cikis, a_otvid, a_kresim, a_bresim,"
                SQL = SQL & " a_ofiyat1, a_ofiyat2, a_ofiyat3, a_ofiyat4, a_ofiyat5, a_ofiyat6, "
                SQL = SQL & " a_ofkurid1, a_ofkurid2, a_ofkurid3, a_ofkurid4, a_ofkurid5, a_ofkurid6,"
                SQL = SQL & " a_puan, a_tplu, a_ykasa, a_bartip, a_marka, a_model, a_raf, a_grup4, a_grup5, a_grup6,"
                SQL = SQL & " a_intpfiyat, a_intvfiyat, a_akpas, a_pesfkurid, a_vadfkurid, "
                SQL = SQL & " a_mailkgilkc, a_mailkgilkctar, a_masongilkc, a_masongilkctar, a_mayuragort, a_mayuragorttar,"
                SQL = SQL & " a_1brmbar, a_1brmfiy, a_1brmkurid, a_2brmbar,a_2brmfiy, a_2brmkurid"
                SQL = SQL & " FROM " & KUL.tfrm & "stok "
                SQL = SQL & " WHERE a_id = " & XDG2.X_NULN(I, "sid") & ""
                DT1 = SQL_TABLO(SQL)
                ' The copy count is set per row, so with AdetTur 0 a row with smik 3 gives three
                ' labels.
                If AdetTur = 0 Then ADET = XDG2.X_NULN(I, "smik") Else ADET = AdetTur
                For J = 1 To ADET

                    AAA = TCNV

                    ' @a_tl is the sale price times one million and @a_ytl is the plain price.
                    ' Under a culture that groups digits with commas, a price of 1.5 becomes 1 500
                    ' 000.00 and 1.50 once commas are turned into spaces.
                    FIY = Format(NULD(DT1, 0, "a_sfiyat") * 1000000, "###,##0.00")
                    YFIY = Format(NULD(DT1, 0, "a_sfiyat"), "###,##0.00")

                    FIY = FIY.Replace(",", " ")
                    YFIY = YFIY.Replace(",", " ")
                    ' Each placeholder is a plain text replace of every occurrence of that token
                    ' in the template copy.
                    AAA = AAA.Replace("@a_id", NULA(DT1, 0, "a_id"))
                    AAA = AAA.Replace("@a_kod", NULA(DT1, 0, "a_kod"))
                    AAA = AAA.Replace("@a_adi", NULA(DT1, 0, "a_adi"))
                    AAA = AAA.Replace("@a_aadi", NULA(DT1, 0, "a_aadi"))
                    AAA = AAA.Replace("@a_birim", NULA(DT1, 0, "a_birim"))
                    AAA = AAA.Replace("@a_tur", NULA(DT1, 0, "a_tur"))
                    AAA = AAA.Replace("@a_ekod", NULA(DT1, 0, "a_ekod"))
                    AAA = AAA.Replace("@a_eadi", NULA(DT1, 0, "a_eadi"))
                    AAA = AAA.Replace("@a_okod", NULA(DT1, 0, "a_okod"))
                    AAA = AAA.Replace("@a_barkod", NULA(DT1, 0, "a_barkod"))
                    AAA = AAA.Replace("@a_1birim", NULA(DT1, 0, "a_1birim"))
                    AAA = AAA.Replace("@a_1brmcar", NULA(DT1, 0, "a_1brmcar"))
                    AAA = AAA.Replace("@a_2birim", NULA(DT1, 0, "a_2birim"))
                    AAA = AAA.Replace("@a_2brmcar", NULA(DT1, 0, "a_2brmcar"))
                    AAA = AAA.Replace("@a_alkdvor", NULA(DT1, 0, "a_alkdvor"))
                    AAA = AAA.Replace("@a_sakdvor", NULA(DT1, 0, "a_sakdvor"))
                    AAA = AAA.Replace("@a_aisk", NULA(DT1, 0, "a_aisk"))
                    AAA = AAA.Replace("@a_sisk", NULA(DT1, 0, "a_sisk"))
                    AAA = AAA.Replace("@a_acik", NULA(DT1, 0, "a_acik"))
                    AAA = AAA.Replace("@a_giren", NULA(DT1, 0, "a_giren"))
                    AAA = AAA.Replace("@a_cikan", NULA(DT1, 0, "a_cikan"))
                    AAA = AAA.Replace("@a_kalan", NULA(DT1, 0, "a_kalan"))
                    AAA = AAA.Replace("@a_afiyat", Format(NULD(DT1, 0, "a_afiyat"), "###,##0.00"))
                    AAA = AAA.Replace("@a_sfiyat", Format(NULD(DT1, 0, "a_sfiyat"), "###,##0.00"))
                    AAA = AAA.Replace("@a_tl", FIY.ToString)
                    AAA = AAA.Replace("@a_ytl", YFIY.ToString)
                    AAA = AAA.Replace("@a_grup1", NULA(DT1, 0, "a_grup1"))
                    AAA = AAA.Replace("@a_grup2", NULA(DT1, 0, "a_grup2"))
                    AAA = AAA.Replace("@a_grup3", NULA(DT1, 0, "a_grup3"))
                    AAA = AAA.Replace("@a_kresim", NULA(DT1, 0, "a_kresim"))
                    AAA = AAA.Replace("@a_bresim", NULA(DT1, 0, "a_bresim"))
                    AAA = AAA.Replace("@a_tarih", TTAR.TARIH())
                    AAA = AAA.Replace("@a_saat", TTAR.SAAT())
                    ' @a_kadet always shows the row quantity smik, even when a fixed copy count
                    ' was chosen.
                    AAA = AAA.Replace("@a_kadet", XDG2.X_NULN(I, "smik"))
                    AAA = AAA.Replace("@a_ofiyat1", Format(NULD(DT1, 0, "a_ofiyat1"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofiyat2", Format(NULD(DT1, 0, "a_ofiyat2"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofiyat3", Format(NULD(DT1, 0, "a_ofiyat3"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofiyat4", Format(NULD(DT1, 0, "a_ofiyat4"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofiyat5", Format(NULD(DT1, 0, "a_ofiyat5"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofiyat6", Format(NULD(DT1, 0, "a_ofiyat6"), "###,##0.00"))
                    AAA = AAA.Replace("@a_ofkurid1", NULA(DT1, 0, "a_ofkurid1"))
                    AAA = AAA.Replace("@a_ofkurid2", NULA(DT1, 0, "a_ofkurid2"))
                    AAA = AAA.Replace("@a_ofkurid3", NULA(DT1, 0, "a_ofkurid3"))
                    AAA = AAA.Replace("@a_ofkurid4", NULA(DT1, 0, "a_ofkurid4"))
                    AAA = AAA.Replace("@a_ofkurid5", NULA(DT1, 0, "a_ofkurid5"))
                    AAA = AAA.Replace("@a_ofkurid6", NULA(DT1, 0, "a_ofkurid6"))
                    AAA = AAA.Replace("@a_puan", NULA(DT1, 0, "a_puan"))
                    AAA = AAA.Replace("@a_tplu", NULA(DT1, 0, "a_tplu"))
                    AAA = AAA.Replace("@a_ykasa", NULA(DT1, 0, "a_ykasa"))
                    AAA = AAA.Replace("@a_bartip", NULA(DT1, 0, "a_bartip"))
                    AAA = AAA.Replace("@a_marka", NULA(DT1, 0, "a_marka"))
                    AAA = AAA.Replace("@a_model", NULA(DT1, 0, "a_model"))
                    AAA = AAA.Replace("@a_raf", NULA(DT1, 0, "a_raf"))
                    AAA = AAA.Replace("@a_grup4", NULA(DT1, 0, "a_grup4"))
                    AAA = AAA.Replace("@a_grup5", NULA(DT1, 0, "a_grup5"))
                    AAA = AAA.Replace("@a_grup6", NULA(DT1, 0, "a_grup6"))
                    AAA = AAA.Replace("@a_intpfiyat", NULA(DT1, 0, "a_intpfiyat"))
                    AAA = AAA.Replace("@a_intvfiyat", NULA(DT1, 0, "a_intvfiyat"))
                    AAA = AAA.Replace("@a_akpas", NULA(DT1, 0, "a_akpas"))
                    AAA = AAA.Replace("@a_pesfkurid", NULA(DT1, 0, "a_pesfkurid"))
                    AAA = AAA.Replace("@a_vadfkurid", NULA(DT1, 0, "a_vadfkurid"))
                    ' The tokens ending in tar are replaced before their shorter prefixes.
                    ' Otherwise @a_mailkgilkc would also match inside @a_mailkgilkctar and leave
                    ' tar behind. The same holds for the masongilkc and mayuragort pairs.
                    AAA = AAA.Replace("@a_mailkgilkctar", NULA(DT1, 0, "a_mailkgilkctar"))
                    AAA = AAA.Replace("@a_mailkgilkc", NULA(DT1, 0, "a_mailkgilkc"))
                    AAA = AAA.Replace("@a_masongilkctar", NULA(DT1, 0, "a_masongilkctar"))
                    AAA = AAA.Replace("@a_masongilkc", NULA(DT1, 0, "a_masongilkc"))
                    AAA = AAA.Replace("@a_mayuragorttar", NULA(DT1, 0, "a_mayuragorttar"))
                    AAA = AAA.Replace("@a_mayuragort", NULA(DT1, 0, "a_mayuragort"))
                    AAA = AAA.Replace("@a_1brmbar", NULA(DT1, 0, "a_1brmbar"))
                    AAA = AAA.Replace("@a_1brmfiy", NULA(DT1, 0, "a_1brmfiy"))
                    AAA = AAA.Replace("@a_1brmkurid", NULA(DT1, 0, "a_1brmkurid"))
                    AAA = AAA.Replace("@a_2brmbar", NULA(DT1, 0, "a_2brmbar"))
                    AAA = AAA.Replace("@a_2brmfiy", NULA(DT1, 0, "a_2brmfiy"))
                    AAA = AAA.Replace("@a_2brmkurid", NULA(DT1, 0, "a_2brmkurid"))

                    SQL = ""
                    ' Lots are looked up by the row's itur, ino, sira and sid, so only lots tied
                    ' to this document line are printed.
                    SQL = "SELECT a_lotno, a_sonkultar, a_giren, a_cikan"
                    SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
                    SQL = SQL & " WHERE "
                    SQL = SQL & " (a_tur = " & XDG2.X_NULN(I, "itur") & ") AND "
                    SQL = SQL & " (a_id = " & XDG2.X_NULN(I, "ino") & ") AND "
                    SQL = SQL & " (a_sira = " & XDG2.X_NULN(I, "sira") & ") AND "
                    SQL = SQL & " (a_stok_id = " & XDG2.X_NULN(I, "sid") & ")"
                    DT2 = SQL_TABLO(SQL, "T", False, False, False)
                    ' The lot at position K fills @lotK, @lotgirK and @lotcikK with K starting at
                    ' 1. Lot placeholders beyond the number of returned rows stay in the label as
                    ' written.
                    For K = 0 To DT2.Rows.Count - 1
                        AAA = AAA.Replace("@lot" & K + 1, NULA(DT2, K, "a_lotno"))
                        AAA = AAA.Replace("@lotgir" & K + 1, NULA(DT2, K, "a_giren"))
                        AAA = AAA.Replace("@lotcik" & K + 1, NULA(DT2, K, "a_cikan"))
                    Next K

                    AAA = TURK(AAA, 0)
                    ' Print adds no line break of its own, so vbCrLf ends each label.
                    Print(1, AAA & vbCrLf)
                Next J
            End If
        Next I
        ' The file is closed before the batch is started so that its whole content is flushed to
        ' disk.
        FileClose(1)
        ' Shell starts the batch hidden and returns without waiting, so the closing message can
        ' appear while printing is still going on.
        Shell("yaz.bat out.txt", AppWinStyle.Hide)
        FARE(CType(Me, System.Windows.Forms.Form), 0)
        SORU("Bilgi", "Barkodlar yazdırılıyor. ", "T")
    End Sub
    ''' <summary>
    ''' The menu is anchored at the top-left corner of SimpleButton3.
    ''' </summary>
    Private Sub BarkodYazdir()
        Dim P As New System.Drawing.Point(0, 0)
        ContextMenu3.Show(SimpleButton3, P)
    End Sub

    Private Sub MenuItem32_Click(sender As Object, e As EventArgs) Handles MenuItem32.Click
        Dim adet$ = ""
        Dim dr As Long = 0
        adet = InputBox("Kaç Adet Barkod Basılsın?", "Barkod Basımı", "1")
        ' Val ignores trailing text and a cancelled InputBox returns an empty string, which gives
        ' 0 and prints nothing. An entry of 2.7 is rounded by CLng to 3 copies.
        dr = CLng(Val(Trim(adet)))
        If dr > 0 Then Barkod_Basimi(dr)
    End Sub

    Private Sub MenuItem31_Click(sender As Object, e As EventArgs) Handles MenuItem31.Click
        ' 0 tells Barkod_Basimi to print each row's own quantity.
        Barkod_Basimi(0)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Dim EX As Exception
        Dim TUR As Long = 0
        Dim FID As Long = 0
        Dim KGTUR As DEPO_TRANS_KON
        Try
            ' Any failure reading the current row, such as no current cell, is caught and reported
            ' as no record being selected.
            If DGV1.Rows.Count = 0 Then Exit Sub

            TUR = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
            FID = NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_id")   '' Evrak Numarasını alalım
        Catch EX
            SORU("Uyarı", "Kontrol Edilecek kayıt seçilmemiş", "T")
            TextBox1.Focus()
            Exit Sub
        End Try
        ' TUR and FID are set on the new MDI child before Show and YUKLE, so both run with this
        ' record's type and id.
        KGTUR = New DEPO_TRANS_KON
        KGTUR.MdiParent = genel.F_ANA
        KGTUR.TUR = TUR
        KGTUR.FID = FID
        KGTUR.Show()
        KGTUR.YUKLE()
    End Sub

End Class

' Handles the entry of barcodes and stock codes, discounts, posting to accounting and printing for
' a sales invoice form. On Enter, text typed in TextBox1 first goes through EVRAK_EKLE, which must
' create the document when the form is in new-record mode. It then goes to BARKOD_EKLE, which
' resolves the code and either raises the quantity of a matching grid row or fills a new row
' through T_kalem_ekle. TextBox24 and TextBox25 rewrite the sisko column of the rows, then call
' T_TOPLAM_HESAPLA and belge_toplam to refresh the totals. Posting and printing both read mf_tur
' and mf_id from the stkhmas row chosen by K_ID and FTUR.Tag.
Imports DevExpress.XtraEditors
Imports eyaz.EYAZDLL4
Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    Private Sub MenuItem51_Click(sender As Object, e As EventArgs) Handles MenuItem51.Click
        ' While Button7 is still enabled the document counts as not finalised, so posting is
        ' refused before any query runs.
        If Button7.Enabled = True Then SORU("Uyarı", "Kesinleşmemiş belge Entegre Edilemez.", "T") : Exit Sub
        Dim tskh As New DataTable
        Dim QRY As String = ""

        QRY = ""
        QRY = "SELECT mf_tur, mf_id"
        QRY &= " FROM " & KUL.tper & "stkhmas"
        ' The header row is found by document id plus document type, so both K_ID.Text and
        ' FTUR.Tag must be set. Nonzero mf_tur and mf_id together mean the document is already
        ' posted.
        QRY &= " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag) & ""
        tskh = SQL_TABLO(QRY, "T", False, False, False)
        If NULN(tskh, 0, "mf_tur") <> 0 And NULN(tskh, 0, "mf_id") <> 0 Then MKUTU("Evrak Zaten Muhasebeleştirilmiştir..", "T", "Uyarı") : Exit Sub
        ' Opens the posting form with this document as its source and clicks its two buttons in
        ' code, so the user does not have to press them.
        Dim FF As New MUH_ENTEGRE
        FF.GELEN_YER = "FAT_SAT"
        FF.GELEN_IDD = Val(K_ID.Text)
        FF.GELEN_TUR = Val(FTUR.Tag)
        FF.MdiParent = genel.F_ANA
        FF.Show()
        FF.SimpleButton1.PerformClick()
        FF.B_KAYIT.PerformClick()

        ' Re-reads the header after the posting form has run. The success message appears only if
        ' both link columns are now nonzero, and nothing is shown otherwise.
        QRY = ""
        QRY = "SELECT mf_tur, mf_id"
        QRY &= " FROM " & KUL.tper & "stkhmas"
        QRY &= " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag) & ""
        tskh = SQL_TABLO(QRY, "T", False, False, False)
        If NULN(tskh, 0, "mf_tur") <> 0 And NULN(tskh, 0, "mf_id") <> 0 Then MKUTU("Muhasebe Entegrasyonu tamamlandı.", "T", "Bilgi")
        Exit Sub

    End Sub
    Private Sub MenuItem52_Click(sender As Object, e As EventArgs) Handles MenuItem52.Click
        Dim tskh As New DataTable
        Dim QRY As String = ""

        QRY = ""
        QRY = "SELECT mf_id, mf_tur"
        QRY &= " FROM " & KUL.tper & "stkhmas"
        QRY &= " WHERE a_id=" & Val(K_ID.Text) & " AND a_tur=" & Val(FTUR.Tag) & ""
        tskh = SQL_TABLO(QRY, "T", False, False, False)
        ' Printing is blocked only when both link columns are zero. The stored voucher type and id
        ' then go to the printing class together with a batch file name.
        If NULN(tskh, 0, "mf_tur") = 0 And NULN(tskh, 0, "mf_id") = 0 Then MKUTU("Entegrasyon İşlemi Yapılmamış Belgenin Muhasebe Evrakı Yazdırılamaz", "T", "Uyarı") : Exit Sub
        Dim Matb As New sinifmatbu
        Matb.YAZDIR(NULN(tskh, 0, "mf_tur"), NULN(tskh, 0, "mf_id"), "yaz.bat")
        TextBox19.Focus()
        Exit Sub
    End Sub
    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus
        ' On entering the box, the formatting that V_SIL removes is stripped, so the user edits a
        ' bare number.
        TextBox4.Text = Val(V_SIL(TextBox4.Text))
    End Sub
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' TextBox11 receives the amount typed here minus the total in Label5, which is the
            ' same label TextBox24 reads as the document total. For example, 100 typed against
            ' 87.5 gives 12.5. Any result at or below zero shows 0.
            TextBox11.Text = Val(V_SIL(TextBox4.Text)) - Val(V_SIL(Label5.Text))
            If Val(TextBox11.Text) <= 0 Then TextBox11.Text = "0"
        End If
        ' filtre_s decides which characters the box accepts and rejects all others.
        If filtre_s(TextBox4, e.KeyChar) = False Then e.Handled = True
    End Sub
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = TextBox1.Text.Length
    End Sub
    ''' <summary>
    ''' F3 opens the modal stock picker, F9 opens the non-modal one, and Left arrow moves to the
    ''' quantity box TextBox2.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.F3
                Button5_Click(sender, e)
                Exit Sub
            Case Keys.F9
                Button12_Click(sender, e)
                Exit Sub
            Case Keys.Left
                TextBox2.Focus()
                Exit Sub
        End Select
    End Sub
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Input is ignored while the save button shows the XL_ONAYIPTAL caption.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If e.KeyChar = Chr(13) Then
            ' Pressing Enter on an empty box moves the user on to the amount-based discount box.
            If TextBox1.Text = "" Then e.Handled = True : TextBox24.Focus() : Exit Sub
            TextBox1.SelectAll()
            e.Handled = True

            If Trim(TextBox1.Text) <> "" Then
                ' In new-record mode the quantity must be positive and EVRAK_EKLE must succeed
                ' before a line can be added, so the document exists before its lines.
                If KKON.Text = X_YENI_KAYIT Then
                    If Val(TextBox2.Text) <= 0 Then SORU("Uyarı", "Miktar Hatalı Lütfen Düzeltiniz!!!", "T") : TextBox2.Focus() : Exit Sub
                    If EVRAK_EKLE() = False Then TextBox1.Focus() : Exit Sub
                End If
                BARKOD_EKLE(TextBox1.Text)
            End If
            ' After every entry the quantity resets to 1 and the lookup mode returns to barcode,
            ' ready for the next scan.
            TextBox1.Text = ""
            TextBox2.Text = "1"
            ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN)
            TextBox1.Focus()
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub
    Private Sub SimpleButton6_Click(sender As Object, e As EventArgs) Handles SimpleButton6.Click
        GroupBox2.Visible = False
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The picker is modal, so the code below runs only after it closes. EVRAK_EKLE is called
        ' in new-record mode before the picker result is checked.
        Dim SS As New STOK_Y
        SS.STU = ""
        SS.ShowDialog()
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then SS.Dispose() : Exit Sub
        End If
        ' When more than one row is selected, Secilenleri_Ekle adds them all. A single selection
        ' only fills TextBox1 with the code or barcode, depending on the lookup mode, and the user
        ' still confirms it with Enter.
        If SS.DGV1.SelectedRowsCount > 1 Then Secilenleri_Ekle(SS.DGV1) : SS.Dispose() : Exit Sub
        If SS.KOD = "" Then SS.Dispose() : TextBox1.Focus() : Exit Sub
        If ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN) Then TextBox1.Text = SS.KOD
        If ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN) Then TextBox1.Text = SS.BARKOD

        SS.Dispose()
        TextBox1.Focus()
    End Sub
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        TextBox1.Focus()
        ' The non-modal picker is given this form and TextBox1 as its target, so it writes its
        ' result back there itself.
        Dim SS As New STOK_Y_0
        SS.STU = ""
        SS.MdiParent = genel.F_ANA
        SS.CAGIRAN = Me
        SS.METINKUTU = TextBox1
        SS.CTUR = "FATURAPAR"

        SS.Show()
        ComboBox1.SelectedIndex = 0
    End Sub
    Sub BARKOD_EKLE(ByVal brc As String)
        Dim strSQL As String = ""
        Dim tbl As New DataTable
        Dim I As Long = 0
        Dim K As Long = 0
        Dim T_SAY As Integer = 0
        Dim VAR_MI As Boolean
        Dim Fiyat_Bil As Double = 0
        Dim SON_SIRA As Integer = 0
        Dim NRDE As String = ""
        Dim BBAS As String = Mid(brc, 1, 2)
        Dim TBRC As String = ""
        Dim TMKT As String = ""
        Dim CARPAN As Double = 0
        Dim CRPN As Double = 0
        Dim GTUR As Byte
        Dim GERI_SAY As Double
        Dim FBIL As eyaz.X_Fiyat_Bilgi
        Dim fnrd As String


no_start:

        ' GTUR tells ST_KART.BUL_BARKOD what to search: 2 for stock code, 1 for barcode. If
        ' ComboBox1 matches neither text, GTUR stays 0.
        If (ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN)) Then GTUR = 2
        If (ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN)) Then
            GTUR = 1
            TBRC = ""
            TMKT = ""
            ' For barcodes starting with 25 to 29, when the matching setting is non-empty, the
            ' code and a quantity are cut out at configured positions. The quantity is divided by
            ' the configured factor. For example, a quantity part of "01250" with factor 1000 sets
            ' TextBox2 to 1.25, and the shorter code replaces brc.
            Select Case BBAS
                Case "25"
                    If TERAZI_25 <> "" Then
                        TBRC = Mid(brc, TERAZI_25_BBAS, TERAZI_25_BMIK)
                        TMKT = Mid(brc, TERAZI_25_MBAS, TERAZI_25_MMIK)
                        CRPN = TERAZI_25_CARPAN
                    End If
                Case "26"
                    If TERAZI_26 <> "" Then
                        TBRC = Mid(brc, TERAZI_26_BBAS, TERAZI_26_BMIK)
                        TMKT = Mid(brc, TERAZI_26_MBAS, TERAZI_26_MMIK)
                        CRPN = TERAZI_26_CARPAN
                    End If
                Case "27"
                    If TERAZI_27 <> "" Then
                        TBRC = Mid(brc, TERAZI_27_BBAS, TERAZI_27_BMIK)
                        TMKT = Mid(brc, TERAZI_27_MBAS, TERAZI_27_MMIK)
                        CRPN = TERAZI_27_CARPAN
                    End If
                Case "28"
                    If TERAZI_28 <> "" Then
                        TBRC = Mid(brc, TERAZI_28_BBAS, TERAZI_28_BMIK)
                        TMKT = Mid(brc, TERAZI_28_MBAS, TERAZI_28_MMIK)
                        CRPN = TERAZI_28_CARPAN
                    End If
                Case "29"
                    If TERAZI_29 <> "" Then
                        TBRC = Mid(brc, TERAZI_29_BBAS, TERAZI_29_BMIK)
                        TMKT = Mid(brc, TERAZI_29_MBAS, TERAZI_29_MMIK)
                        CRPN = TERAZI_29_CARPAN
                    End If
            End Select

            If TBRC <> "" And TMKT <> "" Then brc = TBRC : TextBox2.Text = Val(Trim(TMKT)) / CRPN
        End If

        ' If the direct lookup fails, the text is tried as a lot name. Its item's barcode or stock
        ' code, depending on GTUR, then replaces brc for a second lookup. Single quotes are
        ' doubled so the text stays inside the SQL literal.
        If ST_KART.BUL_BARKOD(brc, GTUR) = False Then
            strSQL = ""
            strSQL = "SELECT " & KUL.tfrm & "stok.a_kod, " & KUL.tfrm & "stok.a_barkod, " & KUL.tfrm & "stoklot.a_lotadi"
            strSQL &= " FROM " & KUL.tfrm & "stok INNER JOIN"
            strSQL &= " " & KUL.tfrm & "stoklot ON " & KUL.tfrm & "stok.a_id = " & KUL.tfrm & "stoklot.a_sid"
            strSQL &= " WHERE (" & KUL.tfrm & "stoklot.a_lotadi = N'" & Replace(brc, "'", "''") & "')"
            tbl = SQL_TABLO(strSQL, "T", False, False, False)
            If tbl.Rows.Count > 0 Then
                If GTUR = 1 Then brc = NULA(tbl, 0, "a_barkod")
                If GTUR = 2 Then brc = NULA(tbl, 0, "a_kod")
            End If
        End If

        If ST_KART.BUL_BARKOD(brc, GTUR) = True Then
            VAR_MI = False
            ' With CheckBox3 checked, repeated scans of an item merge into the first grid row that
            ' has the same stock id.
            If CheckBox3.Checked = True Then
                For K = 0 To XGrid1.RowCount - 1
                    If XGrid1.X_NULN(K, "sid") = ST_KART.SKART.S00_id Then
                        VAR_MI = True
                        SON_SIRA = K
                        Exit For
                    End If
                Next
            End If
            If VAR_MI = True Then GoTo VARROW
NYSRARA:
            ' Reads the highest a_sira of this document's detail rows plus one.
            strSQL = ""
            strSQL = "SELECT MAX(a_sira) AS EBID"
            strSQL &= " FROM " & KUL.tper & "stkcdet"
            strSQL &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            tbl = SQL_TABLO(strSQL, "Y", False, False, False)
            Dim son_satirno As Long = NULN(tbl, 0, "EBID") + 1
            ' Asks the price helper for a sales price for this document type, customer (id from
            ' TextBox19.Tag), branch, transaction date and the stock card just found.
            FBIL = New eyaz.X_Fiyat_Bilgi
            FBIL.Fil_AL_SAT = "SAT"
            FBIL.Fil_Tur = Val(FTUR.Tag)
            FBIL.Fil_F_List_Id = 0
            FBIL.Fil_Cari_Id = Val(TextBox19.Tag)
            FBIL.Fil_Cari_Kod = TextBox19.Text
            FBIL.Fil_Sube_Id = KUL.ID_SUBE
            FBIL.Fil_Isl_Tarih = TextBox5.Text ' isl_tarih
            FBIL.Fil_STB = ST_KART

            FBIL.X_Fiyat_Getir()
            Fiyat_Bil = FBIL.RET_Fiyat
            ' A new grid row is added only when the last row already has a stock name. Otherwise
            ' the empty last row is reused, so a blank trailing row is never duplicated.
            If XGrid1.X_NULA(XGrid1.RowCount - 1, "sadi") <> "" Then
                XGrid1.GridView1.AddNewRow()
                XGrid1.GridView1.FocusedRowHandle = XGrid1.GridView1.RowCount
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                K = XGrid1.GridView1.RowCount - 1
            Else
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                K = XGrid1.GridView1.RowCount - 1
            End If

            fnrd = ST_KART.SKART.S99_Nerede_Buldun
            Select Case fnrd
                Case "a_1brmbar", "a_2brmbar", "a_lotadi" ' diğer birim barkoddan bulundu
                Case Else

            End Select

            CARPAN = Val(TextBox2.Text)
            ' SW is raised only for the duration of T_kalem_ekle and lowered straight afterwards.
            SW = True
            T_kalem_ekle(K, brc, Val(TextBox2.Text))
            SW = False
            XGrid1.GridView1.ClearSelection()
            XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
            XGrid1.Focus()
            XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
            XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            Exit Sub
VARROW:
            If VAR_MI = True Then
                NRDE = ST_KART.SKART.S99_Nerede_Buldun
                Select Case NRDE
                    Case "a_1brmbar", "a_2brmbar", "a_lotadi" ' diğer birim barkoddan bulundu
                    Case Else

                End Select
                ' The existing row is merged only when the unit the barcode was found under equals
                ' the row's sabirim. Otherwise control jumps back to NYSRARA and a separate line
                ' is added.
                If ST_KART.SKART.S99_0_Bul_Brm <> XGrid1.X_NULA(SON_SIRA, "sabirim") Then GoTo NYSRARA
                ' Adds the quantity from TextBox2 to the row's sbrmmik.
                XGrid1.GridView1.SetRowCellValue(SON_SIRA, "sbrmmik", XGrid1.X_NULA(SON_SIRA, "sbrmmik") + Val(TextBox2.Text))
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()

                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
                Exit Sub
            End If
            Exit Sub
        End If

        ' If nothing was found, a new stock card form opens pre-filled with the text as both code
        ' and barcode. After it closes the whole lookup restarts at no_start, and the question is
        ' asked again each time the code is still not found.
        If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
            Dim SK_Ekle As New STOK_A
            SK_Ekle.TextBox1.Text = brc
            SK_Ekle.TextBox2.Text = brc
            SK_Ekle.ShowDialog()
            GoTo no_start
        End If

        Exit Sub

    End Sub
    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click

        ' Opens the stock form non-modally and returns focus to the customer box.
        Dim SS As New STOK_SORULAN
        SS.MdiParent = genel.F_ANA
        SS.Show()
        TextBox19.Focus()
    End Sub
    Private Sub TextBox19_TextChanged(sender As Object, e As EventArgs) Handles TextBox19.TextChanged

    End Sub
    Private Sub TextBox19_Click(sender As Object, e As EventArgs) Handles TextBox19.Click

        TextBox19.SelectAll()
    End Sub

    Private Sub TextBox19_GotFocus(sender As Object, e As EventArgs) Handles TextBox19.GotFocus

        TextBox19.SelectAll()
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox19.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Pressing Enter with no customer selects customer id 1. The id goes into Tag, where
            ' BARKOD_EKLE reads it for pricing, and the code looked up for that id goes into the
            ' text.
            If TextBox19.Text = "" Then
                CARI = 1
                TextBox19.Tag = Trim(Str(CARI))
                TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
            End If

            TextBox1.Focus()

        End If

    End Sub

    Private Sub TextBox24_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox24.KeyPress
        Dim I As Long = 0
        Dim TUT_TOP As Double = 0
        Dim YENI_TUT As Double = 0
        Dim K_ORN As Double = 0
        Dim K_TUT As Double = 0
        Dim SK_TUT As Double = 0
        Dim BELGETUT As Double = 0
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            ' Every row's sisko is cleared and the totals are recomputed first, so the new
            ' discount replaces any earlier one instead of stacking on it.
            For I = 0 To XGrid1.RowCount - 1
                XGrid1.GridView1.SetRowCellValue(I, "sisko", 0)
            Next
            T_TOPLAM_HESAPLA()
            belge_toplam()
            BELGETUT = Val(V_SIL(Label5.Text))
            YENI_TUT = Val(V_SIL(TextBox24.Text))
            ' K_TUT is the reduction needed to bring the document total down to the amount typed.
            ' It is applied only when the typed amount gives K_TUT below the total, and rows whose
            ' share is not positive are skipped.
            K_TUT = BELGETUT - YENI_TUT
            If TextBox24.Text = "" Then TextBox25.Focus() : Exit Sub
            If K_TUT < BELGETUT Then
                For I = 0 To XGrid1.RowCount - 1
                    TUT_TOP = TUT_TOP + XGrid1.X_NULD(I, "tut_top")
                Next
                For I = 0 To XGrid1.RowCount - 1
                    If TUT_TOP <= 0 Then Continue For
                    ' Each row takes a share of the reduction in proportion to its tut_top, turned
                    ' into a percentage of that row. For example, rows of 60 and 40 with a target
                    ' of 90 give shares of 6 and 4, which is 10% for each row.
                    K_ORN = XGrid1.X_NULD(I, "tut_top") * 100 / TUT_TOP
                    SK_TUT = K_TUT / 100 * K_ORN
                    If SK_TUT > 0 Then
                        Dim XGT As Double = XGrid1.X_NULD(I, "tut_top") / 100
                        XGT = SK_TUT / XGT
                        XGrid1.GridView1.SetRowCellValue(I, "sisko", XGrid1.X_NULD(I, "sisko") + XGT)
                    End If
                Next

                T_TOPLAM_HESAPLA()
                TextBox24.Text = ""
                TextBox24.Focus()
                belge_toplam()
            End If
        End If
        If filtre_s(TextBox24, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox25_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox25.KeyPress
        Dim I As Long = 0
        Dim SK_ORN As Double = 0
        Dim YSK_ORN As Double = 0
        YSK_ORN = Val(V_SIL(TextBox25.Text))
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If TextBox25.Text = "" Then SimpleButton2.Focus() : Exit Sub
            ' The percentage typed here replaces sisko on every row, and values above 100 are
            ' ignored. Empty input moves focus on to SimpleButton2.
            If YSK_ORN <= 100 Then
                For I = 0 To XGrid1.RowCount - 1
                    XGrid1.GridView1.SetRowCellValue(I, "sisko", YSK_ORN)
                Next
                T_TOPLAM_HESAPLA()
                TextBox25.Text = ""
                TextBox25.Focus()
                belge_toplam()
            End If
        End If

        If filtre_s(TextBox25, e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Label1 mirrors the chosen lookup mode, barcode or stock code.
        Label1.Text = ComboBox1.Text
    End Sub

End Class

' Turns barcode scans into order lines and handles the order form's other actions: customer
' lookups, exchange rates, past-order totals, inserting lines, creating an invoice or waybill,
' risk-limit messages and the open or closed flag. A scan is split by its first two characters,
' matched to a stock card through ST_KART, and then written into XGrid1 as a new row or added to a
' matching row. Many handlers read the record type from FTUR.Tag and the record id from K_ID.Text.
' Grid writes made in code are wrapped in the shared SW flag.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class SIPARIS
    Inherits Form

    ''' <summary>
    ''' Only Enter is handled. Other keys fall through, and focus goes back to the barcode box at
    ''' the end.
    ''' </summary>
    Private Sub TxtBarkod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtBarkod.KeyPress

        ' While BFis_Kaydet shows XL_ONAYIPTAL, scans are ignored and the box does not even get
        ' focus back.
        If BFis_Kaydet.Text = XL_ONAYIPTAL Then Exit Sub
        If e.KeyChar = ControlChars.Cr Then
            ' Marking Enter as handled stops the carriage return from reaching the text box.
            e.Handled = True
            Dim BARKOD0 As String = ""
            Dim BARKOD1 As String = ""
            Dim BARKOD2 As String = ""
            Dim DEGER_01 As Double = 0
            Dim I As Integer = 0
            Dim Z_Nerede As String = ""
            Dim BRMFITMP As Double = 0
            Dim STK_SATIR As Integer = 0
            Dim CRPNX As Double

            BARKOD1 = ""
            BARKOD2 = ""
            DEGER_01 = 0
            I = 0
            ' Stays "ESKI" unless the scanned stock needs a new grid row. It then becomes "YENI",
            ' which picks the full fill-in branch below instead of adding one.
            Z_Nerede = "ESKI"

            '--------------------------

            BARKOD0 = Mid(TxtBarkod.Text, 1, 2)

            ' Prefixes 25 to 29 each have their own TERAZI_ settings. When that setting is
            ' non-empty, Mid (1-based) cuts a code part and a quantity part from the scan, and the
            ' matching multiplier is taken as the divisor.
            Select Case BARKOD0

                Case "25"

                    ' Kontrol Ediliyor  ---------------------------------------------------
                    If TERAZI_25 <> "" Then
                        ' For example, if TERAZI_25_BBAS is 3 and TERAZI_25_BMIK is 5, BARKOD1 is
                        ' the 3rd to 7th characters of the scan.
                        BARKOD1 = Mid(TxtBarkod.Text, TERAZI_25_BBAS, TERAZI_25_BMIK)
                        BARKOD2 = Mid(TxtBarkod.Text, TERAZI_25_MBAS, TERAZI_25_MMIK)
                        CRPNX = TERAZI_25_CARPAN
                    End If
                    ' Kontrol Ediliyor  ------ BİTTİ ------------------------------------------

                Case "26"

                    ' Kontrol Ediliyor  ---------------------------------------------------
                    If TERAZI_26 <> "" Then
                        BARKOD1 = Mid(TxtBarkod.Text, TERAZI_26_BBAS, TERAZI_26_BMIK)
                        BARKOD2 = Mid(TxtBarkod.Text, TERAZI_26_MBAS, TERAZI_26_MMIK)
                        CRPNX = TERAZI_26_CARPAN
                    End If
                    ' Kontrol Ediliyor  ------ BİTTİ ------------------------------------------

                Case "27"

                    ' Kontrol Ediliyor  ---------------------------------------------------
                    If TERAZI_27 <> "" Then
                        BARKOD1 = Mid(TxtBarkod.Text, TERAZI_27_BBAS, TERAZI_27_BMIK)
                        BARKOD2 = Mid(TxtBarkod.Text, TERAZI_27_MBAS, TERAZI_27_MMIK)
                        CRPNX = TERAZI_27_CARPAN
                    End If
                    ' Kontrol Ediliyor  ------ BİTTİ ------------------------------------------

                Case "28"

                    ' Kontrol Ediliyor  ---------------------------------------------------
                    If TERAZI_28 <> "" Then
                        BARKOD1 = Mid(TxtBarkod.Text, TERAZI_28_BBAS, TERAZI_28_BMIK)
                        BARKOD2 = Mid(TxtBarkod.Text, TERAZI_28_MBAS, TERAZI_28_MMIK)
                        CRPNX = TERAZI_28_CARPAN
                    End If
                    ' Kontrol Ediliyor  ------ BİTTİ ------------------------------------------

                Case "29"

                    ' Kontrol Ediliyor  ---------------------------------------------------
                    If TERAZI_29 <> "" Then
                        BARKOD1 = Mid(TxtBarkod.Text, TERAZI_29_BBAS, TERAZI_29_BMIK)
                        BARKOD2 = Mid(TxtBarkod.Text, TERAZI_29_MBAS, TERAZI_29_MMIK)
                        CRPNX = TERAZI_29_CARPAN
                    End If
                    ' Kontrol Ediliyor  ------ BİTTİ ------------------------------------------

            End Select

            ' Both parts must be non-empty. A prefix outside 25 to 29, or an empty TERAZI_
            ' setting, leaves the whole scan as the stock code with quantity 1.
            If BARKOD1 <> "" And BARKOD2 <> "" Then
                TxtBarkod.Text = BARKOD1
                ' Example: BARKOD2 "01250" with CRPNX 1000 gives Val 1250 / 1000 = 1.25.
                DEGER_01 = Val(Trim(BARKOD2)) / CRPNX
            Else
                DEGER_01 = 1
            End If

            ' BURADA STOK BULUNACAK
            If ST_KART.BUL(TxtBarkod.Text) Then
                ' The loop does not stop at a match, so STK_SATIR ends on the last row whose sid
                ' equals the card id. With no match it stays 0.
                For I = 0 To XGrid1.Rows.Count - 1
                    If NULN(XGrid1, I, "sid") = ST_KART.SKART.S00_id Then
                        STK_SATIR = I
                    End If
                Next I
                ' A filled row whose code differs from the card (the no-match case at row 0) gets
                ' a new row. An empty code at the chosen row means the last grid row is used.
                If NULA(XGrid1, STK_SATIR, "skod") <> "" Then
                    If NULA(XGrid1, STK_SATIR, "skod") <> ST_KART.SKART.S01_kod Then
                        XGrid1.GridView1.AddNewRow()
                        ' AddNewRow appends, so the new row is taken as the last index.
                        STK_SATIR = XGrid1.Rows.Count - 1
                        Z_Nerede = "YENI"
                    End If
                Else
                    STK_SATIR = XGrid1.Rows.Count - 1
                    Z_Nerede = "YENI"
                End If
                ' Selection and focus move to the affected row, with the code column focused,
                ' before values are written.
                Me.XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = STK_SATIR
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(STK_SATIR)

                XGrid1.GridView1.FocusedColumn = Me.XGrid1.GridView1.Columns("skod")
                '------------------------------------------
                If Z_Nerede = "YENI" Then
                    ' YENİ SATIR İÇİN YAPILIYOR

                    XGrid1.GridView1.SetRowCellValue(STK_SATIR, "skod", ST_KART.SKART.S01_kod)

                    ' SW is True only while these cell values are written in code.
                    SW = True

                    ' The card's S99_Nerede_Buldun says which barcode field matched. The first or
                    ' second alternate unit barcode takes that unit and its multiplier. Anything
                    ' else uses the base unit with multiplier 1.
                    Select Case ST_KART.SKART.S99_Nerede_Buldun
                        Case "a_1brmbar"
                            ' The unit price is the row's sfiyat times the unit multiplier. For
                            ' example, 2.5 × 12 = 30.
                            BRMFITMP = NULD(XGrid1, STK_SATIR, "sfiyat") * ST_KART.SKART.S25_a_1brmcar
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmmik", DEGER_01)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sabirim", ST_KART.SKART.S24_a_1birim)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmfiy", BRMFITMP)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
                        Case "a_2brmbar"
                            BRMFITMP = NULD(XGrid1, STK_SATIR, "sfiyat") * ST_KART.SKART.S30_a_2brmcar
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmmik", DEGER_01)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sabirim", ST_KART.SKART.S29_a_2birim)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmfiy", BRMFITMP)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
                        Case Else
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmmik", DEGER_01)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sabirim", ST_KART.SKART.S03_birim)
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmfiy", NULD(XGrid1, STK_SATIR, "sfiyat"))
                            XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmcarp", 1)
                    End Select
                    SW = False
                Else
                    ' For a row already holding this stock, the stored quantity is read back and
                    ' raised by one. The scale quantity in DEGER_01 is replaced here, not added.
                    DEGER_01 = NULD(XGrid1, STK_SATIR, "sbrmmik")
                    DEGER_01 += 1
                    XGrid1.GridView1.SetRowCellValue(STK_SATIR, "sbrmmik", DEGER_01)
                End If
            End If
            TxtBarkod.Text = ""
        End If
        TxtBarkod.Focus()
    End Sub

    Private Sub TxtBarkod_TextChanged(sender As Object, e As EventArgs) Handles TxtBarkod.TextChanged

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click
        ' GBKDVT is shown only when the record type tag is 33. For other types, the click does
        ' nothing.
        If Val(FTUR.Tag) = 33 Then
            GBKDVT.Visible = True
        End If
    End Sub

    Private Sub KDVOranMatrahBiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KDVOranMatrahBiToolStripMenuItem.Click

        ' Opens the KDV form modally for the current record id and type. "SIPARIS" tells it which
        ' form called it.
        Dim KDV_F As New Kdv_Matrah_Goster

        KDV_F.IDD = CLng(Val(K_ID.Text))
        KDV_F.TUR = CInt(Val(FTUR.Tag))
        KDV_F.Frm = "SIPARIS"
        KDV_F.ShowDialog()

    End Sub

    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged

        ' Parite Bir Yapılacak
        Dim DOVIZ_ID As Long = 0


        '----------------------------------
        Try
            ' Val on SelectedValue with a Try guard means a missing or non-numeric selection
            ' becomes 0, the base-currency case.
            DOVIZ_ID = CLng(Val(ComboBox23.SelectedValue))
        Catch ex As Exception
            DOVIZ_ID = 0
        End Try

        If DOVIZ_ID = 0 Then
            Tsayi1.TextBox1.Text = "1"
        Else
            ' Tag 33 asks Kur_Getir for rate type "S" and tag 34 for "A", both on the date in
            ' TextBox5. Other tags leave the rate text as it was.
            If Val(FTUR.Tag) = 33 Then
                '         / Satış 
                Tsayi1.TextBox1.Text = Kur_Getir(DOVIZ_ID, TextBox5.Text, "S")
            End If
            If Val(FTUR.Tag) = 34 Then
                '         / Alış
                Tsayi1.TextBox1.Text = Kur_Getir(DOVIZ_ID, TextBox5.Text, "A")
            End If
        End If

        ' A zero rate, whether from a missing rate or any other path, is forced to 1, so the rate
        ' field never holds 0.
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = "1"

    End Sub

    Private Sub Tsayi1_xEYAZ_LostFocus(sender As Object, e As EventArgs) Handles Tsayi1.xEYAZ_LostFocus
        ' Same rule as the combo handler: leaving the rate field at 0 resets it to 1.
        If Tsayi1.D_Deger = 0 Then Tsayi1.TextBox1.Text = 1
    End Sub

    ''' <summary>
    ''' Fills siptopmik, siptopkap and siptopkal for each grid row from past confirmed lines in
    ''' sipdet. It returns True when any row's smik exceeds what is still open.
    ''' </summary>
    Function siptop_yukle() As Boolean
        Dim I As Long = 0

        Dim sKOMUT As String = ""
        Dim bTABLO As New DataTable

        Dim GECMIS_TARIH As Long = 0
        Dim EKSI_TARIH As String = ""
        Dim SIP_KAPAT As Boolean = False

        '------------------------------------------
        GECMIS_TARIH = CLng(Val(Parametre(-1, "097")))
        ' A look-back of 0 days in parameter "097" turns the feature off. No totals are written
        ' and False is returned.
        If GECMIS_TARIH = 0 Then
            siptop_yukle = False
            Exit Function
        Else
            ' Example: an order dated 15.03 with a look-back of 30 counts only lines dated after
            ' 14.02. The Date is held as a String and converted by TR2UK for the query.
            EKSI_TARIH = DateAdd(DateInterval.Day, GECMIS_TARIH * (-1), CDate(TextBox5.Text))
            For I = 0 To XGrid1.RowCount - 1

                sKOMUT = ""
                ' Lines are summed per row with the same type, customer (TextBox19.Tag) and stock
                ' id, and only where a_kesin = 1.
                sKOMUT = "SELECT SUM(a_mik) AS t_mik, SUM(a_kapamik) AS t_kapan"
                sKOMUT &= " FROM " & KUL.tper & "sipdet"
                sKOMUT &= " WHERE "
                sKOMUT &= " (a_tur = " & Val(FTUR.Tag) & ") "
                sKOMUT &= " AND (a_tarih > '" & TTAR.TR2UK(EKSI_TARIH) & "') "
                sKOMUT &= " AND (a_cari_id = " & Val(TextBox19.Tag) & ") "
                sKOMUT &= " AND (a_stok_id = " & XGrid1.X_NULN(I, "sid") & ") "
                sKOMUT &= " AND (a_kesin = 1)"

                bTABLO = SQL_TABLO(sKOMUT, "T", False, False, False)

                SW = True
                XGrid1.GridView1.SetRowCellValue(I, "siptopmik", NULD(bTABLO, 0, "t_mik"))
                XGrid1.GridView1.SetRowCellValue(I, "siptopkap", NULD(bTABLO, 0, "t_kapan"))
                ' The remaining amount is total minus closed. For example, 100 − 60 = 40. A row
                ' with smik 50 then sets the result to True.
                XGrid1.GridView1.SetRowCellValue(I, "siptopkal", NULD(bTABLO, 0, "t_mik") - NULD(bTABLO, 0, "t_kapan"))
                SW = False

                If XGrid1.X_NULN(I, "smik") > NULD(bTABLO, 0, "t_mik") - NULD(bTABLO, 0, "t_kapan") Then
                    SIP_KAPAT = True
                End If

            Next I
            siptop_yukle = SIP_KAPAT
        End If
    End Function

    Private Sub SatırSiparişDeğerleriniYükleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SatırSiparişDeğerleriniYükleToolStripMenuItem.Click

        ' The return value is ignored here. The menu only refreshes the three total columns.
        siptop_yukle()

    End Sub

    Private Sub SimpleButton7_Click(sender As Object, e As EventArgs) Handles SimpleButton7.Click
        ' Right-aligns the panel in Panel7 with a fixed width of 860. For example, Panel7.Width
        ' 1000 puts it at x = 140.
        GroupBox8.Size = New Size(860, 184)
        GroupBox8.Location = New Point(Panel7.Width - 860, 20)

        GroupBox8.BringToFront()
        GroupBox8.Visible = True
        TextBox27.Focus()
    End Sub

    Private Sub SimpleButton8_Click(sender As Object, e As EventArgs) Handles SimpleButton8.Click
        GroupBox8.Visible = False
    End Sub

    Private Sub Button42_Click(sender As Object, e As EventArgs) Handles Button42.Click

        Dim sKOMUT As String = ""
        Dim sTABLO As New DataTable
        '--------------------------
        sKOMUT = ""
        ' Looks up the customer by the code typed in TextBox19. Quotes are doubled so the code
        ' stays inside the N'' literal. Only the first row is used.
        sKOMUT = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
        sKOMUT &= " FROM " & KUL.tfrm & "cari"
        sKOMUT &= " WHERE (a_kod = N'" & Replace(TextBox19.Text, "'", "''") & "')"
        sTABLO = SQL_TABLO(sKOMUT, "t", False, False, False)

        If sTABLO.Rows.Count > 0 Then
            ' Values are cut to 100 characters for names and addresses and 50 for tax fields. If
            ' no customer matches, the boxes keep their old text.
            TextBox27.Text = Mid(NULA(sTABLO, 0, "a_adi"), 1, 100)
            TextBox26.Text = Mid(NULA(sTABLO, 0, "a_fadres1"), 1, 100)
            TextBox25.Text = Mid(NULA(sTABLO, 0, "a_fadres2"), 1, 100)
            TextBox24.Text = Mid(NULA(sTABLO, 0, "a_vn"), 1, 50)
            TextBox23.Text = Mid(NULA(sTABLO, 0, "a_vd"), 1, 50)
        End If

    End Sub

    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        ' Clears all ten address and tax boxes, including the five that the lookup buttons never
        ' fill.
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        TextBox31.Text = ""
        TextBox30.Text = ""
        TextBox29.Text = ""
        TextBox28.Text = ""
        TextBox22.Text = ""
    End Sub

    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click

        Dim sKOMUT As String = ""
        Dim sTABLO As New DataTable

        Dim CF As New CARI_Y

        CF.ShowDialog()

        ' An empty KOD means the picker was closed without a choice, so nothing is loaded.
        If CF.KOD <> "" Then
            '--------------------------
            sKOMUT = ""
            sKOMUT = "SELECT a_id, a_kod, a_adi, a_fadres1, a_fadres2, a_vd, a_vn"
            sKOMUT &= " FROM " & KUL.tfrm & "cari"
            sKOMUT &= " WHERE (a_kod = N'" & Replace(CF.KOD, "'", "''") & "')"
            sTABLO = SQL_TABLO(sKOMUT, "t", False, False, False)

            If sTABLO.Rows.Count > 0 Then
                TextBox27.Text = Mid(NULA(sTABLO, 0, "a_adi"), 1, 100)
                TextBox26.Text = Mid(NULA(sTABLO, 0, "a_fadres1"), 1, 100)
                TextBox25.Text = Mid(NULA(sTABLO, 0, "a_fadres2"), 1, 100)
                TextBox24.Text = Mid(NULA(sTABLO, 0, "a_vn"), 1, 50)
                TextBox23.Text = Mid(NULA(sTABLO, 0, "a_vd"), 1, 50)
            End If
        End If

        ' The picker is disposed only after KOD has been read.
        CF.Dispose()

        TextBox27.Focus()
    End Sub

    Private Sub CB_Fatura_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CB_Fatura.SelectedIndexChanged
        FATURA_BUL()
    End Sub

    '---------------
    '---------------
    '------- ORTAK KOMUTLAR ---------------------------------------------------------
    Private Sub SimpleButton9_Click(sender As Object, e As EventArgs)

    End Sub


    '---------------------------
    ' ARAYA SATIR EKLE
    '---------------------------
    Private Sub ArayaSatırEkleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArayaSatırEkleToolStripMenuItem.Click
        ' Inserts a line before the selected one in sipdet, then rebuilds through stok_fisi and
        ' selects the same index again.
        Dim SSR_NO As Long = 0
        Dim X_Secili_Row As Integer = 0

        ' Needs at least two grid rows. Unsaved records and a disabled Button7 are skipped as
        ' well.
        If XGrid1.Rows.Count <= 1 Then Exit Sub

        If KKON.Text = X_YENI_KAYIT Then
            Exit Sub
        End If
        If Button7.Enabled Then
            '-----------------
            SSR_NO = NULN(XGrid1, XGrid1.X_Secili_Satir, "sirano")
            '-----------------
            Call Araya_Satir_Ekle(KUL.tper & "sipdet", SSR_NO, Val(FTUR.Tag), Val(K_ID.Text))
            '-----------------
            X_Secili_Row = 0
            Try
                ' The selected index is saved before stok_fisi so it can be restored afterwards.
                ' Errors from reading or restoring it are swallowed.
                X_Secili_Row = XGrid1.X_Secili_Satir
            Catch ex As Exception
                X_Secili_Row = 0
            End Try
            '-----------------
            '-----------------
            Call stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            '-----------------
            Try
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = X_Secili_Row
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(X_Secili_Row)
                '-----------------
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' GC is put into the table name stk&lt;GC&gt;mas, so it chooses which master table is read.
    ''' The code of the first matching row is returned.
    ''' </summary>
    Function ID_TO_KOD(GC As String, TUR As Long, ID As Long) As String
        Dim sKOMUT As String = ""
        Dim sTABLO As New DataTable

        sKOMUT = "SELECT  a_tur, a_id, a_kod"
        sKOMUT &= " FROM " & KUL.tper & "stk" & GC & "mas"
        sKOMUT &= " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"

        sTABLO = SQL_TABLO(sKOMUT, "T", False, False, False)

        Return NULA(sTABLO, 0, "a_kod")
    End Function

    Private Sub BT_FatIrs_Click(sender As Object, e As EventArgs) Handles BT_FatIrs.Click
        ' An order marked closed cannot produce a document. Only a warning is shown.
        If CHB_Kapat.Checked Then
            MKUTU("Sipariş Otomatik Olarak Kapatılmıştır.", "T", "Uyarı")
        Else
            ' stok_fisi runs first, and the grid is locked before any document is created.
            Call stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))

            XGrid1.GridView1.OptionsBehavior.Editable = False

            '----------------------------------------------------
            '---------------- FATURA OLUŞTUR ---------------------
            '----------------------------------------------------
            If KurGuncelleCheck.Checked Then
                Dim KGC As Long = 0

                ' A return of -1 from KurGuncelle stops here, before the record is reopened with
                ' Belge_Ac and belge_duzelt.
                KGC = X_Siparis.KurGuncelle(FTUR.Tag.ToString, K_ID.Text, TTAR.TR2UK(TB_FatIrsTar.TText), "")
                If KGC = -1 Then Exit Sub

                GTUR = CInt(Val(FTUR.Tag))
                GID = CInt(Val(K_ID.Text))
                Belge_Ac("SIPARIS", Val(FTUR.Tag), Val(K_ID.Text), 0)

                belge_duzelt()

            End If
            '----------------------------------------------------
            '----------------------------------------------------

            Select Case Val(H_Combo.Text)
                ' H_Combo value 1 makes an invoice ("FAT"), 2 a waybill and 20 a "FIS" document.
                ' Any other value creates nothing, but GroupBox9 is still hidden.
                Case 1
                    Call HIZ_Fatura_Olustur("FAT")
                Case 2
                    Call HIZ_Irsaliye_Olustur()
                Case 20
                    Call HIZ_Fatura_Olustur("FIS")
            End Select

            GroupBox9.Visible = False

        End If

    End Sub

    Private Sub SimpleButton9_Click_1(sender As Object, e As EventArgs) Handles SimpleButton9.Click
        GroupBox9.Visible = False
    End Sub

    Sub Mesaj_Yolla(RLIM As Double, BAKI As Double, BAKT As String)
        Dim K_KOMUT As String = ""
        Dim K_TABLO As New DataTable
        '-------------------------
        Dim r1 As Long = 0
        '---------------
        Dim A_MESAJ As String = ""
        '---------------
        A_MESAJ = ""
        ' The message shows the order fields as they are on screen, plus the balance, balance type
        ' and limit passed in.
        A_MESAJ &= " Konu        : Risk Limiti Aşımı " & vbNewLine
        A_MESAJ &= " Sip.Tur     : " & FTUR.Text & vbNewLine
        A_MESAJ &= " Sip.Tar     : " & TextBox5.Text & vbNewLine
        A_MESAJ &= " Sip.İş.No   : " & TextBox7.Text & vbNewLine
        A_MESAJ &= " Sip.Bl.No   : " & TextBox8.Text & vbNewLine
        A_MESAJ &= " Cari Hesap  : " & TextBox19.Text & " // " & Label27.Text & vbNewLine
        A_MESAJ &= " Sip Tutari  : " & Label5.Text & vbNewLine
        A_MESAJ &= " Cari Bakiye : " & BAKI & " (" & BAKT & ")" & vbNewLine
        A_MESAJ &= " Cari Limit  : " & RLIM & vbNewLine


        K_KOMUT = ""
        ' The RIGHT OUTER JOINs keep every user, even those with no group or group type. The
        ' message goes only to users whose group type id is 1.
        K_KOMUT = "SELECT  tbl_user.a_id, tbl_user.a_kod, tbl_user.a_adi, tbl_user.a_grpid, tbl_user_grp.a_kod AS G_Kod, tbl_user_grp.a_adi AS G_Adi, tbl_user_grptur.a_id AS G_Turid, "
        K_KOMUT &= " tbl_user_grptur.a_adi AS G_TurAdi"
        K_KOMUT &= " FROM "
        K_KOMUT &= " tbl_user_grptur RIGHT OUTER JOIN"
        K_KOMUT &= " tbl_user_grp ON tbl_user_grptur.a_id = tbl_user_grp.a_tur RIGHT OUTER JOIN"
        K_KOMUT &= " tbl_user ON tbl_user_grp.a_id = tbl_user.a_grpid"

        K_TABLO = SQL_TABLO_2005(B_SQL, K_KOMUT, "T", False, False, False, False)
        For r1 = 0 To K_TABLO.Rows.Count - 1
            If NULN(K_TABLO, r1, "G_Turid") = 1 Then
                Call Mesaj_Gonder(NULN(K_TABLO, r1, "a_id"), A_MESAJ)
            End If
        Next r1
    End Sub

    Private Sub CHB_Kapat_CheckedChanged(sender As Object, e As EventArgs) Handles CHB_Kapat.CheckedChanged
        Dim sKOMUT As String = ""

        ' Unsaved records are skipped, so the flag is written only for a record that already
        ' exists. The handler also runs when Checked is changed by code.
        If KKON.Text = X_YENI_KAYIT Then
            Exit Sub
        End If

        ' Checked writes a_kapat = 1 and unchecked writes 0, for this record's type and id in
        ' sipmas.
        If CHB_Kapat.Checked Then
            '-----------------
            sKOMUT = ""
            sKOMUT = "UPDATE " & KUL.tper & "sipmas"
            sKOMUT &= " SET"
            sKOMUT &= " a_kapat=1"
            sKOMUT &= " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
            Call SQL_KOS(sKOMUT, False)
            '-----------------
        Else
            If CHB_Kapat.Checked = False Then
                '-----------------
                sKOMUT = ""
                sKOMUT = "UPDATE " & KUL.tper & "sipmas"
                sKOMUT &= " SET"
                sKOMUT &= " a_kapat=0"
                sKOMUT &= " WHERE a_tur=" & Val(FTUR.Tag) & " AND a_id=" & Val(K_ID.Text)
                Call SQL_KOS(sKOMUT, False)
                '-----------------
            End If
        End If
    End Sub

    Private Sub MenuItem1_Click(sender As Object, e As EventArgs) Handles MenuItem1.Click
        Dim sKOMUT As String = ""
        Dim r1 As Long = 0
        Dim UPDT_SAY As Long = 0

        If MKUTU("Seçilen Siparişlerin Durumu Artık Kapatılmayacak Yapılacaktır.", "HE", "Uyarı") = XL_Hayir Then
            Exit Sub
        End If

        ' Each selected DGV1 row is updated through B_SQL by its own a_tur and a_id, and counted
        ' for the summary.
        For r1 = 0 To DGV1.RowCount - 1
            If DGV1.Rows(r1).Selected Then
                '---------------------------------------------
                sKOMUT = ""
                sKOMUT = "UPDATE " & KUL.tper & "sipmas"
                sKOMUT &= " SET"
                sKOMUT &= " a_kapat = 1 "
                sKOMUT &= " WHERE "
                sKOMUT &= "     a_tur = " & DGV1.X_NULN(r1, "a_tur") & ""
                sKOMUT &= " and a_id  = " & DGV1.X_NULN(r1, "a_id") & ""
                Call SQL_KOS_2005(B_SQL, sKOMUT, False)
                '---------------------------------------------
                UPDT_SAY += 1
                '---------------------------------------------
            End If
        Next
        MKUTU("Toplam " & UPDT_SAY & " adet sipariş durumu Kapatılmayacak olarak güncellendi.", "HE", "Bilgi")
        ' Calls Button2's Click handler after the updates.
        Button2.PerformClick()
    End Sub

End Class

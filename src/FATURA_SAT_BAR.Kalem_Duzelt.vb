' Handles an edit to one line of the sales invoice grid. It resolves the typed stock code to a
' stock card and, when the item has changed, refills the row with price, currency, unit, tax and
' discount values, then writes the row back to the database. The loaded stock card lives in
' eyazdll4.ST_KART, and every BUL call replaces it, so the order of the lookups decides which card
' later steps read. Rows carried in from another document are rewritten in that document's tables,
' and their stock and depot quantities are re-posted. The form's own rows update only stkcdet.
' Rows tied to an order keep their stock code and adjust that order line's a_kapamik.
#Region "Imports"

Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz

#End Region

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Satirx is the grid row being edited and KOD is the stock code now typed in its skod cell.
    ''' The method also reads FTUR.Tag as the document type, K_ID.Text as the document id, TextBox19
    ''' for the customer and TextBox5 for the date. It either exits early with the row's old code
    ''' put back, or ends by recalculating the row and the totals and saving it.
    ''' </summary>
    Public Sub T_kalem_duzelt(Satirx As Integer, Sutunx As Integer, KOD As String)

        Dim BRMFIYAT As Double = 0
        Dim i As Integer = 0
        Dim xsql As String = ""
        Dim ID As Long = 0
        Dim Tbl, Tblx As New DataTable

        ' Set when the focused column is one whose edit changes the linked source row, which
        ' triggers the warning below.
        Dim DGuncelle As Boolean = False
        Dim rTablo As New DataTable
        Dim DOVRET As String = ""
        Dim FiyatClass As New eyaz.X_Fiyat_Bilgi
        Dim DTfiyat As New DataTable

        Dim Irsaliye_Fiyatli_Fatura_Gecis As Integer = 0

        i = Satirx


        ' The focused column's name is passed to every T_KALEM_HESAPLA call as the column that
        ' started the recalculation.
        DOVRET = XGrid1.GridView1.FocusedColumn.Name


        ' A row counts as linked to another document only when its itur is nonzero and differs
        ' from the form's type. For example, with FTUR.Tag 10, an itur of 0 or 10 is not linked,
        ' while an itur of 8 is.
        If Not Val(FTUR.Tag) = eyazdll4.NULN(XGrid1, Satirx, "itur") And Not eyazdll4.NULN(XGrid1, Satirx, "itur") = 0 Then

            ' The checks below cover quantity, price, VAT, the discount columns, the two tax
            ' rates, the unit columns, warehouse, currency and rebate; any other column leaves
            ' DGuncelle False.
            If DOVRET = "smik" Then
                DGuncelle = True
            End If
            If DOVRET = "sfiyat" Then
                DGuncelle = True
            End If
            If DOVRET = "skdvo" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko" Then
                DGuncelle = True
            End If
            If DOVRET = "otvy" Then
                DGuncelle = True
            End If
            If DOVRET = "oivy" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko1" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko2" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko3" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko4" Then
                DGuncelle = True
            End If
            If DOVRET = "sisko5" Then
                DGuncelle = True
            End If
            If DOVRET = "sbrmmik" Then
                DGuncelle = True
            End If
            If DOVRET = "sabirim" Then
                DGuncelle = True
            End If
            If DOVRET = "sbrmfiy" Then
                DGuncelle = True
            End If
            If DOVRET = "sbrmcarp" Then
                DGuncelle = True
            End If
            If DOVRET = "a_ambar_adi" Then
                DGuncelle = True
            End If


            If DOVRET = "sdovkur" Then
                DGuncelle = True
            End If

            If DOVRET = "sdovadi" Then
                DGuncelle = True
            End If

            If DOVRET = "a_indirim" Then
                DGuncelle = True
            End If

            ' The warning appears only while Irsaliye_Fiyat_Degisim is 0. Its answer is not read,
            ' so the edit goes on in every case.
            If DGuncelle = True Then
                If Irsaliye_Fiyat_Degisim = 0 Then
                    eyazdll4.SORU("Uyarı", "Bağlı irsaliye satırı değiştirilecektir.", "T")
                End If
            End If
        End If


        ' Loads the card by the row's stored sid, so S01_kod is the code the row held before this
        ' edit.
        ID = XGrid1.X_NULN(Satirx, "sid")
        eyazdll4.ST_KART.BUL(ID)


        ' Rows with a_sipdur "1" come from an order and may change quantity but not item.
        If eyazdll4.NULA(XGrid1, i, "a_sipdur") = "1" Then
            ' A different code is refused: the old code is written back into the cell, focus
            ' returns to the grid and nothing is saved.
            If Not KOD = eyazdll4.ST_KART.SKART.S01_kod Then
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
                XGrid1.Focus()
                Exit Sub
            Else
                ' Document types 10 and 12 recalculate with "D" and all others with "H"; every
                ' T_KALEM_HESAPLA call below uses this same rule.
                If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                    T_KALEM_HESAPLA(Satirx, "D", DOVRET)
                Else
                    T_KALEM_HESAPLA(Satirx, "H", DOVRET)
                End If
                xsql = ""
                ' Reads this line's saved quantity (form type, K_ID and sira) so it can be
                ' compared with the grid value.
                xsql = "SELECT a_tur, a_id, a_sira, a_mik, a_sbrmmik "
                xsql = xsql & " FROM " & eyazdll4.KUL.tper & "stkcdet"
                xsql = xsql & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""
                Tblx = eyazdll4.SQL_TABLO(xsql, "T", False, False, False)

                ' Only a quantity change touches the order; other edits to an order row skip this
                ' block.
                If Not XGrid1.X_NULD(Satirx, "smik") = eyazdll4.NULD(Tblx, 0, "a_mik") Then
                    xsql = ""
                    xsql = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
                    xsql = xsql & " FROM " & eyazdll4.KUL.tper & "sipbag"
                    xsql = xsql & " WHERE "
                    xsql = xsql & " a_fistur  = " & Val(FTUR.Tag) & " and "
                    xsql = xsql & " a_fisid   = " & Val(K_ID.Text) & " and "
                    xsql = xsql & " a_fissira = " & XGrid1.X_NULN(Satirx, "sira") & " "
                    ' sipbag maps this invoice line to its order line; only the first returned row
                    ' is used for the order keys.
                    Tbl = eyazdll4.SQL_TABLO(xsql, "T", False, False, False)

                    xsql = ""
                    xsql = "Update " & eyazdll4.KUL.tper & "sipdet"
                    ' Backs out the saved quantity, then adds the new one. For example, with 5
                    ' saved and 8 in the grid, a_kapamik drops by 5 and rises by 8, a net change
                    ' of +3.
                    xsql = xsql & " SET a_kapamik = a_kapamik - " & eyazdll4.NULD(Tblx, 0, "a_mik")
                    xsql = xsql & " WHERE (a_tur = " & eyazdll4.NULN(Tbl, 0, "a_siptur") & ") AND (a_id = " & eyazdll4.NULN(Tbl, 0, "a_sipid") & ") AND (a_sira = " & eyazdll4.NULN(Tbl, 0, "a_sipsira") & ")"
                    eyazdll4.SQL_KOS(xsql, False)

                    xsql = ""
                    xsql = "Update " & eyazdll4.KUL.tper & "sipdet"
                    xsql = xsql & " SET a_kapamik = a_kapamik + " & XGrid1.X_NULD(Satirx, "smik")
                    xsql = xsql & " WHERE (a_tur = " & eyazdll4.NULN(Tbl, 0, "a_siptur") & ") AND (a_id = " & eyazdll4.NULN(Tbl, 0, "a_sipid") & ") AND (a_sira = " & eyazdll4.NULN(Tbl, 0, "a_sipsira") & ")"
                    eyazdll4.SQL_KOS(xsql, False)

                    ' Runs after the order's a_kapamik has been updated.
                    SIP_BUL()

                End If
            End If
        End If

        ' A successful BUL(KOD) replaces the card loaded by sid, and every step from AYNI on reads
        ' the card for the typed code.
        If Not eyazdll4.ST_KART.BUL(KOD) Then
            If eyazdll4.SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = eyazdll4.XL_Evet Then
                ' The new-card form is pre-filled with the typed code in both text boxes;
                ' ShowDialog blocks until the user closes it.
                Dim F As New STOK_A
                F.TextBox1.Text = KOD
                F.TextBox2.Text = KOD
                F.ShowDialog()

                ' Checks again after the dialog; if a card now exists it is loaded, and the code
                ' continues as if it had been found at first.
                If eyazdll4.ST_KART.BUL(KOD) Then
                    GoTo AYNI
                Else
                    ' No card was created, so the card is reloaded by stored sid and its code goes
                    ' back into the row.
                    ID = XGrid1.X_NULN(Satirx, "sid")
                    eyazdll4.ST_KART.BUL(ID)
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
                End If

            Else
                ' The user declined, so the row's previous code is restored in the same way.
                ID = XGrid1.X_NULN(Satirx, "sid")
                eyazdll4.ST_KART.BUL(ID)
                XGrid1.GridView1.SetRowCellValue(Satirx, "skod", eyazdll4.ST_KART.SKART.S01_kod)
            End If

            ' Every path where the code was not found and no card was made ends here without
            ' saving.
            Exit Sub
        End If


AYNI:

        ' Builds the sales price query from the document type, customer, current branch, document
        ' date and the loaded card; the price list id is fixed at 0.
        FiyatClass.Fil_AL_SAT = "SAT"
        FiyatClass.Fil_Tur = Val(FTUR.Tag)
        FiyatClass.Fil_F_List_Id = 0
        FiyatClass.Fil_Cari_Id = Val(TextBox19.Tag)
        FiyatClass.Fil_Cari_Kod = TextBox19.Text
        FiyatClass.Fil_Sube_Id = eyazdll4.KUL.ID_SUBE
        FiyatClass.Fil_Isl_Tarih = TextBox5.Text
        FiyatClass.Fil_STB = eyazdll4.ST_KART
        FiyatClass.X_Fiyat_Getir()

        ' The base unit price from the price lookup; the alternate-unit cases below may scale or
        ' replace it.
        BRMFIYAT = FiyatClass.RET_Fiyat

        ' The row is refilled only when the card's id differs from the row's sid, meaning a
        ' different item was entered. Re-entering the same item keeps the values the user already
        ' edited.
        If Not XGrid1.X_NULN(i, "sid") = Val(eyazdll4.ST_KART.SKART.S00_id) Then

            Dim dnm As Double = 0

            ' The default quantity is 0 for cards with a_reftip "A" and 1 for all others.
            If eyazdll4.ST_KART.SKART.S43_a_reftip = "A" Then dnm = 0 Else dnm = 1

            ' Cards with S16_fliste "E" are forced to currency id 0 with rate 1. Other cards take
            ' the currency from the price result and its rate on the document date.
            If eyazdll4.ST_KART.SKART.S16_fliste = "E" Then
                XGrid1.GridView1.SetRowCellValue(i, "sdovtur", 0)
                XGrid1.GridView1.SetRowCellValue(i, "sdovkur", 1)
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            Else
                XGrid1.GridView1.SetRowCellValue(i, "sdovtur", FiyatClass.RET_DovizID)
                XGrid1.GridView1.SetRowCellValue(i, "sdovkur", eyazdll4.doviz_kuru(FiyatClass.RET_DovizID, TextBox5.Text))
                XGrid1.GridView1.SetRowCellValue(i, "sdovadi", eyazdll4.VT_BILGI("tbl_doviz", "a_id", "a_kod", FiyatClass.RET_DovizID))
            End If


            XGrid1.GridView1.SetRowCellValue(i, "sid", eyazdll4.ST_KART.SKART.S00_id)
            XGrid1.GridView1.SetRowCellValue(i, "skod", eyazdll4.ST_KART.SKART.S01_kod)
            XGrid1.GridView1.SetRowCellValue(i, "sadi", eyazdll4.ST_KART.SKART.S02_adi)
            ' The description column starts out as the stock name.
            XGrid1.GridView1.SetRowCellValue(i, "sack", eyazdll4.ST_KART.SKART.S02_adi)
            XGrid1.GridView1.SetRowCellValue(i, "smik", dnm)
            XGrid1.GridView1.SetRowCellValue(i, "sbrm", eyazdll4.ST_KART.SKART.S03_birim)
            XGrid1.GridView1.SetRowCellValue(i, "sfiyat", BRMFIYAT)
            XGrid1.GridView1.SetRowCellValue(i, "skdvo", Val(eyazdll4.ST_KART.SKART.S08_sakdvor))
            XGrid1.GridView1.SetRowCellValue(i, "a_selo", eyazdll4.ST_KART.SKART.S22_selo)

            ' When the price lookup gives no first discount, the card's own discount rate is used
            ' instead.
            If FiyatClass.RET_Isk1 = 0 Then
                FiyatClass.RET_Isk1 = Val(eyazdll4.ST_KART.SKART.S10_sisk)
            End If

            XGrid1.GridView1.SetRowCellValue(i, "sisko", FiyatClass.RET_Isk1)
            XGrid1.GridView1.SetRowCellValue(i, "sisko1", FiyatClass.RET_Isk2)
            XGrid1.GridView1.SetRowCellValue(i, "sisko2", FiyatClass.RET_Isk3)
            XGrid1.GridView1.SetRowCellValue(i, "sisko3", FiyatClass.RET_Isk4)
            XGrid1.GridView1.SetRowCellValue(i, "sisko4", FiyatClass.RET_Isk5)
            XGrid1.GridView1.SetRowCellValue(i, "sisko5", FiyatClass.RET_Isk6)

            ' The line total is seeded with the unit price here, before T_KALEM_HESAPLA
            ' recalculates it below.
            XGrid1.GridView1.SetRowCellValue(i, "stutar", BRMFIYAT)
            XGrid1.GridView1.SetRowCellValue(i, "a_indirim", 0)
            ' Base-unit defaults; the Select below overwrites these unit columns depending on
            ' which code matched.
            XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", dnm)
            XGrid1.GridView1.SetRowCellValue(i, "sabirim", eyazdll4.ST_KART.SKART.S03_birim)
            XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", BRMFIYAT)
            XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", 1)
            XGrid1.GridView1.SetRowCellValue(i, "a_fatfiyat", 0)
            XGrid1.GridView1.SetRowCellValue(i, "a_reftip", eyazdll4.ST_KART.SKART.S43_a_reftip)
            XGrid1.GridView1.SetRowCellValue(i, "sopsgun", eyazdll4.ST_KART.SKART.S102_a_opsgun)

            ' S99_Nerede_Buldun names the card field the typed code matched, which selects the
            ' unit. With the first unit barcode, a base price of 10 and a multiplier of 12,
            ' sbrmfiy becomes 120 and sbrmcarp 12, while sfiyat stays 10.
            Select Case eyazdll4.ST_KART.SKART.S99_Nerede_Buldun

                Case "a_1brmbar"
                    BRMFIYAT = BRMFIYAT * eyazdll4.ST_KART.SKART.S25_a_1brmcar
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", dnm)
                    XGrid1.GridView1.SetRowCellValue(i, "sabirim", eyazdll4.ST_KART.SKART.S24_a_1birim)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", BRMFIYAT)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", eyazdll4.ST_KART.SKART.S25_a_1brmcar)

                Case "a_2brmbar"
                    BRMFIYAT = BRMFIYAT * eyazdll4.ST_KART.SKART.S30_a_2brmcar
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", dnm)
                    XGrid1.GridView1.SetRowCellValue(i, "sabirim", eyazdll4.ST_KART.SKART.S29_a_2birim)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", BRMFIYAT)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", eyazdll4.ST_KART.SKART.S30_a_2brmcar)

                Case "a_lotadi"
                    ' Lot codes work the other way: the lot unit price is divided by its
                    ' multiplier to get the base price. For example, 60 / 6 gives 10 in sfiyat,
                    ' while sbrmfiy keeps 60. Only this case overwrites sfiyat.
                    BRMFIYAT = eyazdll4.ST_KART.SKART.S47_a_EK_brmfiy / eyazdll4.ST_KART.SKART.S45_a_EK_brmcar
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", dnm)
                    XGrid1.GridView1.SetRowCellValue(i, "sabirim", eyazdll4.ST_KART.SKART.S44_a_EK_birim)
                    XGrid1.GridView1.SetRowCellValue(i, "sfiyat", BRMFIYAT)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", eyazdll4.ST_KART.SKART.S47_a_EK_brmfiy)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", eyazdll4.ST_KART.SKART.S45_a_EK_brmcar)

                Case Else

                    XGrid1.GridView1.SetRowCellValue(i, "sbrmmik", dnm)
                    XGrid1.GridView1.SetRowCellValue(i, "sabirim", eyazdll4.ST_KART.SKART.S03_birim)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmfiy", BRMFIYAT)
                    XGrid1.GridView1.SetRowCellValue(i, "sbrmcarp", 1)


            End Select

            ' The card's S15_otv is an id into the otv table, and both the tax type and the rate
            ' come from that one row.
            XGrid1.GridView1.SetRowCellValue(i, "a_otvturu", eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "otv", "a_id", "a_tur", Val(eyazdll4.ST_KART.SKART.S15_otv)))
            XGrid1.GridView1.SetRowCellValue(i, "otvy", Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "otv", "a_id", "a_oran", Val(eyazdll4.ST_KART.SKART.S15_otv))))
            ' The tax amount uses BRMFIYAT after the unit adjustment and the rate just stored in
            ' the grid. For example, 120 at a rate of 5 gives 6. The oivt amount below follows the
            ' same formula.
            XGrid1.GridView1.SetRowCellValue(i, "otvt", BRMFIYAT / 100 * XGrid1.X_NULD(i, "otvy"))

            XGrid1.GridView1.SetRowCellValue(i, "oivy", eyazdll4.ST_KART.SKART.S21_oivy)
            XGrid1.GridView1.SetRowCellValue(i, "oivt", BRMFIYAT / 100 * eyazdll4.ST_KART.SKART.S21_oivy)
            ' A newly chosen item starts in the current user's default warehouse.
            XGrid1.GridView1.SetRowCellValue(i, "a_ambar_adi", eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "ambar", "a_id", "a_adi", eyazdll4.KUL.ID_DEPO))
            XGrid1.GridView1.SetRowCellValue(i, "a_ambar_id", eyazdll4.KUL.ID_DEPO)

        End If
        ' This runs for every row that reaches this point. The warehouse id is derived again from
        ' the name in a_ambar_adi, so a name picked in the grid decides the id that is saved.
        XGrid1.GridView1.SetRowCellValue(i, "a_ambar_id", Val(eyazdll4.VT_BILGI(eyazdll4.KUL.tfrm & "ambar", "a_adi", "a_id", eyazdll4.NULA(XGrid1, Satirx, "a_ambar_adi"))))

        ' If the name lookup gives 0, the row falls back to the user's default warehouse.
        If eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") = 0 Then
            XGrid1.GridView1.SetRowCellValue(i, "a_ambar_id", eyazdll4.KUL.ID_DEPO)
        End If


        ' The currency id is likewise taken from the code shown in sdovadi, so editing the
        ' currency name changes the id that is saved.
        XGrid1.GridView1.SetRowCellValue(i, "sdovtur", Val(eyazdll4.VT_BILGI("tbl_doviz", "a_kod", "a_id", eyazdll4.NULA(XGrid1, Satirx, "sdovadi"))))


        XGrid1.GridView1.SetRowCellValue(i, "a_reftip", eyazdll4.ST_KART.SKART.S43_a_reftip)

        ' Same linked-row test as at the top. Here the row is saved into its source document,
        ' keyed by itur, ino and sira.
        If Not Val(FTUR.Tag) = eyazdll4.NULN(XGrid1, Satirx, "itur") And Not eyazdll4.NULN(XGrid1, Satirx, "itur") = 0 Then

            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(Satirx, "D", DOVRET)
            Else
                T_KALEM_HESAPLA(Satirx, "H", DOVRET)
            End If

            ' The row and the document totals are recalculated first, so the tut_* and sdovtut
            ' cells read by the updates below are current.
            T_TOPLAM_HESAPLA()

            xsql = ""
            ' Reads the stored line of the source document for its old stock id, warehouse and
            ' quantity.
            xsql = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            xsql = xsql & " FROM " & eyazdll4.KUL.tper & "stkcdet"
            xsql = xsql & " WHERE a_tur = " & eyazdll4.NULN(XGrid1, Satirx, "itur") & " AND a_id = " & eyazdll4.NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & eyazdll4.NULN(XGrid1, Satirx, "sira") & ""
            Tbl = eyazdll4.SQL_TABLO(xsql, "T", False, False, False)

            ' The old quantity and old warehouse from the stored row are posted with "C-", then
            ' the grid quantity and grid warehouse are posted with "C+". The stock id comes from
            ' the stored row in all four calls.
            eyazdll4.BG.stok_miktar(eyazdll4.NULN(Tbl, 0, "a_stok_id"), eyazdll4.NULD(Tbl, 0, "a_mik"), "C-")
            eyazdll4.BG.depo_stok_miktar(eyazdll4.NULN(Tbl, 0, "a_ambar_id"), eyazdll4.NULN(Tbl, 0, "a_stok_id"), eyazdll4.NULD(Tbl, 0, "a_mik"), "C-")
            eyazdll4.BG.stok_miktar(eyazdll4.NULN(Tbl, 0, "a_stok_id"), eyazdll4.NULD(XGrid1, Satirx, "smik"), "C+")
            eyazdll4.BG.depo_stok_miktar(eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id"), eyazdll4.NULN(Tbl, 0, "a_stok_id"), eyazdll4.NULD(XGrid1, Satirx, "smik"), "C+")

            xsql = ""
            ' stkhdet gets the same field values as stkcdet below; the result of this update is
            ' not checked.
            xsql = "Update " & eyazdll4.KUL.tper & "stkhdet"
            xsql = xsql & " SET "
            xsql = xsql & " a_ambar_id =  " & eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            xsql = xsql & " a_mik      =  " & eyazdll4.NULD(XGrid1, Satirx, "smik") & ", "
            xsql = xsql & " a_brmfiy   =  " & eyazdll4.NULD(XGrid1, Satirx, "sfiyat") & ", "
            xsql = xsql & " a_kdv      =  " & eyazdll4.NULD(XGrid1, Satirx, "skdvo") & ", "
            xsql = xsql & " a_kdvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_kdv") & ", "
            ' Text values have single quotes doubled to fit inside the SQL literal; numbers are
            ' concatenated as they stand.
            xsql = xsql & " a_sbrm     = N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            xsql = xsql & " a_sbrmcrp  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            xsql = xsql & " a_sbrmmik  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmmik") & ", "
            xsql = xsql & " a_sbrmfiy  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            xsql = xsql & " a_indirim  =  " & eyazdll4.NULD(XGrid1, Satirx, "a_indirim") & ", "
            xsql = xsql & " a_gsisko   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsisko") & ", "
            xsql = xsql & " a_gsiskt   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            xsql = xsql & " a_did      =  " & eyazdll4.NULN(XGrid1, Satirx, "sdovtur") & ", "
            xsql = xsql & " a_dtut     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovtut") & ", "
            xsql = xsql & " a_dkur     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovkur") & ", "
            xsql = xsql & " a_fatfiyat =  " & eyazdll4.NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            xsql = xsql & " a_ack      = N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            xsql = xsql & " a_isk      =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko") & ", "
            xsql = xsql & " a_isk1     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko1") & ", "
            xsql = xsql & " a_isk2     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko2") & ", "
            xsql = xsql & " a_isk3     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko3") & ", "
            xsql = xsql & " a_isk4     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko4") & ", "
            xsql = xsql & " a_isk5     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko5") & ", "
            xsql = xsql & " a_isktut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_isk") & ", "
            xsql = xsql & " a_otv      =  " & eyazdll4.NULD(XGrid1, Satirx, "otvy") & ", "
            xsql = xsql & " a_otvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "otvt") & ", "
            xsql = xsql & " a_oivy     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivy") & ", "
            xsql = xsql & " a_oivt     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivt") & ", "
            xsql = xsql & " a_perid    =  " & eyazdll4.NULN(XGrid1, Satirx, "per_id") & ", "
            xsql = xsql & " a_tutar    =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_top") & " "
            xsql = xsql & " WHERE a_tur = " & eyazdll4.NULN(XGrid1, Satirx, "itur") & " AND a_id = " & eyazdll4.NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & eyazdll4.NULN(XGrid1, Satirx, "sira") & ""
            eyazdll4.SQL_KOS(xsql, False)

            xsql = ""
            ' Only the result of this stkcdet update decides whether the salesperson columns and
            ' the document totals are refreshed.
            xsql = "Update " & eyazdll4.KUL.tper & "stkcdet"
            xsql = xsql & " SET "
            xsql = xsql & " a_ambar_id =  " & eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            xsql = xsql & " a_mik      =  " & eyazdll4.NULD(XGrid1, Satirx, "smik") & ", "
            xsql = xsql & " a_brmfiy   =  " & eyazdll4.NULD(XGrid1, Satirx, "sfiyat") & ", "
            xsql = xsql & " a_kdv      =  " & eyazdll4.NULD(XGrid1, Satirx, "skdvo") & ", "
            xsql = xsql & " a_kdvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_kdv") & ", "
            xsql = xsql & " a_sbrm     = N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            xsql = xsql & " a_sbrmcrp  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            xsql = xsql & " a_sbrmmik  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmmik") & ", "
            xsql = xsql & " a_sbrmfiy  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            xsql = xsql & " a_indirim  =  " & eyazdll4.NULD(XGrid1, Satirx, "a_indirim") & ", "
            xsql = xsql & " a_gsisko   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsisko") & ", "
            xsql = xsql & " a_gsiskt   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            xsql = xsql & " a_did      =  " & eyazdll4.NULN(XGrid1, Satirx, "sdovtur") & ", "
            xsql = xsql & " a_dtut     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovtut") & ", "
            xsql = xsql & " a_dkur     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovkur") & ", "
            xsql = xsql & " a_fatfiyat =  " & eyazdll4.NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            xsql = xsql & " a_ack      = N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            xsql = xsql & " a_isk      =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko") & ", "
            xsql = xsql & " a_isk1     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko1") & ", "
            xsql = xsql & " a_isk2     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko2") & ", "
            xsql = xsql & " a_isk3     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko3") & ", "
            xsql = xsql & " a_isk4     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko4") & ", "
            xsql = xsql & " a_isk5     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko5") & ", "
            xsql = xsql & " a_isktut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_isk") & ", "
            xsql = xsql & " a_otv      =  " & eyazdll4.NULD(XGrid1, Satirx, "otvy") & ", "
            xsql = xsql & " a_otvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "otvt") & ", "
            xsql = xsql & " a_oivy     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivy") & ", "
            xsql = xsql & " a_oivt     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivt") & ", "
            xsql = xsql & " a_perid    =  " & eyazdll4.NULN(XGrid1, Satirx, "per_id") & ", "
            xsql = xsql & " a_tutar    =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_top") & " "
            xsql = xsql & " WHERE a_tur = " & eyazdll4.NULN(XGrid1, Satirx, "itur") & " AND a_id = " & eyazdll4.NULN(XGrid1, Satirx, "ino") & " AND a_sira = " & eyazdll4.NULN(XGrid1, Satirx, "sira") & ""
            If eyazdll4.SQL_KOS(xsql) Then

                ' ComboBox14 text is laid out in fixed width: the first 200 characters are the
                ' name and the rest is the id.
                XGrid1.GridView1.SetRowCellValue(i, "per_id", Val(Trim(Mid(ComboBox14.Text, 201, Len(ComboBox14.Text)))))
                XGrid1.GridView1.SetRowCellValue(i, "per_ad", Trim(Mid(ComboBox14.Text, 1, 200)))


                belge_toplam()

            End If

            ' Runs after the linked update whether it succeeded or not, using the source
            ' document's itur and ino.
            genel.IMAS_GUN("C", eyazdll4.NULN(XGrid1, Satirx, "itur"), eyazdll4.NULN(XGrid1, Satirx, "ino"))

        Else

            ' The row belongs to the form's own document, so only its stkcdet line is rewritten,
            ' keyed by FTUR.Tag, K_ID and sira.
            xsql = ""
            xsql = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            xsql = xsql & " FROM " & eyazdll4.KUL.tper & "stkcdet"
            xsql = xsql & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & eyazdll4.NULN(XGrid1, Satirx, "sira") & ""
            Tbl = eyazdll4.SQL_TABLO(xsql, "T", False, False, False)

            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 12 Then
                T_KALEM_HESAPLA(Satirx, "D", DOVRET)
            Else
                T_KALEM_HESAPLA(Satirx, "H", DOVRET)
            End If

            T_TOPLAM_HESAPLA()


            xsql = ""
            xsql = "Update " & eyazdll4.KUL.tper & "stkcdet"
            xsql = xsql & " SET "
            ' Unlike the linked branch, this also writes the document date (converted with TR2UK),
            ' the customer id and the stock id, and resets a_bloke and a_kesin to 0.
            xsql = xsql & " a_tarih    =  N'" & eyazdll4.TTAR.TR2UK(TextBox5.Text) & "', "
            xsql = xsql & " a_cari_id  =  " & TextBox19.Tag & ", "
            xsql = xsql & " a_stok_id  =  " & eyazdll4.NULN(XGrid1, Satirx, "sid") & ", "
            xsql = xsql & " a_ambar_id =  " & eyazdll4.NULN(XGrid1, Satirx, "a_ambar_id") & ", "
            xsql = xsql & " a_mik      =  " & eyazdll4.NULD(XGrid1, Satirx, "smik") & ", "
            xsql = xsql & " a_brmfiy   =  " & eyazdll4.NULD(XGrid1, Satirx, "sfiyat") & ", "
            xsql = xsql & " a_kdv      =  " & eyazdll4.NULD(XGrid1, Satirx, "skdvo") & ", "
            xsql = xsql & " a_kdvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_kdv") & ", "
            xsql = xsql & " a_sbrm     = N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sabirim"), "'", "''") & "', "
            xsql = xsql & " a_sbrmcrp  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmcarp") & ", "
            xsql = xsql & " a_sbrmmik  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmmik") & ", "
            xsql = xsql & " a_sbrmfiy  =  " & eyazdll4.NULD(XGrid1, Satirx, "sbrmfiy") & ", "
            xsql = xsql & " a_isk      =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko") & ", "
            xsql = xsql & " a_isk1     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko1") & ", "
            xsql = xsql & " a_isk2     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko2") & ", "
            xsql = xsql & " a_isk3     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko3") & ", "
            xsql = xsql & " a_isk4     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko4") & ", "
            xsql = xsql & " a_isk5     =  " & eyazdll4.NULD(XGrid1, Satirx, "sisko5") & ", "
            xsql = xsql & " a_isktut   =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_isk") & ", "
            xsql = xsql & " a_indirim  =  " & eyazdll4.NULD(XGrid1, Satirx, "a_indirim") & ", "
            xsql = xsql & " a_gsisko   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsisko") & ", "
            xsql = xsql & " a_gsiskt   =  " & eyazdll4.NULD(XGrid1, Satirx, "a_gsiskt") & ", "
            xsql = xsql & " a_did      =  " & eyazdll4.NULN(XGrid1, Satirx, "sdovtur") & ", "
            xsql = xsql & " a_dtut     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovtut") & ", "
            xsql = xsql & " a_dkur     =  " & eyazdll4.NULD(XGrid1, Satirx, "sdovkur") & ", "
            xsql = xsql & " a_fatfiyat =  " & eyazdll4.NULD(XGrid1, Satirx, "a_fatfiyat") & ", "
            xsql = xsql & " a_otv      =  " & eyazdll4.NULD(XGrid1, Satirx, "otvy") & ", "
            xsql = xsql & " a_otvtut   =  " & eyazdll4.NULD(XGrid1, Satirx, "otvt") & ", "
            xsql = xsql & " a_oivy     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivy") & ", "
            xsql = xsql & " a_oivt     =  " & eyazdll4.NULD(XGrid1, Satirx, "oivt") & ", "
            xsql = xsql & " a_perid    =  " & eyazdll4.NULN(XGrid1, Satirx, "per_id") & ", "
            xsql = xsql & " a_tutar    =  " & eyazdll4.NULD(XGrid1, Satirx, "tut_top") & ", "
            xsql = xsql & " a_ack      =  N'" & Replace(eyazdll4.NULA(XGrid1, Satirx, "sack"), "'", "''") & "', "
            xsql = xsql & " a_bloke    =  " & 0 & ", "
            xsql = xsql & " a_kesin    =  " & 0 & " "

            xsql = xsql & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & eyazdll4.NULN(XGrid1, Satirx, "sira") & ""
            ' Document totals, and points when PUAN is on, are refreshed only after the update
            ' reports success.
            If eyazdll4.SQL_KOS(xsql) Then
                belge_toplam()
                If PUAN = True Then
                    PuanHesaplaGoster()
                End If
            End If
        End If
    End Sub

#End Region

End Class

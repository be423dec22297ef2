' Turns an item code into a priced line on the purchase waybill, filling a grid row and storing it
' as a new stkgdet row. The code is looked up with ST_KART.BUL, whose loaded card (ST_KART.SKART)
' every later step reads. A missing card can be opened through STOK_A, and package items are
' refused. The document must exist before the insert, so a new waybill is saved first. The line
' number is then taken from the table, price and discounts come from X_Fiyat_Bilgi, and the grid
' cells are filled. The line and document totals are recalculated before the grid values are
' written to stkgdet.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the purchase waybill that its other pieces call, as on
' the sales waybill (IRSALIYE_SAT.T_kalem_ekle) and this form's own T_kalem_duzelt (purchase price,
' purchase VAT and discount, purchase currency, the stkgdet lines).
Partial Public Class IRSALIYE_AL

    ''' <summary>
    ''' Fills grid row Satirx with item KOD and quantity Miktar and adds it to the document as a new
    ''' stkgdet line (a new document is saved first). An unknown code offers to open the item.
    ''' </summary>
    Public Sub T_kalem_ekle(ByVal Satirx As Integer, ByVal KOD As String, ByVal Miktar As Double)
        Dim S As Long
        Dim F As Double
        Dim XPF As New X_Fiyat_Bilgi
        Dim ReferansTuru As String = ""
        Dim XG = XGrid1.GridView1

        ' An empty code leaves at once, without offering to open a new item.
        If Not ST_KART.BUL(KOD) Then
            If KOD = "" Then Exit Sub
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                Dim STP As New STOK_A
                STP.TextBox1.Text = KOD
                STP.TextBox2.Text = KOD
                STP.ShowDialog()
            End If
            ' Checked again because the new-item dialog can be closed without saving. Clearing the
            ' code cell leaves the row empty.
            If Not ST_KART.BUL(KOD) Then
                XG.SetRowCellValue(Satirx, "skod", "")
                XGrid1.Focus()
                Exit Sub
            End If
        End If
        ' Package items are refused before the document is created or anything is written.
        If ST_KART.SKART.S14_tur = "PAKET" Then
            XG.SetRowCellValue(Satirx, "skod", "")
            MKUTU("Alış irsaliyelerinde paket stok kullanılamaz.", "T", "Uyarı")
            Exit Sub
        End If
        ' The insert and the MAX query need the document's id in K_ID. If saving the new document
        ' fails, the row is left unfilled.
        If KKON.Text = X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then Exit Sub
        End If
        ' A non-zero S100_BarMik on the card replaces the quantity passed in.
        If ST_KART.SKART.S100_BarMik <> 0 Then Miktar = ST_KART.SKART.S100_BarMik
        ' Stock with reftip "A" enters with a zero quantity and reference type RBK.
        If ST_KART.SKART.S43_a_reftip = "A" Then
            Miktar = 0
            ReferansTuru = "RBK"
        End If

        S = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & KUL.tper & "stkgdet WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID") + 1

        ' The price lookup is given the purchase side, document type, price list, supplier,
        ' branch, waybill date and the card. X_Fiyat_Getir fills the RET_ fields read below.
        With XPF
            .Fil_AL_SAT = "AL"
            .Fil_Tur = CLng(Val(FTUR.Tag))
            .Fil_F_List_Id = CLng(Val(L_FLISTE.Tag))
            .Fil_Cari_Id = CLng(Val(TextBox19.Tag))
            .Fil_Cari_Kod = TextBox19.Text
            .Fil_Sube_Id = CLng(Val(CB_IS_SUBE.SelectedValue))
            .Fil_Isl_Tarih = TextBox5.Text
            .Fil_STB = ST_KART
            .X_Fiyat_Getir()
        End With
        F = XPF.RET_Fiyat
        ' Package contents copied without their prices (genel.paket_stok's question).
        If genel.PS_FIY_Yok = True Then F = 0
        ' The card's purchase discount (S09_aisk) is used only when the lookup returned no first
        ' discount.
        If XPF.RET_Isk1 = 0 Then XPF.RET_Isk1 = Val(ST_KART.SKART.S09_aisk)

        ' With S16_fliste "E" the line is in currency id 0 at rate 1. Otherwise it takes the
        ' card's purchase currency, at that currency's rate for the waybill date.
        If ST_KART.SKART.S16_fliste = "E" Then
            XG.SetRowCellValue(Satirx, "sdovtur", 0)
            XG.SetRowCellValue(Satirx, "sdovkur", 1)
            XG.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
        Else
            XG.SetRowCellValue(Satirx, "sdovtur", ST_KART.SKART.S05_01_afdovid)
            XG.SetRowCellValue(Satirx, "sdovkur", doviz_kuru(ST_KART.SKART.S05_01_afdovid, TextBox5.Text))
            XG.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", ST_KART.SKART.S05_01_afdovid))
        End If
        XG.SetRowCellValue(Satirx, "sid", ST_KART.SKART.S00_id)
        XG.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
        XG.SetRowCellValue(Satirx, "sadi", ST_KART.SKART.S02_adi)
        XG.SetRowCellValue(Satirx, "sack", ST_KART.SKART.S02_adi)
        XG.SetRowCellValue(Satirx, "smik", Miktar)
        XG.SetRowCellValue(Satirx, "sbrm", ST_KART.SKART.S03_birim)
        XG.SetRowCellValue(Satirx, "a_reftur", ReferansTuru)
        XG.SetRowCellValue(Satirx, "sfiyat", F)
        XG.SetRowCellValue(Satirx, "skdvo", Val(ST_KART.SKART.S07_alkdvor))
        XG.SetRowCellValue(Satirx, "sisko", XPF.RET_Isk1)
        XG.SetRowCellValue(Satirx, "sisko1", XPF.RET_Isk2)
        XG.SetRowCellValue(Satirx, "sisko2", XPF.RET_Isk3)
        XG.SetRowCellValue(Satirx, "sisko3", XPF.RET_Isk4)
        XG.SetRowCellValue(Satirx, "sisko4", XPF.RET_Isk5)
        XG.SetRowCellValue(Satirx, "sisko5", XPF.RET_Isk6)
        XG.SetRowCellValue(Satirx, "stutar", F)
        XG.SetRowCellValue(Satirx, "sira", S)
        XG.SetRowCellValue(Satirx, "sirano", S)
        XG.SetRowCellValue(Satirx, "a_selo", ST_KART.SKART.S22_selo)
        XG.SetRowCellValue(Satirx, "sbrmmik", Miktar)
        ' A code read from a unit barcode enters in that unit: its price is the base price times the unit's multiplier.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            ' The unit price follows the barcode's multiplier. For example, F = 10 and a
            ' multiplier of 12 give sbrmfiy 120 and sbrmcarp 12. Any other find keeps the base
            ' unit and a multiplier of 1.
            Case "a_1brmbar"
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S24_a_1birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", F * ST_KART.SKART.S25_a_1brmcar)
                XG.SetRowCellValue(Satirx, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
            Case "a_2brmbar"
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S29_a_2birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", F * ST_KART.SKART.S30_a_2brmcar)
                XG.SetRowCellValue(Satirx, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
            Case Else
                XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S03_birim)
                XG.SetRowCellValue(Satirx, "sbrmfiy", F)
                XG.SetRowCellValue(Satirx, "sbrmcarp", 1)
        End Select
        XG.SetRowCellValue(Satirx, "a_indirim", 0)
        XG.SetRowCellValue(Satirx, "a_reftip", ST_KART.SKART.S43_a_reftip)
        XG.SetRowCellValue(Satirx, "a_otvturu", VT_BILGI(KUL.tfrm & "otv", "a_id", "a_tur", Val(ST_KART.SKART.S15_otv)))
        XG.SetRowCellValue(Satirx, "otvy", Val(VT_BILGI(KUL.tfrm & "otv", "a_id", "a_oran", Val(ST_KART.SKART.S15_otv))))
        ' Reads otvy back from the grid, so this must come after the line above. For example, F =
        ' 200 with a rate of 5 gives otvt 10.
        XG.SetRowCellValue(Satirx, "otvt", F / 100 * XGrid1.X_NULD(Satirx, "otvy"))
        XG.SetRowCellValue(Satirx, "a_ambar_adi", Label21.Text)
        XG.SetRowCellValue(Satirx, "a_ambar_id", Val(TextBox12.Tag))

        ' Document type 98 calculates the line with "D", every other type with "H". This runs
        ' before the insert, which stores cells this method never sets itself, such as tut_kdv,
        ' tut_isk, tut_top and sdovtut.
        If Val(FTUR.Tag) = 98 Then
            T_KALEM_HESAPLA(Satirx, "D", "")
        Else
            T_KALEM_HESAPLA(Satirx, "H", "")
        End If
        T_TOPLAM_HESAPLA()
        genel.BAS_BILGI(ST_KART.SKART.S01_kod, Label45, CLng(Val(TextBox12.Tag)))

        ' a_sirano repeats @SIRA, and a_bloke, a_kesin and a_perid are written as 0. a_fattur and
        ' a_fatid take the waybill's own type and id.
        Dim SQL As String = "INSERT INTO " & KUL.tper & "stkgdet"
        SQL &= " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_otv, a_otvtut, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_indirim, a_gsisko, a_gsiskt, a_did, a_dtut, a_dkur, a_reftur)"
        SQL &= " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @CARI, @STOK, @AMBAR, @MIK, @BRMFIY, @KDV, @KDVTUT, @ISK, @ISK1, @ISK2, @ISK3, @ISK4, @ISK5, @ISKTUT, @TUTAR, @ACK, @OTV, @OTVTUT, 0, 0, 0, @TUR, @ID, @SBRM, @SBRMCRP, @SBRMMIK, @SBRMFIY, @INDIRIM, @GSISKO, @GSISKT, @DID, @DTUT, @DKUR, @REFTUR)"
        With XGrid1
            ' An empty reference type is stored as DBNull. The document total is refreshed only
            ' when the insert reports at least one affected row.
            If Global.SqlServer.Veritabani.Calistir(B_SQL, SQL,
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", S, "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag),
                "@STOK", .X_NULN(Satirx, "sid"), "@AMBAR", .X_NULN(Satirx, "a_ambar_id"), "@MIK", .X_NULD(Satirx, "smik"), "@BRMFIY", .X_NULD(Satirx, "sfiyat"),
                "@KDV", .X_NULD(Satirx, "skdvo"), "@KDVTUT", .X_NULD(Satirx, "tut_kdv"), "@ISK", .X_NULD(Satirx, "sisko"), "@ISK1", .X_NULD(Satirx, "sisko1"),
                "@ISK2", .X_NULD(Satirx, "sisko2"), "@ISK3", .X_NULD(Satirx, "sisko3"), "@ISK4", .X_NULD(Satirx, "sisko4"), "@ISK5", .X_NULD(Satirx, "sisko5"),
                "@ISKTUT", .X_NULD(Satirx, "tut_isk"), "@TUTAR", .X_NULD(Satirx, "tut_top"), "@ACK", .X_NULA(Satirx, "sack"), "@OTV", .X_NULD(Satirx, "otvy"),
                "@OTVTUT", .X_NULD(Satirx, "otvt"), "@SBRM", .X_NULA(Satirx, "sabirim"), "@SBRMCRP", .X_NULD(Satirx, "sbrmcarp"), "@SBRMMIK", .X_NULD(Satirx, "sbrmmik"),
                "@SBRMFIY", .X_NULD(Satirx, "sbrmfiy"), "@INDIRIM", .X_NULD(Satirx, "a_indirim"), "@GSISKO", .X_NULD(Satirx, "a_gsisko"), "@GSISKT", .X_NULD(Satirx, "a_gsiskt"),
                "@DID", .X_NULN(Satirx, "sdovtur"), "@DTUT", .X_NULD(Satirx, "sdovtut"), "@DKUR", .X_NULD(Satirx, "sdovkur"),
                "@REFTUR", If(ReferansTuru = "", CObj(DBNull.Value), ReferansTuru)) > 0 Then
                belge_toplam()
            End If
        End With
    End Sub

End Class

' Shows and edits the lines of one order document held in sipdet, using the grid XGrid1 and the
' header fields FTUR.Tag (document type), K_ID.Text (document id) and TextBox19.Tag (customer).
' stok_fisi fills the grid. T_kalem_duzelt takes one edited row, may swap its item using the
' shared ST_KART card and a price lookup, recomputes it with T_KALEM_HESAPLA and T_TOPLAM_HESAPLA,
' then saves it through T_kalem_guncelle. Each grid row is tied to its stored line only by its
' sira value, so that column must survive every reload and edit. Tali_Satir_Guncelle reads the
' main line from the database rather than the grid, so it reflects an edit only after that edit is
' saved.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the order form that its other pieces call, as on the
' sibling document forms (TEKLIFLER.stok_fisi and Tali_Satir_Guncelle, the waybills' T_kalem_duzelt,
' T_kalem_guncelle and LStok_Yeterlilik, FATURA_AL.tur_doldur) on the order tables sipmas/sipdet,
' with the line columns that this form's Detay_Ekle and T_kalem_ekle use.
Partial Public Class SIPARIS

    ''' <summary>
    ''' Loads the top-level lines of order (tur, id) from sipdet into XGrid1 (sub-lines, those with
    ''' a_refsira, stay out). (-1, -1) empties the grid. An empty grid gets one blank row for typing.
    ''' </summary>
    Sub stok_fisi(ByVal tur As Long, ByVal id As Long)
        Dim a As String
        Dim tb As DataTable
        ' The empty and zero columns such as bos, sidnew, indirim, masraf and the siptop figures
        ' give the grid columns that no stored value fills.
        a = "SELECT '' AS bos, DET.a_tur, DET.a_id, DET.a_tur AS itur, DET.a_id AS ino,"
        a &= " DET.a_sira AS sira, DET.a_sirano AS sirano, DET.a_stok_id AS sid, STK.a_kod AS skod, STK.a_adi AS sadi, STK.a_birim AS sbrm,"
        ' skalan is the ordered quantity minus the closed quantity: 10 ordered with 4 closed
        ' leaves 6.
        a &= " DET.a_mik AS smik, DET.a_kapamik AS skar, DET.a_mik - DET.a_kapamik AS skalan,"
        a &= " DET.a_brmfiy AS sfiyat, DET.a_kdv AS skdvo, DET.a_kdvtut AS skdvtut,"
        a &= " DET.a_isk AS sisko, DET.a_isk1 AS sisko1, DET.a_isk2 AS sisko2, DET.a_isk3 AS sisko3, DET.a_isk4 AS sisko4, DET.a_isk5 AS sisko5,"
        a &= " DET.a_isktut AS sisktut, DET.a_brmfiy * DET.a_mik AS stutar,"
        a &= " DET.a_kdvtut AS tut_kdv, DET.a_isktut AS tut_isk, DET.a_tutar AS tut_top,"
        a &= " 0 AS sidnew, 0 AS indirim, 0 AS masraf, '' AS S, DET.a_tel AS stel, DET.a_ack AS sack,"
        a &= " DET.a_sbrm AS sabirim, DET.a_sbrmcrp AS sbrmcarp, DET.a_sbrmmik AS sbrmmik, DET.a_sbrmfiy AS sbrmfiy,"
        a &= " DET.a_indirim, DET.a_gsisko, DET.a_gsiskt, DET.a_atar, DET.a_durum,"
        a &= " DET.a_did AS sdovtur, DOV.a_kod AS sdovadi, DET.a_dtut AS sdovtut, DET.a_dkur AS sdovkur,"
        ' The CASE keeps a zero rate from causing a division by zero, and shows 0 instead.
        a &= " CASE WHEN DET.a_dkur = 0 THEN 0 ELSE DET.a_brmfiy / DET.a_dkur END AS sdovtutharic,"
        a &= " DET.a_perid AS perid, DET.a_ambar_id AS depoid, DET.a_reftur, STK.a_reftip,"
        a &= " DET.a_recete_id AS rid, RECETE.a_kod AS rkod, RECETE.a_sipadi AS radi, '' AS tekdur,"
        a &= " YAY.a_adi AS Yay_Ev, YAZ.a_adi AS Yazar, 0.0 AS siptopmik, 0.0 AS siptopkap, 0.0 AS siptopkal"
        ' Order tables take the KUL.tper prefix and card tables take KUL.tfrm, while tbl_doviz
        ' takes no prefix.
        a &= " FROM " & KUL.tper & "sipdet AS DET"
        ' Outer joins keep a line even when its recipe, item, publisher, author or currency row is
        ' missing, leaving those columns null.
        a &= " LEFT OUTER JOIN " & KUL.tper & "uagacmas AS RECETE ON DET.a_recete_id = RECETE.a_id"
        a &= " LEFT OUTER JOIN " & KUL.tfrm & "stok AS STK ON DET.a_stok_id = STK.a_id"
        a &= " LEFT OUTER JOIN " & KUL.tfrm & "yayinevi AS YAY ON STK.a_yayinevi = YAY.a_id"
        a &= " LEFT OUTER JOIN " & KUL.tfrm & "yazar AS YAZ ON STK.a_yazar = YAZ.a_id"
        a &= " LEFT OUTER JOIN tbl_doviz AS DOV ON DET.a_did = DOV.a_id"
        ' Only main lines are loaded, because a null or zero a_refsira marks a line with no
        ' parent.
        a &= " WHERE DET.a_tur = @TUR AND DET.a_id = @ID AND (DET.a_refsira IS NULL OR DET.a_refsira = 0)"
        a &= " ORDER BY DET.a_sirano"
        FARE(Me, 1)
        tb = Global.SqlServer.Veritabani.Tablo(B_SQL, a, "@TUR", tur, "@ID", id)
        XGrid1.DataSource = tb
        FARE(Me, 0)
        ' The blank row is added only when the query returns nothing, including the (-1, -1) case.
        If XGrid1.Rows.Count = 0 Then XGrid1.GridView1.AddNewRow()
    End Sub

    ''' <summary>
    ''' Applies an edit of line Satirx: a new item code (KOD) refills the line from the item card
    ''' unless part of the line is already delivered; the line is recalculated, written back to
    ''' sipdet and the document totals are saved.
    ''' </summary>
    Public Sub T_kalem_duzelt(ByVal Satirx As Integer, ByVal KOD As String)
        Dim XG = XGrid1.GridView1
        ' Loads the card of the item the row points to now (by sid), so S01_kod holds the code
        ' before the edit for both the comparison and the restore.
        ST_KART.BUL(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", XGrid1.X_NULN(Satirx, "sid")))
        If KOD <> ST_KART.SKART.S01_kod Then
            Dim ESKI As String = ST_KART.SKART.S01_kod
            ' A partly delivered line keeps its item.
            If XGrid1.X_NULD(Satirx, "skar") <> 0 OrElse Not ST_KART.BUL(KOD) Then
                ' The old code goes back into the cell and the method ends without recalculating
                ' or saving.
                XG.SetRowCellValue(Satirx, "skod", ESKI)
                XGrid1.Focus()
                Exit Sub
            End If
            Dim XPF As New X_Fiyat_Bilgi
            With XPF
                ' Type 34 prices from the buying side, and every other type from the selling side.
                .Fil_AL_SAT = If(Val(FTUR.Tag) = 34, "AL", "SAT")
                .Fil_Tur = CLng(Val(FTUR.Tag))
                .Fil_F_List_Id = CLng(Val(L_FLISTE.Tag))
                .Fil_Cari_Id = CLng(Val(TextBox19.Tag))
                .Fil_Cari_Kod = TextBox19.Text
                .Fil_Sube_Id = CLng(Val(CB_IS_SUBE.SelectedValue))
                .Fil_Isl_Tarih = TextBox5.Text
                .Fil_STB = ST_KART
                .X_Fiyat_Getir()
            End With
            ' When the price lookup gives no first discount, the card's own discount fills it.
            If XPF.RET_Isk1 = 0 Then XPF.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
            XG.SetRowCellValue(Satirx, "sid", ST_KART.SKART.S00_id)
            XG.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
            XG.SetRowCellValue(Satirx, "sadi", ST_KART.SKART.S02_adi)
            ' The note takes the item name, replacing any text typed there before.
            XG.SetRowCellValue(Satirx, "sack", ST_KART.SKART.S02_adi)
            XG.SetRowCellValue(Satirx, "sbrm", ST_KART.SKART.S03_birim)
            XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S03_birim)
            ' The factor resets to 1 and sbrmfiy equals sfiyat, because T_KALEM_HESAPLA rebuilds
            ' smik and sfiyat from the unit columns.
            XG.SetRowCellValue(Satirx, "sbrmcarp", 1)
            XG.SetRowCellValue(Satirx, "sfiyat", XPF.RET_Fiyat)
            XG.SetRowCellValue(Satirx, "sbrmfiy", XPF.RET_Fiyat)
            ' Type 34 takes the purchase VAT rate and other types the sales rate.
            XG.SetRowCellValue(Satirx, "skdvo", Val(If(Val(FTUR.Tag) = 34, ST_KART.SKART.S07_alkdvor, ST_KART.SKART.S08_sakdvor)))
            ' The lookup's discounts move down one slot: RET_Isk1 goes to sisko and RET_Isk6 goes
            ' to sisko5.
            XG.SetRowCellValue(Satirx, "sisko", XPF.RET_Isk1)
            XG.SetRowCellValue(Satirx, "sisko1", XPF.RET_Isk2)
            XG.SetRowCellValue(Satirx, "sisko2", XPF.RET_Isk3)
            XG.SetRowCellValue(Satirx, "sisko3", XPF.RET_Isk4)
            XG.SetRowCellValue(Satirx, "sisko4", XPF.RET_Isk5)
            XG.SetRowCellValue(Satirx, "sisko5", XPF.RET_Isk6)
            XG.SetRowCellValue(Satirx, "a_reftip", ST_KART.SKART.S43_a_reftip)
        End If

        ' Only type 54 treats the price as VAT-inclusive.
        If Val(FTUR.Tag) = 54 Then
            T_KALEM_HESAPLA(Satirx, "D")
        Else
            T_KALEM_HESAPLA(Satirx, "H")
        End If
        ' The totals are redone even when the save below writes nothing.
        T_TOPLAM_HESAPLA()
        ' belge_toplam runs only when the UPDATE matched a stored line. A row whose sira exists in
        ' no saved line is not written here.
        If T_kalem_guncelle(Satirx) Then belge_toplam()
    End Sub

    ''' <summary>Writes grid row Satirx back to its sipdet line (found by type, id and the row's sira); True when a line was written.</summary>
    Public Function T_kalem_guncelle(ByVal Satirx As Integer) As Boolean
        ' The line is found by a_tur, a_id and a_sira, so a_sirano (display order) can change
        ' freely. a_kapamik is not in the SET list, so the delivered quantity stays as stored.
        Dim S As String = "UPDATE " & KUL.tper & "sipdet SET"
        S &= " a_sirano = @SIRANO, a_tarih = @TARIH, a_teslim = @TESLIM, a_cari_id = @CARI, a_stok_id = @STOK, a_ambar_id = @AMBAR,"
        S &= " a_mik = @MIK, a_brmfiy = @BRMFIY, a_kdv = @KDV, a_kdvtut = @KDVTUT,"
        S &= " a_isk = @ISK, a_isk1 = @ISK1, a_isk2 = @ISK2, a_isk3 = @ISK3, a_isk4 = @ISK4, a_isk5 = @ISK5, a_isktut = @ISKTUT, a_tutar = @TUTAR,"
        S &= " a_indirim = @INDIRIM, a_gsisko = @GSISKO, a_gsiskt = @GSISKT, a_ack = @ACK, a_tel = @TEL, a_atar = @ATAR, a_durum = @DURUM,"
        S &= " a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_sbrmfiy = @SBRMFIY, a_did = @DID, a_dtut = @DTUT, a_dkur = @DKUR,"
        S &= " a_perid = @PERID, a_recete_id = @RECETE"
        S &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
        With XGrid1
            ' Every line written takes the header customer and the dates from TextBox5 and
            ' TextBox3, so header changes spread to each saved row.
            Return Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@SIRANO", .X_NULN(Satirx, "sirano"), "@TARIH", Tarih_Prm(TextBox5.Text), "@TESLIM", Tarih_Prm(TextBox3.Text),
                "@CARI", Val(TextBox19.Tag), "@STOK", .X_NULN(Satirx, "sid"), "@AMBAR", .X_NULN(Satirx, "depoid"),
                "@MIK", .X_NULD(Satirx, "smik"), "@BRMFIY", .X_NULD(Satirx, "sfiyat"), "@KDV", .X_NULD(Satirx, "skdvo"), "@KDVTUT", .X_NULD(Satirx, "tut_kdv"),
                "@ISK", .X_NULD(Satirx, "sisko"), "@ISK1", .X_NULD(Satirx, "sisko1"), "@ISK2", .X_NULD(Satirx, "sisko2"), "@ISK3", .X_NULD(Satirx, "sisko3"),
                "@ISK4", .X_NULD(Satirx, "sisko4"), "@ISK5", .X_NULD(Satirx, "sisko5"), "@ISKTUT", .X_NULD(Satirx, "tut_isk"), "@TUTAR", .X_NULD(Satirx, "tut_top"),
                "@INDIRIM", .X_NULD(Satirx, "a_indirim"), "@GSISKO", .X_NULD(Satirx, "a_gsisko"), "@GSISKT", .X_NULD(Satirx, "a_gsiskt"),
                "@ACK", .X_NULA(Satirx, "sack"), "@TEL", .X_NULA(Satirx, "stel"), "@ATAR", Tarih_Prm(.X_NULA(Satirx, "a_atar")), "@DURUM", .X_NULN(Satirx, "a_durum"),
                "@SBRM", .X_NULA(Satirx, "sabirim"), "@SBRMCRP", .X_NULD(Satirx, "sbrmcarp"), "@SBRMMIK", .X_NULD(Satirx, "sbrmmik"), "@SBRMFIY", .X_NULD(Satirx, "sbrmfiy"),
                "@DID", .X_NULN(Satirx, "sdovtur"), "@DTUT", .X_NULD(Satirx, "sdovtut"), "@DKUR", .X_NULD(Satirx, "sdovkur"),
                "@PERID", .X_NULN(Satirx, "perid"), "@RECETE", .X_NULN(Satirx, "rid"),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", .X_NULN(Satirx, "sira")) > 0
        End With
    End Function

    ''' <summary>
    ''' Brings the sub-lines (a_refsira = this line's sira) of a reference item (reftip "A") in step
    ''' with their main line: its customer, warehouse, unit, prices and discounts, and quantities and
    ''' amounts in proportion to the main line's (as TEKLIFLER.Tali_Satir_Guncelle does).
    ''' </summary>
    Sub Tali_Satir_Guncelle(ByVal RowHandle As Integer)
        Dim tbI, tb As DataTable
        ' The shared SELECT ends in "AND " so each query adds its own condition.
        Dim ana As String = "SELECT a_sira, a_cari_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_dtut, a_sbrm, a_sbrmcrp, a_sbrmfiy, a_gsisko, a_gsiskt, a_sbrmmik FROM " & KUL.tper & "sipdet WHERE a_tur = @TUR AND a_id = @ID AND "
        ' The main line is read from the database, so unsaved grid edits are not seen here.
        tbI = Global.SqlServer.Veritabani.Tablo(B_SQL, ana & "a_sira = @SIRA", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(RowHandle, "sira"))
        tb = Global.SqlServer.Veritabani.Tablo(B_SQL, ana & "a_refsira = @SIRA", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", XGrid1.X_NULN(RowHandle, "sira"))
        ' A zero quantity or factor would be a divisor below, so the sub-lines are left alone.
        If tbI.Rows.Count = 0 OrElse NULD(tbI, 0, "a_mik") = 0 OrElse NULD(tbI, 0, "a_sbrmcrp") = 0 Then Exit Sub
        Dim ANAMIK As Double = NULD(tbI, 0, "a_mik")
        For i As Integer = 0 To tb.Rows.Count - 1
            ' A sub-line keeps its unit quantity and takes the main factor: 2 units at factor 12
            ' give a_mik 24 and a_sbrmmik 24 / 12 = 2.
            Dim yenimik As Double = NULD(tb, i, "a_sbrmmik") * NULD(tbI, 0, "a_sbrmcrp")
            Dim U As String = "UPDATE " & KUL.tper & "sipdet SET a_cari_id = @CARI, a_ambar_id = @AMBAR, a_gsisko = @GSISKO, a_gsiskt = @GSISKT,"
            U &= " a_brmfiy = @BRMFIY, a_sbrmfiy = @SBRMFIY, a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_mik = @MIK,"
            U &= " a_kdv = @KDV, a_kdvtut = @KDVTUT, a_isk = @ISK, a_isktut = @ISKTUT, a_tutar = @TUTAR, a_dtut = @DTUT"
            U &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
            ' Amounts scale by quantity: a main a_tutar of 1200 for 100 gives 1200 / 100 * 24 =
            ' 288 for 24. The result of each update is not checked.
            Global.SqlServer.Veritabani.Calistir(B_SQL, U,
                "@CARI", NULN(tbI, 0, "a_cari_id"), "@AMBAR", NULN(tbI, 0, "a_ambar_id"), "@GSISKO", NULD(tbI, 0, "a_gsisko"),
                "@GSISKT", kurus(NULD(tbI, 0, "a_gsiskt") / ANAMIK * yenimik, 2), "@BRMFIY", NULD(tbI, 0, "a_brmfiy"), "@SBRMFIY", NULD(tbI, 0, "a_sbrmfiy"),
                "@SBRM", NULA(tbI, 0, "a_sbrm"), "@SBRMCRP", NULD(tbI, 0, "a_sbrmcrp"), "@SBRMMIK", yenimik / NULD(tbI, 0, "a_sbrmcrp"), "@MIK", yenimik,
                "@KDV", NULD(tbI, 0, "a_kdv"), "@KDVTUT", kurus(NULD(tbI, 0, "a_kdvtut") / ANAMIK * yenimik, 2), "@ISK", NULD(tbI, 0, "a_isk"),
                "@ISKTUT", kurus(NULD(tbI, 0, "a_isktut") / ANAMIK * yenimik, 2), "@TUTAR", kurus(NULD(tbI, 0, "a_tutar") / ANAMIK * yenimik, 2),
                "@DTUT", kurus(NULD(tbI, 0, "a_dtut") / ANAMIK * yenimik, 2),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", NULN(tb, i, "a_sira"))
        Next
    End Sub

    ''' <summary>Fills cb with the order document types (maxid rows of kind SIPFIS), as the invoice forms fill theirs.</summary>
    Public Sub tur_doldur(ByRef cb As System.Windows.Forms.ComboBox)
        ' a_id is the value and a_adi the shown text, sorted by name.
        LCD_doldur(SQL_TABLO("SELECT a_gc, a_id, a_kod, a_adi FROM " & KUL.tper & "maxid WHERE a_tur = N'SIPFIS' ORDER BY a_adi", "T", False, False, False), "a_id", "a_adi", cb)
    End Sub

    ''' <summary>The next free process number for this order type into TextBox7 (and K_ID for a new order).</summary>
    Private Sub IslemNoGetir(ByVal Drm As Long)
        ' Drm is passed straight to MAX_FIS_SIP together with the document type.
        TextBox7.Text = TSAY.MAX_FIS_SIP(Val(FTUR.Tag), Drm)
        ' K_ID is set before padding, so a new order whose number is 123 gets K_ID "123" and
        ' TextBox7 "0000000123".
        If KKON.Text = X_YENI_KAYIT Then
            K_ID.Text = TextBox7.Text
            K_ID.Tag = K_ID.Text
        End If
        ' Numbers of 10 or more characters are left as they are.
        If TextBox7.Text.Length < 10 Then
            TextBox7.Text = New String("0", 10 - TextBox7.Text.Length) + TextBox7.Text
        End If
    End Sub

    ''' <summary>Quick action 14: stock sufficiency of the saved order's lines.</summary>
    Public Sub LStok_Yeterlilik()
        ' The dialog reads lines by type and id, and an unsaved document has none in sipdet.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If
        ' The dialog gets the module name, type and id, and is shown modally, so this method
        ' returns only after it closes.
        Dim FORM As New Stok_Yeterlilik
        FORM.MODUL = "SIPARIS"
        FORM.XTUR = Val(FTUR.Tag)
        FORM.XID = Val(K_ID.Text)
        FORM.ShowDialog()
    End Sub

End Class

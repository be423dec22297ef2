' Manages offer documents on the offer form. These members create the offer header, write an
' edited grid line back to Teklifdet, expand a sale package into sub-lines, set whether the
' warehouse can be changed, and list invoice history for the current item. They share state
' through form controls: FTUR.Tag holds the document type, K_ID.Text the document id, TextBox5 and
' TextBox3 the dates, TextBox19.Tag the customer, TextBox12.Tag the warehouse, and XGrid1 the
' lines. EVRAK_EKLE sets K_ID, and T_kalem_duzelt and paket_stok need that id, because they key
' Teklifdet rows by FTUR.Tag, K_ID.Text and a_sira. Values here go through named parameters in
' Global.SqlServer.Veritabani.Tablo and Calistir rather than being joined into the SQL text.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the offer form that its other pieces call, as on the
' order form (SIPARIS: EVRAK_EKLE, FATURA_BUL, KULLANICI_DE_YETKI, paket_stok) on the offer tables
' Teklifmas/Teklifdet (firm tables) and this form's own T_kalem_ekle (type 39 sells, 38 buys).
Partial Public Class TEKLIFLER

    ''' <summary>
    ''' Saves a new offer's header (Teklifmas) so that its lines have an id to hang on. The process
    ''' number, customer and warehouse must be given and the number must be free.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim T As String = KUL.tfrm & "Teklifmas"
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "Belge numarası boş olamaz.", "T")
            TextBox7.Focus()
            Return False
        End If
        ' The uniqueness check only looks within the same a_tur. The same number may therefore
        ' already exist on a document of another type.
        If Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & T & " WHERE a_tur = @TUR AND a_kod = @KOD", "@TUR", Val(FTUR.Tag), "@KOD", TextBox7.Text).Rows.Count <> 0 Then
            SORU("Uyarı", "Bu işlem numarası kullanılıyor.", "T")
            TextBox7.Focus()
            Return False
        End If
        If Val(TextBox19.Tag) = 0 Then
            SORU("Uyarı", "Cari hesap hatalı yada eksik", "T")
            TextBox19.Focus()
            Return False
        End If
        If Val(TextBox12.Tag) = 0 Then
            SORU("Uyarı", "Depo kodu hatalı yada eksik", "T")
            TextBox12.Focus()
            Return False
        End If

        ' The new id is the largest id for this type plus one. An empty table gives 0 + 1 = 1, and
        ' a largest id of 41 gives 42. K_ID.Tag keeps a copy of the id.
        K_ID.Text = CLng(Val(NULA(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT ISNULL(MAX(a_id), 0) + 1 AS YID FROM " & T & " WHERE a_tur = @TUR", "@TUR", Val(FTUR.Tag)), 0, "YID")))
        K_ID.Tag = K_ID.Text

        Dim S As String = "INSERT INTO " & T & " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_teslim, a_fl_id, a_cari_id, a_ambar_id, a_durum, a_sube_id,"
        S &= " a_did, a_dkur, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_kesin, a_muser, a_mdate, a_mtime)"
        ' The discount, tax and total fields start at zero. Only a_did and a_dkur come from the
        ' form.
        S &= " VALUES (@TUR, @ID, @KOD, @BNO, @ACK, @TARIH, @TESLIM, @FLID, @CARI, @AMBAR, @DURUM, @SUBE, @DID, @DKUR, 0, 0, 0, 0, 0, @USER, @MDATE, @MTIME)"
        ' A branch of 0 is stored as NULL through DBNull.Value, just as Detay_Ekle writes NULL for
        ' it.
        Dim Sube As Object = DBNull.Value
        If Val(CB_IS_SUBE.SelectedValue) <> 0 Then Sube = Val(CB_IS_SUBE.SelectedValue)
        ' Calistir's result of 0 means no row was written, and the function then returns False.
        ' K_ID has already been given the new id by that point and keeps it.
        If Global.SqlServer.Veritabani.Calistir(B_SQL, S,
            "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@KOD", TextBox7.Text, "@BNO", TextBox8.Text, "@ACK", TextBox9.Text,
            "@TARIH", Tarih_Prm(TextBox5.Text), "@TESLIM", Tarih_Prm(TextBox3.Text), "@FLID", Val(L_FLISTE.Tag),
            "@CARI", Val(TextBox19.Tag), "@AMBAR", Val(TextBox12.Tag), "@DURUM", Val(ComboBox7.SelectedValue), "@SUBE", Sube,
            "@DID", Val(ComboBox23.SelectedValue), "@DKUR", Tsayi1.D_Deger(),
            "@USER", Val(KUL.KOD), "@MDATE", TTAR.TR2UK(Date.Now.ToShortDateString()), "@MTIME", Date.Now.ToShortTimeString()) = 0 Then Return False
        ' The status label changes to X_ESKI_KAYIT in red only after the insert has succeeded.
        KKON.Text = X_ESKI_KAYIT
        KKON.ForeColor = Color.Red
        Return True
    End Function

    ''' <summary>
    ''' Applies an edit of line Satirx: a new item code (KOD) refills the line from the item card
    ''' unless part of it is already closed; the line is recalculated, written back to Teklifdet
    ''' and the document totals are saved.
    ''' </summary>
    Public Sub T_kalem_duzelt(ByVal Satirx As Integer, ByVal KOD As String)
        Dim XG = XGrid1.GridView1
        ' ST_KART is loaded with the line's current item, found by looking up the stock code for
        ' the row's sid. That is why KOD can be compared with the code the line holds now.
        ST_KART.BUL(VT_BILGI(KUL.tfrm & "stok", "a_id", "a_kod", XGrid1.X_NULN(Satirx, "sid")))
        If KOD <> ST_KART.SKART.S01_kod Then
            Dim ESKI As String = ST_KART.SKART.S01_kod
            ' The item swap is refused when some quantity is already closed (skar not 0) or the
            ' new code cannot be found. For example, with skar 4 the cell goes back to the old
            ' code and the method leaves before any recalculation or save.
            If XGrid1.X_NULD(Satirx, "skar") <> 0 OrElse Not ST_KART.BUL(KOD) Then
                XG.SetRowCellValue(Satirx, "skod", ESKI)
                XGrid1.Focus()
                Exit Sub
            End If
            Dim XPF As New X_Fiyat_Bilgi
            With XPF
                ' Type 38 prices as a purchase (AL), and every other type prices as a sale (SAT).
                .Fil_AL_SAT = If(Val(FTUR.Tag) = 38, "AL", "SAT")
                .Fil_Tur = CLng(Val(FTUR.Tag))
                .Fil_F_List_Id = CLng(Val(L_FLISTE.Tag))
                .Fil_Cari_Id = CLng(Val(TextBox19.Tag))
                .Fil_Cari_Kod = TextBox19.Text
                .Fil_Sube_Id = CLng(Val(CB_IS_SUBE.SelectedValue))
                .Fil_Isl_Tarih = TextBox5.Text
                .Fil_STB = ST_KART
                .X_Fiyat_Getir()
            End With
            ' When the price lookup returns no first discount, the card's sales discount S10_sisk
            ' is used in its place.
            If XPF.RET_Isk1 = 0 Then XPF.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
            XG.SetRowCellValue(Satirx, "sid", ST_KART.SKART.S00_id)
            XG.SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
            XG.SetRowCellValue(Satirx, "sadi", ST_KART.SKART.S02_adi)
            XG.SetRowCellValue(Satirx, "sack", ST_KART.SKART.S02_adi)
            XG.SetRowCellValue(Satirx, "sbrm", ST_KART.SKART.S03_birim)
            XG.SetRowCellValue(Satirx, "sabirim", ST_KART.SKART.S03_birim)
            ' The line is reset to the card's base unit with a multiplier of 1. As a result,
            ' sfiyat and sbrmfiy both get the same looked-up price.
            XG.SetRowCellValue(Satirx, "sbrmcarp", 1)
            XG.SetRowCellValue(Satirx, "sfiyat", XPF.RET_Fiyat)
            XG.SetRowCellValue(Satirx, "sbrmfiy", XPF.RET_Fiyat)
            ' Type 38 takes the card's purchase VAT rate, and other types take its sales VAT rate.
            XG.SetRowCellValue(Satirx, "skdvo", Val(If(Val(FTUR.Tag) = 38, ST_KART.SKART.S07_alkdvor, ST_KART.SKART.S08_sakdvor)))
            XG.SetRowCellValue(Satirx, "sisko", XPF.RET_Isk1)
            XG.SetRowCellValue(Satirx, "sisko1", XPF.RET_Isk2)
            XG.SetRowCellValue(Satirx, "sisko2", XPF.RET_Isk3)
            XG.SetRowCellValue(Satirx, "sisko3", XPF.RET_Isk4)
            XG.SetRowCellValue(Satirx, "sisko4", XPF.RET_Isk5)
            XG.SetRowCellValue(Satirx, "sisko5", XPF.RET_Isk6)
            XG.SetRowCellValue(Satirx, "a_reftip", ST_KART.SKART.S43_a_reftip)
        End If

        ' The line and the totals are recalculated before the UPDATE, so the amounts written come
        ' from the fresh values in the grid.
        T_KALEM_HESAPLA(Satirx, "H")
        T_TOPLAM_HESAPLA()

        Dim S As String = "UPDATE " & KUL.tfrm & "Teklifdet SET"
        S &= " a_sirano = @SIRANO, a_tarih = @TARIH, a_teslim = @TESLIM, a_cari_id = @CARI, a_stok_id = @STOK, a_ambar_id = @AMBAR,"
        S &= " a_mik = @MIK, a_brmfiy = @BRMFIY, a_kdv = @KDV, a_kdvtut = @KDVTUT,"
        S &= " a_isk = @ISK, a_isk1 = @ISK1, a_isk2 = @ISK2, a_isk3 = @ISK3, a_isk4 = @ISK4, a_isk5 = @ISK5, a_isktut = @ISKTUT, a_tutar = @TUTAR,"
        S &= " a_indirim = @INDIRIM, a_gsisko = @GSISKO, a_gsiskt = @GSISKT, a_ack = @ACK,"
        S &= " a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_sbrmfiy = @SBRMFIY, a_did = @DID, a_dtut = @DTUT, a_dkur = @DKUR,"
        S &= " a_perid = @PERID, a_grpid = @GRPID, a_pozno = @POZNO, a_kapsam = @KAPSAM"
        ' The row is matched on type, document id and the grid's sira. A line whose sira is not
        ' yet in Teklifdet updates no row.
        S &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
        With XGrid1
            If Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@SIRANO", .X_NULN(Satirx, "sirano"), "@TARIH", Tarih_Prm(TextBox5.Text), "@TESLIM", Tarih_Prm(TextBox3.Text),
                "@CARI", Val(TextBox19.Tag), "@STOK", .X_NULN(Satirx, "sid"), "@AMBAR", Val(TextBox12.Tag),
                "@MIK", .X_NULD(Satirx, "smik"), "@BRMFIY", .X_NULD(Satirx, "sfiyat"), "@KDV", .X_NULD(Satirx, "skdvo"), "@KDVTUT", .X_NULD(Satirx, "tut_kdv"),
                "@ISK", .X_NULD(Satirx, "sisko"), "@ISK1", .X_NULD(Satirx, "sisko1"), "@ISK2", .X_NULD(Satirx, "sisko2"), "@ISK3", .X_NULD(Satirx, "sisko3"),
                "@ISK4", .X_NULD(Satirx, "sisko4"), "@ISK5", .X_NULD(Satirx, "sisko5"), "@ISKTUT", .X_NULD(Satirx, "tut_isk"), "@TUTAR", .X_NULD(Satirx, "tut_top"),
                "@INDIRIM", .X_NULD(Satirx, "a_indirim"), "@GSISKO", .X_NULD(Satirx, "a_gsisko"), "@GSISKT", .X_NULD(Satirx, "a_gsiskt"), "@ACK", .X_NULA(Satirx, "sack"),
                "@SBRM", .X_NULA(Satirx, "sabirim"), "@SBRMCRP", .X_NULD(Satirx, "sbrmcarp"), "@SBRMMIK", .X_NULD(Satirx, "sbrmmik"), "@SBRMFIY", .X_NULD(Satirx, "sbrmfiy"),
                "@DID", .X_NULN(Satirx, "sdovtur"), "@DTUT", .X_NULD(Satirx, "sdovtut"), "@DKUR", .X_NULD(Satirx, "sdovkur"),
                "@PERID", .X_NULN(Satirx, "perid"), "@GRPID", .X_NULN(Satirx, "tekgrupid"), "@POZNO", .X_NULA(Satirx, "pozkod"), "@KAPSAM", .X_NULA(Satirx, "a_kapsam"),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", .X_NULN(Satirx, "sira")) > 0 Then
                ' belge_toplam runs only when the UPDATE changed at least one row.
                belge_toplam()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds the contents of a sale package (SPK) under its line (sira) as sub-lines of the offer,
    ''' each item of the package with its quantity and price and the package line's VAT, discount
    ''' and currency. gridKullanma reads the package line from the table instead of the grid.
    ''' </summary>
    Sub paket_stok(ByVal sira As Long, Optional gridKullanma As Boolean = False)
        Dim T As String = KUL.tfrm & "Teklifdet"
        Dim SID, SDOVTUR As Long
        Dim SDOVKUR, SKDVO, SISKO As Double
        ' With gridKullanma set, the package line's item, currency, rate, VAT and discount are
        ' read from the stored row with this sira. Otherwise they are read from the grid's
        ' selected row, whatever sira is passed.
        If gridKullanma Then
            Dim ana As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_stok_id, a_did, a_dkur, a_kdv, a_isk FROM " & T & " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", sira)
            SID = NULN(ana, 0, "a_stok_id") : SDOVTUR = NULN(ana, 0, "a_did") : SDOVKUR = NULD(ana, 0, "a_dkur")
            SKDVO = NULD(ana, 0, "a_kdv") : SISKO = NULD(ana, 0, "a_isk")
        Else
            SID = XGrid1.X_NULN(XGrid1.Sec_Sat, "sid") : SDOVTUR = XGrid1.X_NULN(XGrid1.Sec_Sat, "sdovtur") : SDOVKUR = XGrid1.X_NULD(XGrid1.Sec_Sat, "sdovkur")
            SKDVO = XGrid1.X_NULD(XGrid1.Sec_Sat, "skdvo") : SISKO = XGrid1.X_NULD(XGrid1.Sec_Sat, "sisko")
        End If
        ' A zero rate becomes 1 so that the division for @DTUT below cannot be by zero. For
        ' example, a TUTAR of 120 with rate 0 stores a_dtut as 120.
        If SDOVKUR = 0 Then SDOVKUR = 1

        ' The package's items are the uagacdet rows under a uagacmas header whose a_cari_id equals
        ' the package's stock id and whose a_pakettur is 0. The stock join is LEFT OUTER, so an
        ' item with no stock card is still inserted, with an empty name and unit.
        Dim icerik As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT UD.a_stok_id, UD.a_mik, UD.a_brmfiy, S.a_adi AS sadi, S.a_birim AS sbrm FROM " & KUL.tper & "uagacmas UM INNER JOIN " & KUL.tper & "uagacdet UD ON UM.a_id = UD.a_id AND UM.a_tur = UD.a_tur LEFT OUTER JOIN " & KUL.tfrm & "stok S ON S.a_id = UD.a_stok_id WHERE UM.a_cari_id = @SID AND UM.a_pakettur = 0", "@SID", SID)
        ' Sub-lines are numbered after the document's highest a_sira. For example, a highest sira
        ' of 7 gives the package items 8, 9 and so on, in the order icerik returns them.
        Dim yeniSira As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT MAX(a_sira) AS EBID FROM " & T & " WHERE a_tur = @TUR AND a_id = @ID", "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text)), 0, "EBID")
        Dim S As String = "INSERT INTO " & T & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut,"
        S &= " a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_indirim, a_gsisko, a_gsiskt, a_ack, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_bloke, a_kesin, a_refsira, a_reftur)"
        ' a_sirano repeats a_sira, and a_sbrmmik repeats the quantity with a multiplier of 1.
        ' a_refsira holds the package line's sira with a_reftur 'SPK', which is how the sub-lines
        ' point back to their package line.
        S &= " VALUES (@TUR, @ID, @SIRA, @SIRA, @TARIH, @TESLIM, @CARI, @STOK, @AMBAR, @MIK, 0, @BRMFIY, @KDV, @KDVTUT, @ISK, 0, 0, 0, 0, 0, @ISKTUT, @TUTAR, 0, 0, 0, @ACK, @DID, @DTUT, @DKUR, @SBRM, 1, @MIK, @BRMFIY, 0, 0, @REFSIRA, 'SPK')"
        For I As Integer = 0 To icerik.Rows.Count - 1
            Dim MIK As Double = NULD(icerik, I, "a_mik")
            Dim FIY As Double = NULD(icerik, I, "a_brmfiy")
            ' Worked example: MIK 2, FIY 50, SISKO 10 and SKDVO 18 give ISKTUT = 2*50/100*10 = 10,
            ' KDVTUT = (100-10)/100*18 = 16.2 and TUTAR = 100 - 10 + 16.2 = 106.2.
            Dim ISKTUT As Double = kurus(MIK * FIY / 100 * SISKO, 2)
            Dim KDVTUT As Double = kurus((MIK * FIY - ISKTUT) / 100 * SKDVO, 2)
            Dim TUTAR As Double = kurus(MIK * FIY, 2) - ISKTUT + KDVTUT
            yeniSira += 1
            ' Calistir's result is not checked here, so an insert that writes nothing does not
            ' stop the loop.
            Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", yeniSira, "@TARIH", Tarih_Prm(TextBox5.Text), "@TESLIM", Tarih_Prm(TextBox3.Text),
                "@CARI", Val(TextBox19.Tag), "@STOK", NULN(icerik, I, "a_stok_id"), "@AMBAR", Val(TextBox12.Tag), "@MIK", MIK, "@BRMFIY", FIY,
                "@KDV", SKDVO, "@KDVTUT", KDVTUT, "@ISK", SISKO, "@ISKTUT", ISKTUT, "@TUTAR", TUTAR, "@ACK", NULA(icerik, I, "sadi"),
                "@DID", SDOVTUR, "@DTUT", TUTAR / SDOVKUR, "@DKUR", SDOVKUR, "@SBRM", NULA(icerik, I, "sbrm"), "@REFSIRA", sira)
        Next
    End Sub

    ''' <summary>The warehouse may be changed only with the user's warehouse-change right (as on the order form).</summary>
    Public Sub KULLANICI_DE_YETKI()
        ' The warehouse is editable only when PRM_EHa_degdepo equals XL_Evet. Otherwise D_Combo is
        ' forced to the user's KUL.ID_DEPO and locked.
        Dim Degisir As Boolean = (KUL.PRM_EHa_degdepo = XL_Evet)
        TextBox12.ReadOnly = Not Degisir
        Button12.Enabled = Degisir
        If Not Degisir Then D_Combo.SelectedValue = KUL.ID_DEPO
        D_Combo.Enabled = Degisir
    End Sub

    ''' <summary>
    ''' Lists, in the invoices panel, the invoice lines of the current line's item: purchase or sales
    ''' invoices as ComboBox9 chooses, and only this offer's customer when ComboBox4's first choice
    ''' is taken (as SIPARIS.FATURA_BUL does).
    ''' </summary>
    Sub FATURA_BUL()
        ' Nothing is queried while the invoices panel is hidden.
        If GroupBox4.Visible = False Then Exit Sub
        ' The text is compared with the label translated into L_LISAN through Sozlukde_Bul. Any
        ' other text selects purchase invoices.
        Dim Satis As Boolean = (ComboBox9.Text = Sozlukde_Bul("Satış Faturaları", L_LISAN))
        Dim D As String = KUL.tper & If(Satis, "stkcdet", "stkgdet")
        Dim S As String = "SELECT M.a_adi AS Fis_Turu, D.a_tarih AS " & If(Satis, "Satis_Tarihi", "Alis_Tarihi") & ", C.a_kod AS Cari_Kodu, C.a_adi AS Cari_Adi, D.a_mik AS Miktar,"
        S &= " D.a_brmfiy AS Birim_Fiyat, D.a_isk AS Isk_Oran, D.a_isktut AS Isk_Tutar, D.a_kdv AS Kdv_Oran, D.a_kdvtut AS Kdv_Tutar, D.a_tutar AS Tutar,"
        S &= " K.a_kod AS Stok_Kodu, K.a_adi AS Stok_Adi"
        S &= " FROM " & D & " AS D INNER JOIN " & KUL.tfrm & "cari AS C ON D.a_cari_id = C.a_id INNER JOIN " & KUL.tfrm & "stok AS K ON D.a_stok_id = K.a_id"
        ' The maxid join supplies the document type name. Because it is an INNER join, lines whose
        ' type has no maxid row are left out.
        S &= " INNER JOIN " & KUL.tper & "maxid AS M ON D.a_tur = M.a_id"
        S &= " WHERE D.a_tur IN(" & If(Satis, "10,11,40,41,70,75", "17,54,43") & ") AND D.a_stok_id = @STOK"
        If ComboBox4.SelectedIndex = 0 Then S &= " AND D.a_cari_id = @CARI"
        S &= " ORDER BY D.a_tarih DESC"
        ' With no current cell, the first grid row's item is used.
        Dim Satir As Integer = If(XGrid1.CurrentCell Is Nothing, 0, XGrid1.CurrentCell.RowIndex)
        DG4.DataSource = Global.SqlServer.Veritabani.Tablo(B_SQL, S, "@STOK", NULN(XGrid1, Satir, "sid"), "@CARI", Val(TextBox19.Tag))
    End Sub

End Class

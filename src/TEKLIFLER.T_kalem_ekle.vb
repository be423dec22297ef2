' Adds one stock line to a quotation document held by the TEKLIFLER form. T_kalem_ekle looks up
' the code through ST_KART, fills grid row Satirx with stock, price, discount, currency and unit
' data, recalculates that row and the totals, then inserts the row into the Teklifdet table.
' ST_KART is shared state: BUL loads the card into ST_KART.SKART, and every later step reads from
' there. The grid row is the source of the INSERT, so every grid write and the recalculation must
' come before the SQL is built.
Imports eyaz.eyazdll4
Imports eyaz
Imports DevExpress.XtraEditors
Imports eyaz.genel


Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Satirx is the grid row to fill; Satir gets the same value, and both are used for the same
    ''' row. KOD is looked up as given, and Miktar is written into smik and sbrmmik unless a
    ''' reference type forces it to zero below.
    ''' </summary>
    Public Sub T_kalem_ekle(Satirx As Integer, KOD As String, Miktar As Double)
        Dim strsql As String

        Dim dc As New DataTable
        Dim Satir As Integer = 0
        Dim Sira As Int64 = 0
        Dim Fiyat As Double = 0
        Dim dt As New DataTable
        Dim STBid As Int64 = 0
        Dim ABMid As Int64 = 0
        Dim iskon As Double = 0

        Satir = Satirx
        Dim fiyat_bilgi As New X_Fiyat_Bilgi

        ' When the code is not found, an empty KOD returns silently with the grid untouched. A
        ' non-empty KOD offers to open STOK_A with both text boxes set to KOD.
        If ST_KART.BUL(KOD) = False Then
            If KOD <> "" Then
                If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                    Dim x As New STOK_A
                    x.TextBox1.Text = KOD
                    x.TextBox2.Text = KOD
                    x.ShowDialog()
                End If
                ' BUL runs again after the dialog, because the user may have closed it without
                ' saving. If there is still no card, the skod cell is cleared so the row does not
                ' keep an unknown code.
                If ST_KART.BUL(KOD) Then

                Else
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", "")
                    XGrid1.Focus()
                    Return
                End If

            Else

                Return
            End If

        End If

        ' A new document is saved first through EVRAK_EKLE so the line can be inserted under a
        ' header. If that save fails, nothing is written to the grid or the database.
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If
        End If

        ' refer is pasted into the SQL as it stands, so "null" becomes SQL NULL and the other
        ' values carry their own single quotes.
        Dim refer As String = "null"
        ' Cards with reftip "A" get reference RBK and a zero quantity, whatever Miktar was passed
        ' in.
        If ST_KART.SKART.S43_a_reftip = "A" Then
            Miktar = 0
            refer = "'RBK'"
        End If

        If ST_KART.SKART.S14_tur = "PAKET" Then
            ' Package stock is refused when FTUR.Tag is 38, which is the type paired with "AL"
            ' pricing below. The check comes before any grid or database write.
            If Val(FTUR.Tag) = 38 Then
                MKUTU("Alınan teklif belgesinde paket stok kullanılamaz.", "T", "Uyarı")
                Exit Sub
            End If

            Dim dt1 As New DataTable
            ' Reads a_pakettur from the first uagacmas row for this card that has a null a_bastar.
            dt1 = eyaz.eyazdll4.SQL_TABLO("select top 1 a_pakettur from " & KUL.tper & "uagacmas where a_bastar is null and a_cari_id=" & ST_KART.SKART.S00_id.ToString)
            ' A value of 1 gives DPK and zeroes the quantity, while 0 gives SPK and keeps it. With
            ' no row or any other value, refer keeps its earlier value ("null", or RBK from the
            ' reftip check).
            If dt1.Rows.Count = 1 Then
                If CInt(dt1.Rows(0).Item(0)) = 1 Then
                    refer = "'DPK'"
                    Miktar = 0
                ElseIf CInt(dt1.Rows(0).Item(0)) = 0 Then
                    refer = "'SPK'"

                End If
            End If

        End If

        strsql = ""
        ' The new line number is one above the highest a_sira stored for this document type and
        ' id. For example, a stored maximum of 4 gives Sira 5.
        strsql = "SELECT MAX(a_sira) AS EBID"
        strsql = strsql & " FROM " & KUL.tfrm & "Teklifdet"
        strsql = strsql & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        dc = SQL_TABLO(strsql, "Y", False, False, False)
        Sira = NULN(dc, 0, "EBID") + 1

        ' Types 39 and 38 fill fiyat_bilgi the same way except for the AL/SAT flag and Fil_Tur.
        ' For any other type Fiyat stays 0.
        If Val(FTUR.Tag) = 39 Then
            fiyat_bilgi.Fil_AL_SAT = "SAT"
            fiyat_bilgi.Fil_Tur = 39
            fiyat_bilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
            fiyat_bilgi.Fil_Cari_Id = Val(TextBox19.Tag)
            fiyat_bilgi.Fil_Cari_Kod = TextBox19.Text
            fiyat_bilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
            fiyat_bilgi.Fil_Isl_Tarih = TextBox5.Text

            fiyat_bilgi.Fil_STB = ST_KART

            fiyat_bilgi.X_Fiyat_Getir()

            Fiyat = fiyat_bilgi.RET_Fiyat

        End If

        If Val(FTUR.Tag) = 38 Then
            fiyat_bilgi.Fil_AL_SAT = "AL"
            fiyat_bilgi.Fil_Tur = 38
            fiyat_bilgi.Fil_F_List_Id = Val(L_FLISTE.Tag)
            fiyat_bilgi.Fil_Cari_Id = Val(TextBox19.Tag)
            fiyat_bilgi.Fil_Cari_Kod = TextBox19.Text
            fiyat_bilgi.Fil_Sube_Id = Val(CB_IS_SUBE.SelectedValue)
            fiyat_bilgi.Fil_Isl_Tarih = TextBox5.Text

            fiyat_bilgi.Fil_STB = ST_KART

            fiyat_bilgi.X_Fiyat_Getir()

            Fiyat = fiyat_bilgi.RET_Fiyat

        End If


        XGrid1.GridView1.SetRowCellValue(Satir, "sid", ST_KART.SKART.S00_id)
        XGrid1.GridView1.SetRowCellValue(Satir, "skod", ST_KART.SKART.S01_kod)
        XGrid1.GridView1.SetRowCellValue(Satir, "sadi", ST_KART.SKART.S02_adi)
        XGrid1.GridView1.SetRowCellValue(Satir, "sack", ST_KART.SKART.S02_adi)

        XGrid1.GridView1.SetRowCellValue(Satir, "smik", Miktar)
        XGrid1.GridView1.SetRowCellValue(Satir, "sbrm", ST_KART.SKART.S03_birim)

        ' The grid stores refer without quotes, or an empty string when it is "null". For example,
        ' 'SPK' becomes SPK.
        XGrid1.GridView1.SetRowCellValue(Satir, "a_reftur", IIf(refer = "null", String.Empty, refer.Replace("'", "")))
        XGrid1.GridView1.SetRowCellValue(Satir, "sfiyat", Fiyat)
        XGrid1.GridView1.SetRowCellValue(Satir, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
        ' When the price lookup returned no first discount, the discount from the stock card is
        ' used instead.
        If fiyat_bilgi.RET_Isk1 = 0 Then fiyat_bilgi.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
        XGrid1.GridView1.SetRowCellValue(Satir, "sisko", fiyat_bilgi.RET_Isk1)

        XGrid1.GridView1.SetRowCellValue(Satir, "sisko1", fiyat_bilgi.RET_Isk2)
        XGrid1.GridView1.SetRowCellValue(Satir, "sisko2", fiyat_bilgi.RET_Isk3)
        XGrid1.GridView1.SetRowCellValue(Satir, "sisko3", fiyat_bilgi.RET_Isk4)
        XGrid1.GridView1.SetRowCellValue(Satir, "sisko4", fiyat_bilgi.RET_Isk5)
        XGrid1.GridView1.SetRowCellValue(Satir, "sisko5", fiyat_bilgi.RET_Isk6)

        XGrid1.GridView1.SetRowCellValue(Satir, "stutar", Fiyat)
        XGrid1.GridView1.SetRowCellValue(Satir, "sira", Sira)
        XGrid1.GridView1.SetRowCellValue(Satir, "sirano", Sira)

        ' A non-zero a_iskoran on the account in TextBox19.Tag replaces the first discount written
        ' just above. Otherwise the price or card discount stays.
        iskon = Val(VT_BILGI(KUL.tfrm & "cari", "a_id", "a_iskoran", Val(TextBox19.Tag)))
        If iskon <> 0 Then
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko", iskon)
        Else
            XGrid1.GridView1.SetRowCellValue(Satir, "sisko", fiyat_bilgi.RET_Isk1)
        End If


        XGrid1.GridView1.SetRowCellValue(Satir, "stutar", NULD(XGrid1, Satir, "sfiyat"))

        XGrid1.GridView1.SetRowCellValue(Satir, "sira", Sira)


        ' Type 38 takes the currency of card field S05_01_afdovid and type 39 takes
        ' S06_01_sfdovid. The rate is read for the value of TextBox5, which is also stored as
        ' a_tarih.
        If Val(FTUR.Tag) = 38 Then
            'alım
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", ST_KART.SKART.S05_01_afdovid))
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovtur", ST_KART.SKART.S05_01_afdovid)
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovkur", eyaz.eyazdll4.doviz_kuru(ST_KART.SKART.S05_01_afdovid, TextBox5.Text))

        ElseIf Val(FTUR.Tag) = 39 Then
            'satış
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", ST_KART.SKART.S06_01_sfdovid))
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovtur", ST_KART.SKART.S06_01_sfdovid)
            XGrid1.GridView1.SetRowCellValue(Satirx, "sdovkur", eyaz.eyazdll4.doviz_kuru(ST_KART.SKART.S06_01_sfdovid, TextBox5.Text))
        End If

        ' These base-unit values are the defaults. The Select below overwrites them when the code
        ' matched an alternative unit barcode.
        XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", Miktar)
        XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", ST_KART.SKART.S03_birim)
        XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", NULD(XGrid1, Satir, "sfiyat"))
        XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", 1)

        ' Only sbrmfiy and sbrmcarp change; sfiyat keeps the base price. For example, Fiyat 10
        ' with S25_a_1brmcar 12 gives sbrmfiy 120 and sbrmcarp 12.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                Fiyat = Fiyat * ST_KART.SKART.S25_a_1brmcar
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", ST_KART.SKART.S24_a_1birim)
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Fiyat)
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
            Case "a_2brmbar"
                Fiyat = Fiyat * ST_KART.SKART.S30_a_2brmcar
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", ST_KART.SKART.S29_a_2birim)
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", Fiyat)
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
            Case Else
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(Satir, "sabirim", ST_KART.SKART.S03_birim)
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmfiy", NULD(XGrid1, Satir, "sfiyat"))
                XGrid1.GridView1.SetRowCellValue(Satir, "sbrmcarp", 1)
        End Select

        XGrid1.GridView1.SetRowCellValue(Satir, "a_tur", Val(FTUR.Tag))
        XGrid1.GridView1.SetRowCellValue(Satir, "a_id", Val(K_ID.Text))
        XGrid1.GridView1.SetRowCellValue(Satir, "sira", Sira)
        XGrid1.GridView1.SetRowCellValue(Satir, "perid", Val(ComboBox14.SelectedValue))

        XGrid1.GridView1.SetRowCellValue(Satir, "a_reftip", ST_KART.SKART.S43_a_reftip)
        XGrid1.GridView1.SetRowCellValue(Satir, "perid", Val(ComboBox14.SelectedValue))

        ' The row is recalculated before the INSERT because the SQL reads tut_kdv, tut_isk and
        ' tut_top, which this method never writes itself.
        T_KALEM_HESAPLA(Satirx, "H")
        T_TOPLAM_HESAPLA()

        ' Passes the same TextBox12.Tag value that the INSERT stores as a_ambar_id.
        BAS_BILGI(ST_KART.SKART.S01_kod, Label45, Val(TextBox12.Tag))


        strsql = ""
        ' Built as INSERT...SELECT of literal values taken from the grid row just filled. Text
        ' fields are N-prefixed and have single quotes doubled. a_kesin always starts at 0.
        strsql = "INSERT INTO " & KUL.tfrm & "Teklifdet"
        strsql = strsql & " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
        strsql = strsql & " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_indirim, "
        strsql = strsql & " a_gsisko, a_gsiskt, a_ack, a_did, a_dtut, a_dkur, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
        strsql = strsql & " a_kesin, a_perid, a_kapsam,a_reftur) "
        strsql = strsql & " Select "
        strsql = strsql & " " & Val(FTUR.Tag) & " as a_tur,"
        strsql = strsql & " " & Val(K_ID.Text) & " as a_id,"
        strsql = strsql & " " & NULN(XGrid1, Satirx, "sira") & " as a_sira,"
        strsql = strsql & " " & NULN(XGrid1, Satirx, "sirano") & " as a_sirano,"
        strsql = strsql & " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        strsql = strsql & " N'" & Replace(TTAR.TR2UK(TextBox3.Text), "'", "''") & "' as a_teslim,"
        strsql = strsql & " " & Val(TextBox19.Tag) & " as a_cari_id,"
        strsql = strsql & " " & NULN(XGrid1, Satirx, "sid") & " as a_stok_id,"
        strsql = strsql & " " & Val(TextBox12.Tag) & " as a_ambar_id,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "smik") & " as a_mik,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "skar") & " as a_kapamik,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sfiyat") & " as a_brmfiy,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "skdvo") & " as a_kdv,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "tut_kdv") & " as a_kdvtut,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko") & " as a_isk,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko1") & " as a_isk1,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko2") & " as a_isk2,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko3") & " as a_isk3,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko4") & " as a_isk4,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sisko5") & " as a_isk5,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "tut_isk") & " as a_isktut,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "tut_top") & " as a_tutar,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "a_indirim") & " as a_indirim,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "a_gsisko") & " as a_gsisko,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "a_gsiskt") & " as a_gsiskt,"
        strsql = strsql & " N'" & Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") & "' as a_ack,"
        strsql = strsql & " " & NULN(XGrid1, Satirx, "sdovtur") & " as a_did,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sdovtut") & " as a_dtut,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sdovkur") & " as a_dkur,"
        strsql = strsql & " N'" & Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") & "' as a_sbrm,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sbrmcarp") & " as a_sbrmcrp,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sbrmmik") & " as a_sbrmmik,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "sbrmfiy") & " as a_sbrmfiy,"
        strsql = strsql & " 0 as a_kesin,"
        strsql = strsql & " " & NULD(XGrid1, Satirx, "perid") & " as a_perid, "
        strsql = strsql & " N'" & Replace(XGrid1.X_NULA(Satirx, "a_kapsam"), "'", "''") & "' as a_kapsam,"

        strsql = strsql & " " & refer & " as a_reftur"


        ' The follow-up steps run only when SQL_KOS reports success. On failure the grid keeps the
        ' filled row, but no totals or package steps run.
        If SQL_KOS(strsql) Then

            ' A code found through an asorti barcode adds the asorti items under this line's sira.
            ' The stock slip is then rebuilt, and the row and totals are recalculated again.
            If ST_KART.SKART.S99_Nerede_Buldun = "a_asorti" Then
                asorti_ekle_Teklif(ST_KART.SKART.S101_asorti_id, Val(FTUR.Tag), Val(K_ID.Text), NULN(XGrid1, Satirx, "sira"))
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                T_KALEM_HESAPLA(Satirx, "H")
                T_kalem_duzelt(Satirx, KOD)
                T_TOPLAM_HESAPLA()

                XGrid1.GridView1.ClearSelection()
                ' Moves the selection to the last grid row and its skod column, ready for the next
                ' entry.
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")

            End If

            ' belge_toplam runs after every successful insert, whether or not the line was an
            ' asorti.
            belge_toplam()
            ' Only SPK packages expand their contents through paket_stok and rebuild the stock
            ' slip. DPK and the other reference types stop here.
            If refer = "'SPK'" Then
                paket_stok(NULN(XGrid1, Satirx, "sira"), False)
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            End If

        End If


    End Sub

End Class

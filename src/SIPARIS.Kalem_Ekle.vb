' Adds one stock item as a line of the order on this form and saves it at once as a row in the
' sipdet table. The stock card loaded by ST_KART.BUL is the shared state the steps read. The code
' first checks or creates the stock card and makes sure the document header is saved. It then
' picks the reference type and quantity, gets the next line number and looks up price, currency
' and discounts through X_Fiyat_Bilgi. It writes all of these into grid row Satirx and
' recalculates the line. The INSERT reads its values back from that grid row, so the cells must be
' filled and calculated before it runs.
Imports System.Data.SqlClient
Imports eyaz.eyazdll4
Imports eyaz.eyazdll4.SO

Partial Public Class SIPARIS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Satirx is the grid row to fill, KOD the typed stock code and Miktar the quantity, which can
    ''' be forced to 0 below. The method exits without inserting when the code is empty, the card
    ''' still can't be found, the header save fails, or a PAKET item is used with document type 34.
    ''' </summary>
    Sub T_kalem_ekle(ByVal Satirx As Integer, ByVal KOD As String, ByVal Miktar As Double)


        Dim A As String
        Dim DTB2 As New DataTable
        Dim I As Integer
        Dim EBID As Long
        Dim depoisim As String
        I = Satirx

        Dim X_Fiyat_Bilgi As New eyaz.X_Fiyat_Bilgi
        ' A successful BUL loads the card into ST_KART.SKART. Every later step reads its fields,
        ' so nothing below may run without it.
        If Not ST_KART.BUL(KOD) Then 'stok kartı yoksa uyarı ver
            If KOD <> "" Then
                If SORU("Dikkat",
                        "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                    Dim X_STOK_A As New STOK_A
                    X_STOK_A.TextBox1.Text = KOD
                    X_STOK_A.TextBox2.Text = KOD
                    X_STOK_A.ShowDialog()
                    X_STOK_A.Dispose()
                End If
                ' The card is searched again after the dialog, because the user may cancel it or
                ' save a different code. In that case the skod cell is cleared and focus goes back
                ' to the grid.
                If Not ST_KART.BUL(KOD) Then
                    XGrid1.GridView1.SetRowCellValue(Satirx, "skod", "")
                    XGrid1.Focus()
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

        End If
        ' A new document's header must be saved first, so that K_ID holds the id used by the MAX
        ' query and as a_id in the INSERT.
        If KKON.Text = X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then Exit Sub
        End If
        ' depoisim holds a ready SQL literal with its quotes, or the bare word null. It is pasted
        ' as is into the a_reftur column of the INSERT.
        depoisim = "null"
        ' A card whose reftip is "A" always gets quantity 0 and the 'RBK' reference.
        If ST_KART.SKART.S43_a_reftip = "A" Then
            Miktar = 0
            depoisim = "'RBK'"
        End If
        If ST_KART.SKART.S14_tur = "PAKET" Then
            If Val(FTUR.Tag) = 34 Then 'alış faturası ise paket stok yapısı yok
                MKUTU("Verilen siparişte paket stok kullanılamaz", "T", "Uyarı")
                Exit Sub
            End If
            Dim DTB As New DataTable
            ' Reads the first uagacmas row with a null a_bastar whose a_cari_id equals the stock
            ' id. Package type 1 gives 'DPK' with quantity 0, and type 0 gives 'SPK' with the
            ' quantity kept. No row or any other value leaves depoisim unchanged.
            DTB = SQL_TABLO("select top 1 a_pakettur from " & KUL.tper & "uagacmas where a_bastar is null and a_cari_id=" & ST_KART.SKART.S00_id.ToString)
            If DTB.Rows.Count = 1 Then
                If CType(DTB.Rows(0).Item(0), Integer) = 1 Then
                    depoisim = "'DPK'"
                    Miktar = 0
                ElseIf CType(DTB.Rows(0).Item(0), Integer) = 0 Then
                    depoisim = "'SPK'"
                End If
            End If
        End If


        A = ""
        A = "SELECT MAX(a_sira) AS EBID"
        A = A & " FROM " & KUL.tper & "sipdet"
        A = A & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        DTB2 = SQL_TABLO(A, "Y", False, False, False)

        EBID = NULN(DTB2, 0, "EBID") + 1
        'fiyatı bul ve ekle


        Dim SFIYAT As Double
        ' For document types other than 33 and 34, these defaults stay in place: currency 0, rate
        ' 1 and price 0.
        Dim DOVTUR As Integer = 0
        Dim DOVKUR As Double = 1


        '*****************FİYAT BULMA 
        '*****************FİYAT BULMA 
        If Val(FTUR.Tag) = 33 Then
            X_Fiyat_Bilgi.Fil_AL_SAT = "SAT"
            X_Fiyat_Bilgi.Fil_Tur = 33
            X_Fiyat_Bilgi.Fil_F_List_Id = CLng(Val(L_FLISTE.Tag))
            X_Fiyat_Bilgi.Fil_Cari_Id = CLng(Val(TextBox19.Tag))
            X_Fiyat_Bilgi.Fil_Cari_Kod = TextBox19.Text
            X_Fiyat_Bilgi.Fil_Sube_Id = CLng(Val(CB_IS_SUBE.SelectedValue))
            X_Fiyat_Bilgi.Fil_Isl_Tarih = TextBox5.Text
            X_Fiyat_Bilgi.Fil_STB = ST_KART
            X_Fiyat_Bilgi.X_Fiyat_Getir()
            SFIYAT = X_Fiyat_Bilgi.RET_Fiyat

            ' If pricing returns no currency id, the card's sales currency is used. If it returns
            ' rate 1, the rate is looked up for the card's currency on the document date in
            ' TextBox5.
            If X_Fiyat_Bilgi.RET_DovizID = 0 Then DOVTUR = ST_KART.SKART.S06_01_sfdovid Else DOVTUR = X_Fiyat_Bilgi.RET_DovizID
            If X_Fiyat_Bilgi.RET_DovizKur = 1 Then DOVKUR = doviz_kuru(ST_KART.SKART.S06_01_sfdovid, TextBox5.Text) Else DOVKUR = X_Fiyat_Bilgi.RET_DovizKur
        End If

        ' Same lookup as for type 33, but on the "AL" side with type 34.
        If Val(FTUR.Tag) = 34 Then
            X_Fiyat_Bilgi.Fil_AL_SAT = "AL"
            X_Fiyat_Bilgi.Fil_Tur = 34
            X_Fiyat_Bilgi.Fil_F_List_Id = CLng(Val(L_FLISTE.Tag))
            X_Fiyat_Bilgi.Fil_Cari_Id = CLng(Val(TextBox19.Tag))
            X_Fiyat_Bilgi.Fil_Cari_Kod = TextBox19.Text
            X_Fiyat_Bilgi.Fil_Sube_Id = CLng(Val(CB_IS_SUBE.SelectedValue))
            X_Fiyat_Bilgi.Fil_Isl_Tarih = TextBox5.Text
            X_Fiyat_Bilgi.Fil_STB = ST_KART
            X_Fiyat_Bilgi.X_Fiyat_Getir()
            SFIYAT = X_Fiyat_Bilgi.RET_Fiyat

            If X_Fiyat_Bilgi.RET_DovizID = 0 Then DOVTUR = ST_KART.SKART.S06_01_sfdovid Else DOVTUR = X_Fiyat_Bilgi.RET_DovizID
            If X_Fiyat_Bilgi.RET_DovizKur = 1 Then DOVKUR = doviz_kuru(ST_KART.SKART.S06_01_sfdovid, TextBox5.Text) Else DOVKUR = X_Fiyat_Bilgi.RET_DovizKur
        End If
        '*****************FİYAT BULMA BİTTİ 
        '*****************FİYAT BULMA BİTTİ 

        XGrid1.GridView1.SetRowCellValue(I, "sid", ST_KART.SKART.S00_id)
        XGrid1.GridView1.SetRowCellValue(I, "skod", ST_KART.SKART.S01_kod)
        XGrid1.GridView1.SetRowCellValue(I, "sadi", ST_KART.SKART.S02_adi)
        XGrid1.GridView1.SetRowCellValue(I, "sack", ST_KART.SKART.S02_adi)
        XGrid1.GridView1.SetRowCellValue(I, "smik", Miktar)
        XGrid1.GridView1.SetRowCellValue(I, "sbrm", ST_KART.SKART.S03_birim)
        ' The grid keeps the reference without quotes, for example 'SPK' becomes SPK, and a null
        ' reference becomes an empty string.
        XGrid1.GridView1.SetRowCellValue(I, "a_reftur", IIf(depoisim = "null", String.Empty, depoisim.Replace("'", "")))
        XGrid1.GridView1.SetRowCellValue(I, "sfiyat", SFIYAT)
        XGrid1.GridView1.SetRowCellValue(I, "skdvo", Val(ST_KART.SKART.S08_sakdvor))
        XGrid1.GridView1.SetRowCellValue(I, "sisko", Val(ST_KART.SKART.S10_sisk))
        XGrid1.GridView1.SetRowCellValue(I, "stutar", SFIYAT)
        XGrid1.GridView1.SetRowCellValue(I, "sira", EBID)
        XGrid1.GridView1.SetRowCellValue(I, "sirano", EBID)
        XGrid1.GridView1.SetRowCellValue(I, "a_reftip", ST_KART.SKART.S43_a_reftip)

        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovtur", DOVTUR)
        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovkur", DOVKUR)
        XGrid1.GridView1.SetRowCellValue(Satirx, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", DOVTUR))

        ' Reads the selected account's discount rate from the cari table. If it is nonzero, it
        ' overrides the line's first discount.
        Dim TISK As Double = Val(VT_BILGI(KUL.tfrm & "cari", "a_id", "a_iskoran", Val(TextBox19.Tag)))

        If TISK <> 0 Then
            XGrid1.GridView1.SetRowCellValue(I, "sisko", TISK)
        End If

        ' If pricing gave no first discount, the card's own discount is used. That value only
        ' reaches the grid when the account rate is 0.
        If X_Fiyat_Bilgi.RET_Isk1 = 0 Then
            X_Fiyat_Bilgi.RET_Isk1 = Val(ST_KART.SKART.S10_sisk)
        End If

        If TISK = 0 Then XGrid1.GridView1.SetRowCellValue(I, "sisko", X_Fiyat_Bilgi.RET_Isk1)
        XGrid1.GridView1.SetRowCellValue(I, "sisko1", X_Fiyat_Bilgi.RET_Isk2)
        XGrid1.GridView1.SetRowCellValue(I, "sisko2", X_Fiyat_Bilgi.RET_Isk3)
        XGrid1.GridView1.SetRowCellValue(I, "sisko3", X_Fiyat_Bilgi.RET_Isk4)
        XGrid1.GridView1.SetRowCellValue(I, "sisko4", X_Fiyat_Bilgi.RET_Isk5)
        XGrid1.GridView1.SetRowCellValue(I, "sisko5", X_Fiyat_Bilgi.RET_Isk6)


        ' The line total starts equal to the unit price read back from the grid.
        XGrid1.GridView1.SetRowCellValue(I, "stutar", NULD(XGrid1, I, "sfiyat"))

        'kalem ekleme

        XGrid1.GridView1.SetRowCellValue(I, "sira", EBID)
        ' Defaults are the base unit and factor 1. The Select below can override them for
        ' alternate units.
        XGrid1.GridView1.SetRowCellValue(I, "sbrmmik", Miktar)
        XGrid1.GridView1.SetRowCellValue(I, "sabirim", ST_KART.SKART.S03_birim)
        XGrid1.GridView1.SetRowCellValue(I, "sbrmfiy", NULD(XGrid1, I, "sfiyat"))
        XGrid1.GridView1.SetRowCellValue(I, "sbrmcarp", 1)
        ' For a_1brmbar or a_2brmbar, the unit price is multiplied by that unit's factor. For
        ' example, price 2.5 with factor 12 gives sbrmfiy 30 and sbrmcarp 12.
        Select Case ST_KART.SKART.S99_Nerede_Buldun
            Case "a_1brmbar"
                SFIYAT *= ST_KART.SKART.S25_a_1brmcar
                XGrid1.GridView1.SetRowCellValue(I, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(I, "sabirim", ST_KART.SKART.S24_a_1birim)
                XGrid1.GridView1.SetRowCellValue(I, "sbrmfiy", SFIYAT)
                XGrid1.GridView1.SetRowCellValue(I, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
            Case "a_2brmbar"
                SFIYAT *= ST_KART.SKART.S30_a_2brmcar
                XGrid1.GridView1.SetRowCellValue(I, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(I, "sabirim", ST_KART.SKART.S29_a_2birim)
                XGrid1.GridView1.SetRowCellValue(I, "sbrmfiy", SFIYAT)
                XGrid1.GridView1.SetRowCellValue(I, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
            Case Else
                XGrid1.GridView1.SetRowCellValue(I, "sbrmmik", Miktar)
                XGrid1.GridView1.SetRowCellValue(I, "sabirim", ST_KART.SKART.S03_birim)
                XGrid1.GridView1.SetRowCellValue(I, "sbrmfiy", NULD(XGrid1, I, "sfiyat"))
                XGrid1.GridView1.SetRowCellValue(I, "sbrmcarp", 1)
        End Select

        ' The row is tied to the document type and id in both the a_* and the i* columns.
        XGrid1.GridView1.SetRowCellValue(I, "a_tur", Val(FTUR.Tag))
        XGrid1.GridView1.SetRowCellValue(I, "a_id", Val(K_ID.Text))
        XGrid1.GridView1.SetRowCellValue(I, "itur", Val(FTUR.Tag))
        XGrid1.GridView1.SetRowCellValue(I, "ino", Val(K_ID.Text))

        XGrid1.GridView1.SetRowCellValue(I, "perid", Val(ComboBox14.SelectedValue))
        XGrid1.GridView1.SetRowCellValue(I, "depoid", Val(TextBox12.Tag))

        ' The line is recalculated before the INSERT, because it reads computed cells such as
        ' tut_kdv, tut_isk, tut_top and sdovtut.
        T_KALEM_HESAPLA(Satirx, "H")
        T_TOPLAM_HESAPLA()

        ' The stock info label is refreshed only when SUREC is False.
        If SUREC = False Then
            genel.BAS_BILGI(ST_KART.SKART.S01_kod, Label45, Val(TextBox12.Tag))
        End If
        'veri tabanı kaynakları ekleniyor??
        A = ""
        ' A one-row INSERT…SELECT of literal values taken from the grid row. Text values double
        ' their single quotes, and dates go through TTAR.TR2UK.
        A = "INSERT INTO " & KUL.tper & "sipdet"
        A &= " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_teslim, a_cari_id, a_stok_id, a_ambar_id, "
        A &= " a_mik, a_kapamik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_indirim, "
        A &= " a_gsisko, a_gsiskt, a_ack, a_tel, a_atar, a_durum, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, "
        A &= " a_did, a_dtut, a_dkur ,a_bloke, a_kesin, a_recete_id, a_perid,a_reftur) "
        A &= " Select "
        A &= " " & Val(FTUR.Tag) & " as a_tur,"
        A &= " " & Val(K_ID.Text) & " as a_id,"
        A &= " " & NULN(XGrid1, Satirx, "sira") & " as a_sira,"
        A &= " " & NULN(XGrid1, Satirx, "sirano") & " as a_sirano,"
        A &= " N'" & Replace(TTAR.TR2UK(TextBox5.Text), "'", "''") & "' as a_tarih,"
        A &= " N'" & Replace(TTAR.TR2UK(TextBox3.Text), "'", "''") & "' as a_teslim,"
        A &= " " & Val(TextBox19.Tag) & " as a_cari_id,"
        A &= " " & NULN(XGrid1, Satirx, "sid") & " as a_stok_id,"
        A &= " " & NULD(XGrid1, Satirx, "depoid") & " as a_ambar_id,"
        A &= " " & NULD(XGrid1, Satirx, "smik") & " as a_mik,"
        A &= " " & NULD(XGrid1, Satirx, "skar") & " as a_kapamik,"
        A &= " " & NULD(XGrid1, Satirx, "sfiyat") & " as a_brmfiy,"
        A &= " " & NULD(XGrid1, Satirx, "skdvo") & " as a_kdv,"
        A &= " " & NULD(XGrid1, Satirx, "tut_kdv") & " as a_kdvtut,"
        A &= " " & NULD(XGrid1, Satirx, "sisko") & " as a_isk,"
        A &= " " & NULD(XGrid1, Satirx, "tut_isk") & " as a_isktut,"
        A &= " " & NULD(XGrid1, Satirx, "tut_top") & " as a_tutar,"
        A &= " " & NULD(XGrid1, Satirx, "a_indirim") & " as a_indirim,"
        A &= " " & NULD(XGrid1, Satirx, "a_gsisko") & " as a_gsisko,"
        A &= " " & NULD(XGrid1, Satirx, "a_gsiskt") & " as a_gsiskt,"
        A &= " N'" & Replace(XGrid1.X_NULA(Satirx, "sack"), "'", "''") & "' as a_ack,"
        A &= " N'" & Replace(XGrid1.X_NULA(Satirx, "stel"), "'", "''") & "' as a_tel,"
        ' a_atar is not wrapped in quotes here. Whatever TTAR.Deger_Oku returns is inserted as is.
        A &= "  " & TTAR.Deger_Oku(XGrid1.X_NULA(Satirx, "a_atar")) & " as a_atar ,"
        A &= " N'" & Replace(XGrid1.X_NULA(Satirx, "a_durum"), "'", "''") & "' as a_durum,"
        A &= " N'" & Replace(XGrid1.X_NULA(Satirx, "sabirim"), "'", "''") & "' as a_sbrm,"
        A &= " " & NULD(XGrid1, Satirx, "sbrmcarp") & " as a_sbrmcrp,"
        A &= " " & NULD(XGrid1, Satirx, "sbrmmik") & " as a_sbrmmik,"
        A &= " " & NULD(XGrid1, Satirx, "sbrmfiy") & " as a_sbrmfiy,"
        A &= " " & NULN(XGrid1, Satirx, "sdovtur") & " as a_did,"
        A &= " " & NULD(XGrid1, Satirx, "sdovtut") & " as a_dtut,"
        A &= " " & NULD(XGrid1, Satirx, "sdovkur") & " as a_dkur,"
        ' A new line always starts with bloke, kesin and recete id set to 0.
        A &= " 0 as a_bloke,"
        A &= " 0 as a_kesin,"
        A &= " 0 as a_recete_id,"
        A &= " " & NULD(XGrid1, Satirx, "perid") & " as a_perid,"
        A &= " " & depoisim & " As a_reftur "

        ' The follow-up steps run only when SQL_KOS returns True. Otherwise the grid row keeps the
        ' values it was given.
        If SQL_KOS(A) Then


            ' For an asorti item, the asorti lines are added under this line number and the stock
            ' slip is rebuilt. The line is then recalculated and corrected, and focus moves to the
            ' skod cell of the last grid row.
            If ST_KART.SKART.S99_Nerede_Buldun = "a_asorti" Then
                genel.asorti_ekle_Siparis(ST_KART.SKART.S101_asorti_id, Val(FTUR.Tag), Val(K_ID.Text), NULN(XGrid1, Satirx, "sira"))
                stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
                T_KALEM_HESAPLA(Satirx, "H")
                T_kalem_duzelt(Satirx, KOD)
                T_TOPLAM_HESAPLA()
                XGrid1.GridView1.ClearSelection()
                XGrid1.X_Secili_Satir = XGrid1.GridView1.RowCount - 1
                XGrid1.Focus()
                XGrid1.GridView1.SelectRow(XGrid1.GridView1.RowCount - 1)
                XGrid1.GridView1.FocusedColumn = XGrid1.GridView1.Columns("skod")
            End If
            ' Document totals are refreshed after every successful insert.
            belge_toplam()
            ' Only 'SPK' lines run paket_stok for this line number and rebuild the stock slip.
            ' 'DPK' and 'RBK' lines skip this step.
            If depoisim = "'SPK'" Then
                paket_stok(NULN(XGrid1, Satirx, "sira"), False) : stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            End If
        End If
    End Sub

End Class

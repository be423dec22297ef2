' Posts an invoice's effect on its current account and saves the invoice header for this form.
' Belge_Yansit_Yedekle and belge_yansit each build one eyazdll4.TERS_ISLEM record. Depending on
' the type code in FTUR.Tag, they add or delete that record and adjust the account balance through
' BG.cari_guncelle, using an A or B side with a + or - direction. belge_kaydet recalculates
' totals, then either inserts a new document or updates an existing one. For an existing document
' it keeps the code unique, refuses an account change when linked installment or closing rows
' exist, and then updates the header and line tables in that order. Grid2_Olustur defines the
' columns of the in-memory tablo.
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_SAT_BAR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the record id, account and amount as arguments rather than reading them from the form,
    ''' so it can post for any YID; only the document number, dates and description come from
    ''' TextBox7, TextBox5 and TextBox9.
    ''' </summary>
    Public Sub Belge_Yansit_Yedekle(ByVal YID As Long, ByVal Ycari As Long, ByVal YKasa As Long, ByVal YBanka As Long, ByVal YTaksit As Long, ByVal Tutar As Double)
        Dim m_ISLEM_NO$ = "" : m_ISLEM_NO$ = Trim(Str((YID)))
        ' Left-pads the id with zeros to ten characters: YID 42 gives Str " 42", Trim gives "42",
        ' and eight zeros are prepended to give "0000000042"; ids of ten or more digits stay as
        ' they are.
        If Len(m_ISLEM_NO$) < 10 Then m_ISLEM_NO$ = New String("0", 10 - Len(m_ISLEM_NO$)) + m_ISLEM_NO$
        Dim islem_fat As New eyazdll4.TERS_ISLEM

        'Cari Dekont
        islem_fat.T03_T_ID = Ycari
        islem_fat.T04_ISLEM_NO = m_ISLEM_NO$
        islem_fat.T05_BELGE_NO = TextBox7.Text
        ' The same account id serves as both the target and the reference of the posting.
        islem_fat.T06_REF_ID = Ycari
        islem_fat.T07_TARIH = TextBox5.Text
        islem_fat.T08_ACK = TextBox9.Text
        islem_fat.T09_MEBLA = Tutar
        islem_fat.T10_YER = "FATURA"
        islem_fat.T11_YER_ID = YID
        islem_fat.T12_YER_TUR = Val(FTUR.Tag)
        islem_fat.T13_TIP = "FATURA"
        islem_fat.T14_VTARIH = TextBox5.Text

        ' Types 10, 11, 14, 16 and 70 post to the B side, and types 12 and 13 to the A side; the
        ' balance changes only when EKLE returns True, and any other type code adds nothing.
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
            ' A failed EKLE is silent here, whereas belge_yansit shows an error for the same
            ' failure.
            If islem_fat.EKLE(Val(FTUR.Tag)) Then
                BG.cari_guncelle(Ycari, Tutar, "B+")
            End If
        End If


        If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
            If islem_fat.EKLE(Val(FTUR.Tag)) Then
                BG.cari_guncelle(Ycari, Tutar, "A+")
            End If
        End If
    End Sub
    ''' <summary>
    ''' kesin = 1 adds the posting and raises the balance, and kesin = 0 deletes it and lowers the
    ''' balance by the current Label5 total; any other value only builds the record and runs the
    ''' lookup query.
    ''' </summary>
    Public Sub belge_yansit(ByVal kesin As Long)

        Dim islem_fat As New eyazdll4.TERS_ISLEM
        Dim msgx As String
        Dim tespit As New DataTable
        Dim tespit2 As New DataTable
        Dim str As String

        'Cari Dekont
        islem_fat.T03_T_ID = Val(TextBox19.Tag)
        ' Unlike Belge_Yansit_Yedekle, the transaction number is the document number itself rather
        ' than a zero-padded id, and the account comes from TextBox19.Tag.
        islem_fat.T04_ISLEM_NO = TextBox7.Text
        islem_fat.T05_BELGE_NO = TextBox7.Text
        islem_fat.T06_REF_ID = Val(TextBox19.Tag)
        islem_fat.T07_TARIH = TextBox5.Text
        islem_fat.T08_ACK = TextBox9.Text
        ' Val yields 0 when the text left by V_SIL does not begin with a number, so an unreadable
        ' total posts a zero amount.
        islem_fat.T09_MEBLA = Val(eyazdll4.V_SIL(Label5.Text))
        islem_fat.T10_YER = "FATURA"
        islem_fat.T11_YER_ID = K_ID.Text
        islem_fat.T12_YER_TUR = Val(FTUR.Tag)
        islem_fat.T13_TIP = "FATURA"
        islem_fat.T14_VTARIH = TextBox5.Text
        islem_fat.T15_D_ID = Val(ComboBox23.SelectedValue)
        islem_fat.T16_D_TUT = Val(eyazdll4.V_SIL(Label92.Text))
        ' A foreign amount of zero means a local-currency invoice: the currency id is cleared, the
        ' foreign amount mirrors the local one and the rate is 1, which also keeps the division
        ' below from running with a zero divisor.
        If islem_fat.T16_D_TUT = 0 Then
            islem_fat.T15_D_ID = 0
            islem_fat.T16_D_TUT = islem_fat.T09_MEBLA
            islem_fat.T17_D_KUR = 1
        Else
            ' The rate is derived from the two totals; for example, 350 local over 10 foreign
            ' gives 35.
            islem_fat.T17_D_KUR = islem_fat.T09_MEBLA / islem_fat.T16_D_TUT

        End If
        islem_fat.T18_SUBE_ID = KUL.ID_SUBE

        str = ""
        str = "SELECT a_tur, a_id, a_cari, a_pesinat"
        str = str & " FROM " & KUL.tper & "takdet"
        str = str & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"


        tespit = SQL_TABLO(str, "T", False, False, False)
        If kesin = 1 Then



            ' On a failed insert an error is shown through SORU and the balance is left untouched.
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
                If islem_fat.EKLE(Val(FTUR.Tag)) Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(eyazdll4.V_SIL(Label5.Text)), "B+")
                Else
                    msgx = SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Eklenemedi.", "T")
                End If
            End If


            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                If islem_fat.EKLE(Val(FTUR.Tag)) Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(eyazdll4.V_SIL(Label5.Text)), "A+")
                Else
                    msgx = SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Eklenemedi.", "T")
                End If
            End If


            If Val(FTUR.Tag) = 75 Then
            End If

        End If
        If kesin = 0 Then

            ' Reverses the kesin = 1 branch: the posting is removed and the Label5 total is taken
            ' off with B-, so the balance returns to its earlier value only if that total still
            ' matches the one that was posted.
            If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Or Val(FTUR.Tag) = 14 Or Val(FTUR.Tag) = 16 Or Val(FTUR.Tag) = 70 Then
                str = ""
                str = "SELECT a_tur, a_id, a_bloke, a_yertur, a_yerid"
                str = str & " FROM " & KUL.tper & "nakitgc"
                str = str & " WHERE (a_tur = 65) AND (a_yertur = " & Val(FTUR.Tag) & ") AND (a_yerid = " & Val(K_ID.Text) & ")"
                tespit2 = SQL_TABLO(str, "T", False, False, False)
                If islem_fat.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(eyazdll4.V_SIL(Label5.Text)), "B-")
                Else
                    msgx = SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Silinemedi.", "T")
                End If
            End If


            ' A-side types 12 and 13 reverse with A-, mirroring their A+ posting.
            If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then
                If islem_fat.ISLEM_SIL(Val(FTUR.Tag), Val(K_ID.Tag)) Then
                    BG.cari_guncelle(Val(TextBox19.Tag), Val(eyazdll4.V_SIL(Label5.Text)), "A-")
                Else
                    msgx = SORU("Hata", "Faturanın Cari Hesap Dekont Hareketi Silinemedi.", "T")
                End If
            End If
            If Val(FTUR.Tag) = 75 Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' KKON.Text equal to X_YENI_KAYIT marks an unsaved document, which goes to EVRAK_EKLE; any
    ''' other value is treated as an existing record keyed by FTUR.Tag and K_ID.Text and updated in
    ''' place, with kesin written to a_kesin on both header and lines.
    ''' </summary>
    Public Sub belge_kaydet(kesin As Long)

        Dim tespit As New DataTable
        Dim tespit1 As New DataTable
        Dim str$ = ""

        ' Totals are recalculated first because the update writes the label values, such as Label5
        ' and Label12, straight into the header.
        T_TOPLAM_HESAPLA()
        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            If Not EVRAK_EKLE() Then
                Exit Sub
            End If

        Else

            ' Repeats until no other record of the same type uses the code in TextBox7, calling
            ' IslemNoGetir(1) after each clash; the loop ends only once that gives a code no other
            ' record holds.
            While True
                str = "SELECT a_tur, a_id, a_kod"
                str = str & " FROM " & KUL.tper & "stkcmas"
                ' Single quotes are doubled so the code can sit inside the N'...' literal, and the
                ' a_id <> condition keeps the record being saved from clashing with itself.
                str = str & " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" & Replace(TextBox7.Text, "'", "''") & "' AND a_id <> " & Val(K_ID.Text) & ""
                tespit1 = SQL_TABLO(str, "T", False, False, False)
                If tespit1.Rows.Count = 0 Then
                    Exit While
                Else

                    IslemNoGetir(1)

                End If
            End While




            str = "SELECT  a_tur, a_id, a_cari_id "
            str = str & " FROM " & KUL.tper & "stkcmas"
            str = str & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"

            tespit1 = SQL_TABLO(str, "T", False, False, False)
            ' The account-change checks run only when TextBox19.Tag differs from the account
            ' stored on the header.
            If Val(TextBox19.Tag) <> NULN(tespit1, 0, "a_cari_id") Then


                Dim C_SNF As New eyaz.XCari.Cari_Kartlar
                str = "SELECT     a_tur, a_id, a_cari_id"
                str = str & " FROM " & KUL.tfrm & "caritaksit"
                str = str & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                tespit = SQL_TABLO(str, "T", False, False, False)
                ' Credit-sale installment rows in caritaksit block the change: the form is reset
                ' to the stored account and the save stops before anything is written.
                If tespit.Rows.Count <> 0 Then
                    SORU("Uyarı", "Kredili Satış Hareketleri Olan Fiş Carisi Değiştirilemez.", "T")
                    If C_SNF.Kayit_Bul_ID(NULN(tespit1, 0, "a_cari_id")) Then
                        TextBox19.Tag = C_SNF.ID
                        TextBox19.Text = C_SNF.Cari_Hesap_Kodu
                        Label27.Text = C_SNF.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If

                str = ""
                str = "SELECT  a_etur, a_eid"
                str = str & " FROM " & KUL.tper & "faturakapat"
                str = str & " WHERE (a_ftur = " & Val(FTUR.Tag) & ") AND (a_fid = " & Val(K_ID.Text) & ")"
                tespit = SQL_TABLO(str, "T", False, False, False)
                ' Closing rows in faturakapat that point to this invoice block the change in the
                ' same way, with the message shown through MKUTU instead of SORU.
                If tespit.Rows.Count <> 0 Then
                    MKUTU("Fatura ya bağlı Kapatma Hareketleri Var. Cari Hesap Değiştirilemez.", "T", "Uyarı")
                    If C_SNF.Kayit_Bul_ID(NULN(tespit1, 0, "a_cari_id")) Then
                        TextBox19.Tag = C_SNF.ID
                        TextBox19.Text = C_SNF.Cari_Hesap_Kodu
                        Label27.Text = C_SNF.Cari_Hesap_Adi
                    End If
                    TextBox19.Focus()
                    Exit Sub
                End If

            End If

            str = ""
            str = "Update " & KUL.tper & "stkcmas"
            str = str & " SET "
            str = str & " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            str = str & " a_bno =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
            str = str & " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
            str = str & " a_adresid = " & 0 & ", "
            str = str & " a_fl_id = " & 0 & ", "
            str = str & " a_cari_id = " & Val(TextBox19.Tag) & ", "
            str = str & " a_ambar_id = " & KUL.ID_DEPO & ", "
            str = str & " a_oplan_id = 0, "
            str = str & " a_tarih = N'" & TTAR.TR2UK(Me.TextBox5.Text) & "', "
            ' Branch id 0 is stored as NULL, not as 0.
            If KUL.ID_SUBE = 0 Then
                str = str & " a_sube_id =  Null , "
            Else
                str = str & " a_sube_id =  " & KUL.ID_SUBE & " , "
            End If

            str = str & " a_did  = " & Val(ComboBox23.SelectedValue) & ", "
            str = str & " a_dkur = " & Tsayi1.D_Deger & ", "
            str = str & " a_dtut = " & Val(eyazdll4.V_SIL(Label92.Text)) & ", "
            str = str & " a_kalisktop = " & Val(eyazdll4.V_SIL(Label94.Text)) & ", "
            str = str & " a_isktop = " & Val(eyazdll4.V_SIL(Label17.Text)) & ", "
            str = str & " a_kdvtop = " & Val(eyazdll4.V_SIL(Label12.Text)) & ", "
            str = str & " a_tuttop = " & Val(eyazdll4.V_SIL(Label5.Text)) & ", "
            str = str & " a_kdvyuv    = " & Val(eyazdll4.V_SIL(KDVT_YUV.Text)) & ", "
            str = str & " a_kdvtevora = " & Val(eyazdll4.V_SIL(KDVT_OR.Text)) & ", "
            str = str & " a_kdvtevtut = " & Val(eyazdll4.V_SIL(KDVT_TUT.Text)) & ", "
            str = str & " a_otvtop    = " & Val(eyazdll4.V_SIL(Label51.Text)) & ", "
            str = str & " a_muser = " & Val(eyazdll4.KUL.KOD) & ", "
            str = str & " a_kesin = " & kesin & ", "
            ' The modification stamp uses the current date and time, not the invoice date.
            str = str & " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
            str = str & " a_mtime = N'" & Now.ToShortTimeString & "',"
            str = str & " a_irsaliye = N'" & 0 & "',"
            ' The waybill date and due date are both taken from the invoice date in TextBox5.
            str = str & " a_irsaliyetar = N'" & TTAR.TR2UK(TextBox5.Text) & "',"
            str = str & " a_vadetarihi = N'" & TTAR.TR2UK(TextBox5.Text) & "',"
            str = str & " a_oivt      = " & Val(eyazdll4.V_SIL(Label76.Text)) & ", "
            str = str & "a_ka = N'A',"
            str = str & " a_fcari = N'" & Replace(TextBox15.Text, "'", "''") & "',"
            str = str & " a_fadres1 = N'" & Replace(TextBox16.Text, "'", "''") & "',"
            str = str & " a_fadres2 = N'" & Replace(TextBox17.Text, "'", "''") & "',"
            str = str & " a_fvno = N'" & Replace(TextBox18.Text, "'", "''") & "',"
            str = str & " a_fvda = N'" & Replace(TextBox21.Text, "'", "''") & "',"
            str = str & " a_fattur = " & 0 & ","
            str = str & " a_katur = " & 0 & ","
            str = str & " a_kayer = " & 0 & ","
            str = str & " a_taksay = " & 0 & ","
            str = str & " a_dkatur = " & 0 & ","
            str = str & " a_dkayer = " & 0 & ","
            str = str & " a_dtaksay = " & 0 & ","
            str = str & " a_harpuan = " & 0 & ""
            str = str & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""

            ' Lines are updated only after the header update succeeds, keeping the account, date,
            ' branch and a_kesin of stkcdet rows in step with the header; the result of the line
            ' update is not checked.
            If SQL_KOS(str) = True Then


                str = ""
                str = "Update " & KUL.tper & "stkcdet"
                str = str & " SET "
                str = str & " a_cari_id = " & Val(TextBox19.Tag) & ", "
                str = str & " a_tarih = N'" & TTAR.TR2UK(Me.TextBox5.Text) & "', "
                If KUL.ID_SUBE = 0 Then
                    str = str & " a_sube_id =  Null , "
                Else
                    str = str & " a_sube_id =  " & KUL.ID_SUBE & " , "
                End If
                str = str & " a_kesin = " & kesin & " "
                str = str & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
                SQL_KOS(str)
            End If

        End If


    End Sub
    ''' <summary>
    ''' Adds the column layout to tablo. DataTable.Columns.Add throws for a name already present, so
    ''' this must run once, on a table that does not yet have these columns.
    ''' </summary>
    Public Sub Grid2_Olustur()

        Dim oColStyleArray(37) As DataGridTextBoxColumn

        ' a_tur and a_id share their names with the header key columns used in the queries above.
        tablo.Columns.Add("a_tur", GetType(Integer))
        tablo.Columns.Add("a_id", GetType(Integer))
        tablo.Columns.Add("bos", GetType(String))
        tablo.Columns.Add("bos1", GetType(String))
        tablo.Columns.Add("sira", GetType(String))
        tablo.Columns.Add("sirano", GetType(Integer))
        tablo.Columns.Add("sid", GetType(String))
        tablo.Columns.Add("skod", GetType(String))
        tablo.Columns.Add("sadi", GetType(String))
        tablo.Columns.Add("smik", GetType(Double))
        tablo.Columns.Add("sbrm", GetType(String))
        tablo.Columns.Add("sfiyat", GetType(Double))
        tablo.Columns.Add("skdvo", GetType(Double))
        tablo.Columns.Add("sisko", GetType(Double))         'Satır iskonto oranı
        tablo.Columns.Add("sisko1", GetType(Double))
        tablo.Columns.Add("sisko2", GetType(Double))
        tablo.Columns.Add("sisko3", GetType(Double))
        tablo.Columns.Add("sisko4", GetType(Double))
        tablo.Columns.Add("sisko5", GetType(Double))
        tablo.Columns.Add("sack", GetType(String))          'Satır Açıklaması
        tablo.Columns.Add("stutar", GetType(Double))
        tablo.Columns.Add("sisktut", GetType(Double))       'Satır iskonto tutarı
        tablo.Columns.Add("skdvtut", GetType(Double))
        tablo.Columns.Add("S", GetType(String))
        tablo.Columns.Add("sdovtur", GetType(Integer))
        tablo.Columns.Add("sdovtut", GetType(Double))
        tablo.Columns.Add("sdovkur", GetType(Double))
        tablo.Columns.Add("itur", GetType(Double))          'iskonto turu 
        tablo.Columns.Add("ino", GetType(Double))           'iskonto no 
        tablo.Columns.Add("tut_kdv", GetType(Double))       'kdvmiktarı
        tablo.Columns.Add("tut_isk", GetType(Double))       'iskontomiktarı
        tablo.Columns.Add("tut_top", GetType(Double))       'ara toplam
        tablo.Columns.Add("otvy", GetType(Double))          'ötv oranı
        tablo.Columns.Add("otvt", GetType(Double))          'ötv tutarı
        tablo.Columns.Add("oivy", GetType(Double))          'özel iletişim oranı
        tablo.Columns.Add("oivt", GetType(Double))          'özel iletişim tutarı
        tablo.Columns.Add("per_id", GetType(Double))
        tablo.Columns.Add("per_ad", GetType(String))
        tablo.Columns.Add("indirim", GetType(Double))
        tablo.Columns.Add("masraf", GetType(Double))
        tablo.Columns.Add("sstur", GetType(String))
        tablo.Columns.Add("sidnew", GetType(String))
        tablo.Columns.Add("sabirim", GetType(String))
        tablo.Columns.Add("sbrmcarp", GetType(Double))
        tablo.Columns.Add("sbrmmik", GetType(Double))
        tablo.Columns.Add("sbrmfiy", GetType(Double))
        tablo.Columns.Add("a_sipdur", GetType(String))
        tablo.Columns.Add("a_ambar_adi", GetType(String))
        tablo.Columns.Add("a_ambar_id", GetType(Integer))
        tablo.Columns.Add("a_indirim", GetType(Double))
        tablo.Columns.Add("a_gsisko", GetType(Double))
        tablo.Columns.Add("a_gsiskt", GetType(Double))
        tablo.Columns.Add("sdovadi", GetType(String))
        tablo.Columns.Add("sdovtutharic", GetType(Double))
        tablo.Columns.Add("a_fatfiyat", GetType(Double))

        tablo.Columns.Add("a_reftip", GetType(String))
        tablo.Columns.Add("MMSEV", GetType(Integer))
        tablo.Columns.Add("a_selo", GetType(Integer))
        tablo.Columns.Add("a_otvturu", GetType(String))
        tablo.Columns.Add("sopsgun", GetType(Integer))
        tablo.Columns.Add("sbrmfykdv", GetType(Double))

    End Sub
End Class

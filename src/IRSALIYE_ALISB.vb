' Records a stock document as one header row in stkgmas and numbered line rows in stkgdet, both
' keyed by the type in FTUR.Tag and the id in K_ID.Text, and keeps the grid TGrid1 in step with
' those rows. EVRAK_EKLE checks the code in TextBox7 and inserts the header. T_kalem_ekle calls it
' first while KOON-style state KKON.Text still equals X_YENI_KAYIT, so the header exists before
' the first line is written. Adding and editing both look up the card through the shared ST_KART,
' get a price from eyaz.X_Fiyat_Bilgi, fill the grid row, run SATIR_HESAPLA and T_TOPLAM_HESAPLA,
' then write the row's cell values to stkgdet and call belge_toplam. T_kalem_sil removes one line
' by its a_sira, and DEPO and CARI supply the ids stored on the header and on each inserted line.
Imports eyaz.eyazdll4
Partial Public Class IRSALIYE_ALISB
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' KKON's text holds the form's record state: T_kalem_ekle compares it with X_YENI_KAYIT to
    ''' decide whether the header must be inserted, and EVRAK_EKLE sets it to X_ESKI_KAYIT in red
    ''' once the header is saved.
    ''' </summary>
    Friend WithEvents KKON As System.Windows.Forms.Label
    ''' <summary>
    ''' EVRAK_EKLE puts the new document id in both Text and Tag, and every line query uses
    ''' Val(K_ID.Text) as a_id.
    ''' </summary>
    Friend WithEvents K_ID As System.Windows.Forms.Label
    ''' <summary>
    ''' Tag carries the document type; it is parsed with Val and written to a_tur, and on line rows
    ''' to a_fattur as well.
    ''' </summary>
    Friend WithEvents FTUR As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The text packs a name in its first 200 characters and an id from position 201 on; Mid and
    ''' Val split them, and a text of 200 characters or fewer yields id 0.
    ''' </summary>
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' DGV rows are the document lines, addressed by column name; the sira cell holds the a_sira
    ''' value that ties a row to its stkgdet record.
    ''' </summary>
    Friend WithEvents TGrid1 As eyaz.TGrid

    ''' <summary>
    ''' Cell made current after a failed stock lookup, set to the row's bos column in both lookup
    ''' paths so the user is moved off the code cell.
    ''' </summary>
    Public H_Hucre As DataGridViewCell
    ''' <summary>
    ''' Written as a_ambar_id on the header and on inserted lines, and passed to BAS_BILGI.
    ''' </summary>
    Public DEPO As Long
    ''' <summary>
    ''' Written as a_cari_id on the header and on inserted lines.
    ''' </summary>
    Public CARI As Long
    ''' <summary>
    ''' Returns True only when the header insert succeeds; it returns False without writing when
    ''' TextBox7 is blank or its code is already used by a header of the same type.
    ''' </summary>
    Public Function EVRAK_EKLE() As Boolean
        Dim STSQL As String
        Dim DT_K As New DataTable
        EVRAK_EKLE = False
        If Trim(TextBox7.Text) = "" Then
            SORU("Uyarı", "işlem numarası boş olamaz.", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If

        '----
        STSQL = "SELECT a_tur, a_kod"
        STSQL = STSQL + " FROM " + KUL.tper + "stkgmas"
        ' The duplicate check is per type, so the same code may exist under another a_tur; single
        ' quotes are doubled so O'K becomes O''K inside the N'...' literal.
        STSQL = STSQL + " WHERE a_tur =" & Val(FTUR.Tag) & " AND a_kod=N'" + Replace(TextBox7.Text, "'", "''") + "';"
        DT_K = SQL_TABLO(STSQL, "T", False, False, False)
        If DT_K.Rows.Count <> 0 Then
            SORU("Uyarı", "Bu işlem nosu başka bir evrakta kullanılmış", "T")
            TextBox7.Focus()
            EVRAK_EKLE = False
            Exit Function
        End If


        '---
        K_ID.Text = TSAY.MAX_FIS_SGIRS(Val(FTUR.Tag), 1)
        K_ID.Tag = K_ID.Text
        '---
        STSQL = ""
        STSQL = "INSERT INTO " + KUL.tper + "stkgmas"
        STSQL = STSQL + " (a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka) "
        STSQL = STSQL + " Select "
        STSQL = STSQL + " " & Val(FTUR.Tag) & " as a_tur,"
        STSQL = STSQL + " " & K_ID.Text & " as a_id,"
        STSQL = STSQL + " N'" & Replace(TextBox7.Text, "'", "''") & "' as a_kod,"
        STSQL = STSQL + " N'" & Replace(TextBox13.Text, "'", "''") & "' as a_bno,"
        STSQL = STSQL + " N'" & Replace(TextBox9.Text, "'", "''") & "' as a_ack,"
        STSQL = STSQL + " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        STSQL = STSQL + " " & CARI & " as a_cari_id,"
        STSQL = STSQL + " " & DEPO & " as a_ambar_id,"
        STSQL = STSQL + " 1 as a_oplan_id,"
        ' Each total is passed through V_SIL and then Val, which reads only up to the first
        ' character that does not fit a period-decimal number: 1234.5 gives 1234.5, while 12,5
        ' gives 12.
        STSQL = STSQL + " " & Val(V_SIL(TextBox20.Text)) & " as a_giskonto,"
        STSQL = STSQL + " " & Val(V_SIL(Label17.Text)) & " as a_isktop,"
        STSQL = STSQL + " " & Val(V_SIL(Label12.Text)) & " as a_kdvtop,"
        STSQL = STSQL + " " & Val(V_SIL(Label5.Text)) & " as a_tuttop,"
        STSQL = STSQL + " " & KUL.KOD & " as a_cuser,"
        ' Creation and modification stamps get the same current date and time, with the same user
        ' code in a_cuser and a_muser.
        STSQL = STSQL + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        STSQL = STSQL + " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        STSQL = STSQL + " " & KUL.KOD & " as a_muser,"
        STSQL = STSQL + " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        STSQL = STSQL + " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        STSQL = STSQL + " " & 0 & " as a_bloke,"
        STSQL = STSQL + " " & 0 & " as a_kesin,"
        ' The remaining text columns are stored as empty strings, and a_bloke and a_kesin above
        ' are stored as 0.
        STSQL = STSQL + " N'" & "" & "' as a_ciktur,"
        STSQL = STSQL + " N'" & "" & "' as a_fcari,"
        STSQL = STSQL + " N'" & "" & "' as a_fadres1,"
        STSQL = STSQL + " N'" & "" & "' as a_fadres2,"
        STSQL = STSQL + " N'" & "" & "' as a_fvno,"
        STSQL = STSQL + " N'" & "" & "' as a_fvda,"
        STSQL = STSQL + " 'A' as a_ka;"
        ' Switching KKON to X_ESKI_KAYIT after success stops T_kalem_ekle from inserting the
        ' header again for the next line.
        If SQL_KOS(STSQL) = True Then
            KKON.Text = X_ESKI_KAYIT
            KKON.ForeColor = Color.Red
            EVRAK_EKLE = True
        Else
            EVRAK_EKLE = False
        End If
        Return EVRAK_EKLE
    End Function

    ''' <summary>
    ''' Satirx is matched against a_sira directly, so the caller passes the stored sequence number
    ''' (the grid's sira value), not a grid row index; only the database row is deleted here, and
    ''' the grid and totals are left as they are.
    ''' </summary>
    Public Sub T_kalem_sil(ByVal Satirx As Integer)
        Dim STSQL As String = ""
        STSQL = ""


        STSQL = "DELETE FROM " + KUL.tper + "stkgdet"
        STSQL = STSQL + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Satirx & ""
        If SQL_KOS(STSQL) = True Then

        End If

    End Sub
    ''' <summary>
    ''' Adds the line typed into grid row Satirx, where KOD is the entered stock code and Miktar the
    ''' quantity. Nothing is written when KOD is empty and matches no card, when the card is still
    ''' missing after the optional STOK_A dialog, or when the header insert fails.
    ''' </summary>
    Public Sub T_kalem_ekle(ByVal Satirx As Integer, ByVal KOD As String, ByVal Miktar As Double)
        Dim STSQL As String
        Dim S_U1 As New DataTable
        Dim KKEY As Integer = 0
        Dim SIRANO As Long = 0
        Dim FIYAT As Double = 0
        KKEY = Satirx
        If ST_KART.BUL(KOD) = False Then
            If KOD <> "" Then
                If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                    Dim STOK_ACR As New STOK_A
                    STOK_ACR.TextBox1.Text = KOD
                    STOK_ACR.TextBox2.Text = KOD
                    STOK_ACR.ShowDialog()
                End If
                ' The lookup runs again after the dialog, so a card saved in STOK_A is picked up;
                ' if it is still missing, the code cell is cleared and focus moves to the bos
                ' cell.
                If ST_KART.BUL(KOD) = False Then
                    TGrid1.DGV.Item("skod", Satirx).Value = ""
                    TGrid1.Focus()
                    H_Hucre = TGrid1.DGV.Item("bos", Satirx)
                    TGrid1.DGV.CurrentCell = H_Hucre
                    Exit Sub
                End If
                '//---
            Else
                Exit Sub
            End If
        End If
        '---------
        If KKON.Text = X_YENI_KAYIT Then
            If EVRAK_EKLE() = False Then
                Exit Sub
            End If
        End If

        STSQL = ""
        ' The new sequence is one past the highest a_sira for this document, e.g. existing 1, 2
        ' and 5 give 6; gaps left by T_kalem_sil are not refilled.
        STSQL = "SELECT MAX(a_sira) AS EBID"
        STSQL = STSQL + " FROM " + KUL.tper + "stkgdet"
        STSQL = STSQL + " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
        S_U1 = SQL_TABLO(STSQL, "Y", False, False, False)
        SIRANO = NULN(S_U1, 0, "EBID") + 1

        ' The price is requested with Fil_AL_SAT set to AL, this type, list id 0, the account in
        ' TextBox14 (id from its Tag), the user's branch and the date in TextBox5; RET_Fiyat is
        ' read only after X_Fiyat_Getir.
        Dim Fiyat_kr_Bnk As New eyaz.X_Fiyat_Bilgi
        Fiyat_kr_Bnk.Fil_AL_SAT = "AL"
        Fiyat_kr_Bnk.Fil_Tur = Val(FTUR.Tag)
        Fiyat_kr_Bnk.Fil_F_List_Id = 0
        Fiyat_kr_Bnk.Fil_Cari_Id = Val(TextBox14.Tag)
        Fiyat_kr_Bnk.Fil_Cari_Kod = TextBox14.Text
        Fiyat_kr_Bnk.Fil_Sube_Id = KUL.ID_SUBE
        Fiyat_kr_Bnk.Fil_Isl_Tarih = TextBox5.Text
        Fiyat_kr_Bnk.Fil_STB = ST_KART
        Fiyat_kr_Bnk.X_Fiyat_Getir()
        FIYAT = Fiyat_kr_Bnk.RET_Fiyat


        ' stutar starts as the unit price alone, not as price times Miktar.
        TGrid1.DGV.Item("sid", KKEY).Value = ST_KART.SKART.S00_id
        TGrid1.DGV.Item("skod", KKEY).Value = ST_KART.SKART.S01_kod
        TGrid1.DGV.Item("sadi", KKEY).Value = ST_KART.SKART.S02_adi
        TGrid1.DGV.Item("smik", KKEY).Value = Miktar
        TGrid1.DGV.Item("sbrm", KKEY).Value = ST_KART.SKART.S03_birim
        TGrid1.DGV.Item("sfiyat", KKEY).Value = FIYAT
        TGrid1.DGV.Item("skdvo", KKEY).Value = Val(ST_KART.SKART.S07_alkdvor)
        TGrid1.DGV.Item("sisko", KKEY).Value = Val(ST_KART.SKART.S10_sisk)
        TGrid1.DGV.Item("stutar", KKEY).Value = FIYAT
        TGrid1.DGV.Item("per_id", KKEY).Value = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
        TGrid1.DGV.Item("per_ad", KKEY).Value = Trim(Mid(ComboBox3.Text, 1, 200))
        TGrid1.DGV.Item("sira", Satirx).Value = SIRANO
        TGrid1.DGV.Item("sirano", Satirx).Value = SIRANO
        ' These run before the INSERT below, which takes tut_kdv, tut_isk and tut_top from the
        ' grid row rather than computing them itself.
        SATIR_HESAPLA(Satirx, "H")
        T_TOPLAM_HESAPLA()
        '---
        TGrid1.DGV.Item("itur", Satirx).Value = Val(FTUR.Tag)
        TGrid1.DGV.Item("ino", Satirx).Value = Val(K_ID.Text)

        BAS_BILGI(ST_KART.SKART.S01_kod, Label7, DEPO)

        STSQL = ""
        STSQL = "INSERT INTO " + KUL.tper + "stkgdet"
        ' a_sira and a_sirano both get SIRANO, and a_fattur and a_fatid repeat the header's type
        ' and id. With a_sbrmcrp fixed at 1, the a_sbrm quantity and price equal a_mik and
        ' a_brmfiy.
        STSQL = STSQL + " (a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_perid, a_fattur, a_fatid, "
        STSQL = STSQL + " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy)"
        STSQL = STSQL + " Select "
        STSQL = STSQL + " " & Val(FTUR.Tag) & " as a_tur,"
        STSQL = STSQL + " " & Val(K_ID.Text) & " as a_id,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sira", Satirx).Value) & " as a_sira,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sirano", Satirx).Value) & " as a_sirano,"
        STSQL = STSQL + " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
        STSQL = STSQL + " " & CARI & " as a_cari_id,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sid", Satirx).Value) & " as a_stok_id,"
        STSQL = STSQL + " " & DEPO & " as a_ambar_id,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("smik", Satirx).Value) & " as a_mik,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sfiyat", Satirx).Value) & " as a_brmfiy,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("skdvo", Satirx).Value) & " as a_kdv,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("tut_kdv", Satirx).Value) & " as a_kdvtut,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sisko", Satirx).Value) & " as a_isk,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("tut_isk", Satirx).Value) & " as a_isktut,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("tut_top", Satirx).Value) & " as a_tutar,"
        STSQL = STSQL + " N'" & Replace(TGrid1.DGV.Item("sadi", Satirx).Value & "", "'", "''") & "' as a_ack,"
        STSQL = STSQL + " " & 0 & " as a_bloke,"
        STSQL = STSQL + " " & 0 & " as a_kesin,"
        STSQL = STSQL + " " & Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))) & " as a_perid, "
        STSQL = STSQL + " " & Val(FTUR.Tag) & " as a_fattur,"
        STSQL = STSQL + " " & Val(K_ID.Text) & " as a_fatid,"
        STSQL = STSQL + " N'" & Replace(TGrid1.DGV.Item("sbrm", Satirx).Value & "", "'", "''") & "' as a_sbrm,"
        STSQL = STSQL + " " & 1 & " as a_sbrmcrp,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("smik", Satirx).Value) & " as a_sbrmmik,"
        STSQL = STSQL + " " & Val(TGrid1.DGV.Item("sfiyat", Satirx).Value) & " as a_sbrmfiy;"

        ' belge_toplam is called only after a successful insert; the grid row keeps its values
        ' either way.
        If SQL_KOS(STSQL) = True Then

            TGrid1.DGV.Item("per_id", Satirx).Value = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
            TGrid1.DGV.Item("per_ad", Satirx).Value = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()
        End If
    End Sub

    ''' <summary>
    ''' Applies an edit of grid row Satirx to its existing stkgdet record. If KOD matches no card
    ''' and the user declines or STOK_A creates none, the card for the row's stored sid is reloaded
    ''' into ST_KART and its code written back, which undoes the edit.
    ''' </summary>
    Public Sub T_kalem_duzelt(ByVal Satirx As Integer, ByVal KOD As String)
        Dim FIYAT As Double = 0
        Dim KKEY As Integer = 0
        Dim STSQL As String = ""
        Dim STOK_ACR As STOK_A
        Dim STOK_KODU As Long = 0
        KKEY = Satirx
        If ST_KART.BUL(KOD) = False Then
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                STOK_ACR = New STOK_A
                STOK_ACR.TextBox1.Text = KOD
                STOK_ACR.TextBox2.Text = KOD
                STOK_ACR.ShowDialog()
                If ST_KART.BUL(KOD) = False Then
                    STOK_KODU = Val(TGrid1.DGV.Item("sid", Satirx).Value)
                    ST_KART.BUL(STOK_KODU)
                    TGrid1.DGV.Item("skod", Satirx).Value = ST_KART.SKART.S01_kod
                    TGrid1.Focus()
                    H_Hucre = TGrid1.DGV.Item("bos", Satirx)
                    TGrid1.DGV.CurrentCell = H_Hucre
                    Exit Sub
                End If
            Else
                STOK_KODU = Val(TGrid1.DGV.Item("sid", Satirx).Value)
                ST_KART.BUL(STOK_KODU)
                TGrid1.DGV.Item("skod", Satirx).Value = ST_KART.SKART.S01_kod
                TGrid1.Focus()
                H_Hucre = TGrid1.DGV.Item("bos", Satirx)
                TGrid1.DGV.CurrentCell = H_Hucre
                Exit Sub
            End If
        End If




        Dim Fiyat_kr_Bnk As New eyaz.X_Fiyat_Bilgi
        Fiyat_kr_Bnk.Fil_AL_SAT = "AL"
        Fiyat_kr_Bnk.Fil_Tur = Val(FTUR.Tag)
        Fiyat_kr_Bnk.Fil_F_List_Id = 0
        Fiyat_kr_Bnk.Fil_Cari_Id = Val(TextBox14.Tag)
        Fiyat_kr_Bnk.Fil_Cari_Kod = TextBox14.Text
        Fiyat_kr_Bnk.Fil_Sube_Id = KUL.ID_SUBE
        Fiyat_kr_Bnk.Fil_Isl_Tarih = TextBox5.Text
        Fiyat_kr_Bnk.Fil_STB = ST_KART
        Fiyat_kr_Bnk.X_Fiyat_Getir()
        FIYAT = Fiyat_kr_Bnk.RET_Fiyat

        ' Row values are replaced only when the stock changed, and a new stock resets the quantity
        ' to 1 and takes the fetched price. For example, switching id 10 to 12 gives smik 1 and
        ' sfiyat equal to RET_Fiyat, while re-entering the same stock keeps quantity and price and
        ' leaves the fetched price unused.
        If Val(TGrid1.DGV.Item("sid", KKEY).Value) <> Val(ST_KART.SKART.S00_id) Then
            TGrid1.DGV.Item("sid", KKEY).Value = ST_KART.SKART.S00_id
            TGrid1.DGV.Item("skod", KKEY).Value = ST_KART.SKART.S01_kod
            TGrid1.DGV.Item("sadi", KKEY).Value = ST_KART.SKART.S02_adi
            TGrid1.DGV.Item("smik", KKEY).Value = "1"
            TGrid1.DGV.Item("sbrm", KKEY).Value = ST_KART.SKART.S03_birim
            TGrid1.DGV.Item("sfiyat", KKEY).Value = FIYAT
            TGrid1.DGV.Item("skdvo", KKEY).Value = Val(ST_KART.SKART.S07_alkdvor)
            TGrid1.DGV.Item("sisko", KKEY).Value = Val(ST_KART.SKART.S10_sisk)
            TGrid1.DGV.Item("stutar", KKEY).Value = FIYAT
            TGrid1.DGV.Item("per_id", KKEY).Value = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
            TGrid1.DGV.Item("per_ad", KKEY).Value = Trim(Mid(ComboBox3.Text, 1, 200))
        End If
        SATIR_HESAPLA(Satirx, "H")
        T_TOPLAM_HESAPLA()
        '------

        STSQL = ""
        ' The update leaves a_tur, a_id, a_sira, a_sirano, a_cari_id and a_ambar_id as inserted,
        ' and takes tut_kdv, tut_isk and tut_top from the grid as they stand after SATIR_HESAPLA.
        STSQL = "Update " + KUL.tper + "stkgdet"
        STSQL = STSQL + " SET "

        STSQL = STSQL + " a_tarih    =  N'" & TTAR.TR2UK(TextBox5.Text) & "', "
        STSQL = STSQL + " a_stok_id  =  " & Val(TGrid1.DGV.Item("sid", Satirx).Value) & ", "
        STSQL = STSQL + " a_mik      =  " & Val(TGrid1.DGV.Item("smik", Satirx).Value) & ", "
        STSQL = STSQL + " a_brmfiy   =  " & Val(TGrid1.DGV.Item("sfiyat", Satirx).Value) & ", "
        STSQL = STSQL + " a_kdv      =  " & Val(TGrid1.DGV.Item("skdvo", Satirx).Value) & ", "
        STSQL = STSQL + " a_kdvtut   =  " & Val(TGrid1.DGV.Item("tut_kdv", Satirx).Value) & ", "
        STSQL = STSQL + " a_isk      =  " & Val(TGrid1.DGV.Item("sisko", Satirx).Value) & ", "
        STSQL = STSQL + " a_isktut   =  " & Val(TGrid1.DGV.Item("tut_isk", Satirx).Value) & ", "
        STSQL = STSQL + " a_tutar    =  " & Val(TGrid1.DGV.Item("tut_top", Satirx).Value) & ", "
        STSQL = STSQL + " a_sbrm     =  N'" & Replace(TGrid1.DGV.Item("sbrm", Satirx).Value & "", "'", "''") & "', "
        STSQL = STSQL + " a_sbrmcrp  =  " & 1 & ", "
        STSQL = STSQL + " a_sbrmmik  =  " & Val(TGrid1.DGV.Item("smik", Satirx).Value) & ", "
        STSQL = STSQL + " a_sbrmfiy  =  " & Val(TGrid1.DGV.Item("sfiyat", Satirx).Value) & ", "
        STSQL = STSQL + " a_bloke    =  " & 0 & ", "
        STSQL = STSQL + " a_ack      =  N'" & Replace(TGrid1.DGV.Item("sadi", Satirx).Value & "", "'", "''") & "', "
        STSQL = STSQL + " a_kesin    =  " & 0 & ", "
        STSQL = STSQL + " a_perid    =  " & Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))) & " "


        ' The record is found by the grid's sira value, which T_kalem_ekle stored as a_sira.
        STSQL = STSQL + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & Val(TGrid1.DGV.Item("sira", Satirx).Value) & ""


        ' belge_toplam runs only when the update succeeds.
        If SQL_KOS(STSQL) = True Then
            TGrid1.DGV.Item("per_id", Satirx).Value = Val(Trim(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text))))
            TGrid1.DGV.Item("per_ad", Satirx).Value = Trim(Mid(ComboBox3.Text, 1, 200))
            belge_toplam()
        End If
    End Sub


End Class

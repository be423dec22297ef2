' Reads, clears, saves and posts a stock document held in stkgmas/stkgdet, identified by the type
' in FTUR.Tag, the id in K_ID.Text and the code in TextBox7. belge_oku loads a header by type and
' code, locks it, fills the form and sets K_ID, which belge_toplam and stok_yansit then use in
' their WHERE clauses. stok_yansit with 1 copies the header and detail rows into stkhmas/stkhdet
' under a G or C direction and raises stock quantities through BG; with 0 it deletes those copies
' and lowers the quantities again. FATURALI_MI checks whether the posted rows point to another
' document, and yeni_belge resets every control for a fresh entry.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports DevExpress.Utils.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraNavBar
Imports eyaz
Partial Public Class IRSALIYE_AL
    Inherits Form
    ''' <summary>
    ''' Returns True when any posted detail row of document TUR/ID in stkhdet has an a_fattur
    ''' different from TUR. The a_fattur/a_fatid of that row name a header in stkgmas, which is
    ''' looked up only to build a warning message. Returns False when no such row exists, so callers
    ''' can treat False as "not linked". The numeric Long arguments are concatenated straight into
    ''' the SQL text.
    ''' </summary>
    Function FATURALI_MI(ByVal TUR As Long, ByVal ID As Long) As Boolean
        Dim SRc As String
        Dim Tablo As New DataTable
        Dim Bagli_Fatura As Boolean
        Dim Sonuc As String
        Dim FATURA_TURU As Long
        Dim FATURA_ID As Long
        SRc = "" : Tablo.Clear()
        SRc = "SELECT stkhdet.a_tur, stkhdet.a_id, stkhdet.a_fattur, stkhdet.a_fatid, stkhmas.a_kod, stkhmas.a_bno"
        SRc += " FROM " : SRc += " " & KUL.tper & "stkhdet AS stkhdet INNER JOIN"
        SRc += " " & KUL.tper & "stkhmas AS stkhmas ON stkhdet.a_tur = stkhmas.a_tur AND stkhdet.a_id = stkhmas.a_id"
        SRc += " WHERE " : SRc += " (stkhdet.a_tur = " & TUR & ") "
        SRc += " AND (stkhdet.a_id = " & ID & ") "
        ' Rows whose a_fattur equals the document's own type are not counted, so a row pointing
        ' back at its own type never marks the document as linked.
        SRc += " AND (stkhdet.a_fattur <> " & TUR & ") "
        Tablo = SQL_TABLO(SRc, "T", False, False, False)
        ' Only row 0 is read, so with several linked rows the first one returned decides which
        ' document the warning names.
        If Tablo.Rows.Count <> 0 Then Bagli_Fatura = True : FATURA_TURU = NULN(Tablo, 0, "a_fattur") : FATURA_ID = NULN(Tablo, 0, "a_fatid") Else Bagli_Fatura = False
        If Bagli_Fatura = True Then
            SRc = "" : Tablo.Clear()
            SRc = "SELECT  " & KUL.tper & "stkgmas.a_tur, " & KUL.tper & "stkgmas.a_id, " & KUL.tper & "stkgmas.a_kod, " & KUL.tper & "stkgmas.a_bno, "
            SRc += " " & KUL.tper & "stkgmas.a_tarih , " & KUL.tper & "maxid.a_adi "
            SRc += " FROM      " & KUL.tper & "stkgmas INNER JOIN"
            ' maxid is joined on its a_id against the linked document's type, which supplies the
            ' type name a_adi shown in the message.
            SRc += "           " & KUL.tper & "maxid ON " & KUL.tper & "stkgmas.a_tur = " & KUL.tper & "maxid.a_id"
            SRc += " WHERE    (" & KUL.tper & "stkgmas.a_tur = " & FATURA_TURU & ") AND (" & KUL.tper & "stkgmas.a_id = " & FATURA_ID & ")"
            Tablo = SQL_TABLO(SRc, "T", False, False, False)
            If Tablo.Rows.Count <> 0 Then
                Sonuc = "Bu irsaliye bir faturaya bağlanmış. Onayı kaldırılamaz." & vbCrLf
                Sonuc = Sonuc & "Fatura Türü   : " & NULA(Tablo, 0, "a_adi").ToString & vbCrLf
                Sonuc = Sonuc & "Fatura Tarihi : " & TTAR.KTAR(NULA(Tablo, 0, "a_tarih").ToString) & vbCrLf
                Sonuc = Sonuc & "Fatura Nosu   : " & NULA(Tablo, 0, "a_kod") & vbCrLf
                Sonuc = Sonuc & "Belge  Nosu   : " & NULA(Tablo, 0, "a_bno") & vbCrLf
                SORU("Uyarı", Sonuc, "T")
            End If
            ' True is returned even when the linked header is not found in stkgmas; in that case
            ' no message is shown.
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Adds a_tuttop over grid rows 0 to X_RowCount-1 and shows the sum in Label32. For rows of
    ''' 1000 and 234.5 the sum 1234.5 is formatted as "1,234.50" (separators follow the current
    ''' culture); an empty grid leaves the loop unrun and formats 0.
    ''' </summary>
    Sub toplam_bul()
        Dim I As Integer = 0
        Dim Toplam As Double = 0
        I = 0 : Dim SATIR_SAYISI As Integer = DGV1.X_RowCount - 1
        I = 0 : Toplam = 0
        Do While I <= SATIR_SAYISI
            Toplam = Toplam + NULD(DGV1, I, "a_tuttop")
            I = I + 1
        Loop
        Label32.Text = Format(Toplam, "##,###.#0")
    End Sub
    ''' <summary>
    ''' kesin = 1 posts the document and kesin = 0 reverses it; any other value only sets GC and
    ''' then does nothing. Both branches read the same type and id from FTUR.Tag and K_ID.Text, so a
    ''' document must be loaded first.
    ''' </summary>
    Sub stok_yansit(ByVal kesin As Long)
        Dim STOK As Double
        Dim AMBAR_ID As Double
        Dim Miktar As Double
        Dim Tablo As New DataTable
        Dim TEMP As Long
        Dim GC As String
        Dim SRc As String
        GC = "" : AMBAR_ID = 0 : TEMP = 0
        ' Types 43, 44 and 98 map to "G" and 69 maps to "C". Any other type shows a warning and
        ' leaves before any insert, delete or quantity change.
        Select Case Val(FTUR.Tag)
            Case 43 : GC = "G" : Case 44 : GC = "G" : Case 69 : GC = "C" : Case 98 : GC = "G"
            Case Else : SORU("Uyarı", "İşlem Tipi Bulunamıyor.", "T") : TextBox9.Focus() : Exit Sub
        End Select
        ''''''''''''''''''''''''KAYIT ALANI
        If kesin = 1 Then

            SRc = ""
            SRc = "INSERT INTO " & KUL.tper & "stkhmas"
            SRc += " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_otvtop, a_cuser, a_cdate, "
            SRc += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fatbag, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_sipno, a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id,"
            SRc += " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda )"
            ' The direction letter is written as a literal into every copied header row. The
            ' delete branch later matches on this value.
            SRc = SRc & " SELECT N'" & GC & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_otvtop, a_cuser, a_cdate, "
            ' a_fatbag is forced to 0 in the copy, whatever the source header holds.
            SRc += " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, 0 as a_fatbag, a_kdvtevora, a_kdvtevtut, a_kdvyuv, a_sipno, a_kalisktop, a_did, a_dkur, a_dtut, a_sube_id, a_fl_id,"
            SRc += " a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda"
            SRc = SRc & " FROM " & KUL.tper & "stkgmas"
            SRc = SRc & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SRc)
            SRc = ""
            SRc = "INSERT INTO " & KUL.tper & "stkhdet"
            SRc = SRc & " (a_gc, a_tur, a_id, a_sira, a_sirano,  a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
            SRc += " a_kesin, a_otv, a_otvtut, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid, a_reftur,"
            SRc += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_indirim, a_gsisko, a_gsiskt, a_did, a_dkur, a_dtut, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik )"
            ' Detail rows are copied column for column, with only a_gc replaced by the direction
            ' letter.
            SRc = SRc & " SELECT N'" & GC & "' AS gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isk3, a_isk4, a_isk5, a_isktut, a_tutar, a_ack, a_bloke, "
            SRc += " a_kesin, a_otv, a_otvtut, a_masmer, a_masyer, a_fatfiyat, a_fateh, a_fattur, a_fatid,a_reftur, "
            SRc += " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_indirim, a_gsisko, a_gsiskt, a_did, a_dkur, a_dtut, a_refsira, a_sube_id, a_asorti_id, a_asorti_mik "
            SRc = SRc & " FROM " & KUL.tper & "stkgdet"
            SRc = SRc & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SRc)
            SRc = ""
            SRc = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            SRc = SRc & " FROM " & KUL.tper & "stkgdet"
            SRc = SRc & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            ' The source rows are reread from stkgdet to get each line's product, warehouse and
            ' quantity. Each line then updates both the product total and the product-in-warehouse
            ' total.
            Tablo = SQL_TABLO(SRc, "T", False, False, False) : TEMP = 0
            Do While TEMP <= Tablo.Rows.Count - 1
                STOK = NULD(Tablo, TEMP, "a_stok_id") : AMBAR_ID = NULD(Tablo, TEMP, "a_ambar_id") : Miktar = NULD(Tablo, TEMP, "a_mik")
                If GC = "G" Then
                    ' For "G", a line with quantity 5 adds 5 through "G+" to the product and to
                    ' its warehouse. "C" lines do the same through "C+".
                    BG.stok_miktar(STOK, Miktar, "G+") : BG.depo_stok_miktar(AMBAR_ID, STOK, Miktar, "G+")
                End If
                If GC = "C" Then
                    BG.stok_miktar(STOK, Miktar, "C+") : BG.depo_stok_miktar(AMBAR_ID, STOK, Miktar, "C+")
                End If
                TEMP = TEMP + 1
            Loop
        End If
        ' Only copies carrying the same a_gc are deleted, so rows posted under the other direction
        ' stay in place.
        If kesin = 0 Then
            SRc = ""
            SRc = "DELETE FROM " & KUL.tper & "stkhmas"
            SRc = SRc & " WHERE (a_gc = N'" & GC & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SRc)
            SRc = ""
            SRc = "DELETE FROM " & KUL.tper & "stkhdet"
            SRc = SRc & " WHERE (a_gc = N'" & GC & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SRc)
            SRc = ""
            ' The reversal quantities come from stkgdet as it stands at the time of this call, not
            ' from the deleted stkhdet copies.
            SRc = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            SRc = SRc & " FROM " & KUL.tper & "stkgdet"
            SRc = SRc & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            Tablo = SQL_TABLO(SRc, "T", False, False, False) : TEMP = 0
            Do While TEMP <= Tablo.Rows.Count - 1
                STOK = NULD(Tablo, TEMP, "a_stok_id") : AMBAR_ID = NULD(Tablo, TEMP, "a_ambar_id") : Miktar = NULD(Tablo, TEMP, "a_mik")
                If GC = "G" Then BG.stok_miktar(STOK, Miktar, "G-") : BG.depo_stok_miktar(AMBAR_ID, STOK, Miktar, "G-")
                If GC = "C" Then BG.stok_miktar(STOK, Miktar, "C-") : BG.depo_stok_miktar(AMBAR_ID, STOK, Miktar, "C-")
                TEMP = TEMP + 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Called from "Button11" while the form is already in new-record state, it first asks to clear
    ''' the screen, and "No" aborts. Calls from anywhere else clear the form without asking.
    ''' </summary>
    Sub yeni_belge(ByVal Yer As String)
        If Yer = "Button11" Then
            If KKON.Text = X_YENI_KAYIT Then
                If MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE", "Uyarı") = XL_Hayir Then Exit Sub
            End If
        End If
        KKON.Text = X_YENI_KAYIT : KKON.ForeColor = Color.Green
        ' This must run before K_ID is cleared below, because Belge_Ac receives the current type
        ' and id from K_ID.Text.
        If TabControl1.SelectedIndex = 1 Then Belge_Ac("IRSALIYE", Val(FTUR.Tag), Val(K_ID.Text), 0)
        L_FLISTE.Text = "" : L_FLISTE.Tag = ""
        TextBox5.Text = Date.Now.ToShortDateString : TextBox7.Text = "" : TextBox7.Tag = ""
        ' The warehouse defaults to the user's KUL.ID_DEPO, with its code and name looked up in
        ' the ambar table.
        TextBox8.Text = "" : TextBox12.Tag = KUL.ID_DEPO : TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", KUL.ID_DEPO)
        Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", KUL.ID_DEPO) : TextBox9.Text = ""
        TextBox19.Text = "" : TextBox19.Tag = "" : Label27.Text = "" : Label24.Text = "" : Label51.Text = ""
        K_ID.Text = "" : K_ID.Tag = ""
        ComboBox2.Enabled = True
        TextBox7.ReadOnly = False : TextBox12.Enabled = True : TextBox19.Enabled = True : TextBox20.Enabled = True
        Button7.Enabled = True : Button10.Enabled = True : Button12.Enabled = True : Button14.Enabled = True
        TextBox5.Enabled = True : Label17.Text = "" : Label12.Text = "" : Label5.Text = "" : Label43.Text = "" : Label25.Text = "" : Label36.Text = ""
        TextBox20.Text = ""
        ' The save button is reset to the confirm caption and the controls disabled for confirmed
        ' documents are re-enabled.
        BFis_Kaydet.Text = XL_ONAYLA : Button7.Enabled = True : TextBox20.Enabled = True
        KDVT_YUV.Text = "" : KDVT_OR.Text = "" : KDVT_TUT.Text = ""
        Label13.BackColor = Color.DimGray
        ' The line grid is reloaded with -1 as both type and id.
        stok_fisi(-1, -1)
        XGrid1.GridView1.OptionsBehavior.Editable = True
        TextBox7.Focus() : L_SATSAY.Text = 0 : TextBox6.Text = "" : TextBox3.Text = ""
        CB_IS_SUBE.Enabled = True
        CB_IS_SUBE.SelectedValue = KUL.ID_SUBE
        TextBox27.Text = ""
        TextBox26.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        ' The currency is reset to the code of id 0 and the exchange rate to 1.
        ComboBox6.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", 0)
        Tsayi1.TextBox1.Text = "1"
        KULLANICI_DE_YETKI()
        Button10.PerformClick() : Button10.PerformClick()
        TextBox8.Focus()
    End Sub
    ''' <summary>
    ''' With kontrol = 1, the document id is looked up by type and code before loading. A document
    ''' reported as locked shows a warning and is not loaded, and a failed Belge_Kilitle also stops
    ''' the load. When no id is found, locking is skipped and loading continues.
    ''' </summary>
    Sub belge_oku(ByVal kontrol As Long)
        Dim Tablo As New DataTable
        Dim SRc As String
        If kontrol = 1 Then
            SRc = ""
            SRc = "SELECT a_tur, a_id, a_kod "
            SRc = SRc & " FROM " & KUL.tper & "stkgmas"
            ' Single quotes in the typed code are doubled so the value stays inside the N'...'
            ' literal.
            SRc = SRc & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
            Dim Tablo2 As DataTable = SQL_TABLO(SRc, "T", False, False, False)
            Dim FHID As Long = NULN(Tablo2, 0, "a_id")
            If FHID <> 0 Then
                If Belge_Kilitli_mi("IRSALIYE", Val(FTUR.Tag), FHID, 0) = True Then
                    SORU("Dikkat", "Belge başkaları tarafından kullanılıyor.", "T")
                    Try : TextBox7.Focus() : Catch ex As Exception : End Try
                    Exit Sub
                Else
                    If Belge_Kilitle("IRSALIYE", Val(FTUR.Tag), FHID, 0) = False Then Exit Sub
                End If
            End If
        End If
        ' The header is selected by type and code, not by id. K_ID is filled from the a_id of row
        ' 0.
        SRc = "SELECT a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_giskonto, a_otvtop "
        SRc += " , a_kalisktop , a_did, a_dtut, a_dkur"
        SRc = SRc & " FROM " & KUL.tper & "stkgmas"
        SRc = SRc & " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_kod = N'" & Replace(TextBox7.Text, "'", "''") & "'"
        Tablo = SQL_TABLO(SRc, "T", False, False, False)
        Dim Eski_Kod As String
        If Tablo.Rows.Count <> 0 Then
            TextBox5.Text = TTAR.KTAR(Trim(NULA(Tablo, 0, "a_tarih").ToString))
            TextBox7.Text = Trim(NULA(Tablo, 0, "a_kod").ToString)
            TextBox8.Text = Trim(NULA(Tablo, 0, "a_bno").ToString)
            TextBox9.Text = Trim(NULA(Tablo, 0, "a_ack").ToString)
            'CARI BILGILERI OKUTULUR
            TextBox19.Tag = Trim(NULA(Tablo, 0, "a_cari_id").ToString)
            TextBox19.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", Val(TextBox19.Tag))
            Label27.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", Val(TextBox19.Tag))
            'SEVK EDILECEK DEPO OKUTULUR
            TextBox12.Tag = Trim(NULA(Tablo, 0, "a_ambar_id").ToString)
            TextBox12.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_kod", Val(TextBox12.Tag))
            Label21.Text = VT_BILGI(KUL.tfrm & "ambar", "a_id", "a_adi", Val(TextBox12.Tag))
            Label25.Text = Format(NULD(Tablo, 0, "a_kalisktop"), "##,##0.#0######")
            ComboBox6.Text = VT_BILGI("tbl_doviz", "a_id", "a_kod", NULN(Tablo, 0, "a_did"))
            ' A stored rate of 0 is shown as 1, so belge_toplam never divides the total by a zero
            ' read from this field.
            If NULD(Tablo, 0, "a_dkur") = 0 Then Tsayi1.TextBox1.Text = 1 Else Tsayi1.TextBox1.Text = NULD(Tablo, 0, "a_dkur")
            Label36.Text = Format(NULD(Tablo, 0, "a_dtut"), "##,##0.#0######")
            Label51.Text = Format(NULD(Tablo, 0, "a_otvtop"), "##,##0.#0######")
            K_ID.Text = Trim(NULA(Tablo, 0, "a_id").ToString)
            K_ID.Tag = K_ID.Text
            ' A nonzero a_kesin marks the document as confirmed. The button then shows the cancel
            ' caption and the code, Button7 and TextBox20 are locked.
            Dim FKESIN As Long = NULN(Tablo, 0, "a_kesin")
            stok_fisi(Val(FTUR.Tag), Val(K_ID.Text))
            KKON.Text = X_ESKI_KAYIT : KKON.ForeColor = Color.Red
            If FKESIN <> 0 Then
                BFis_Kaydet.Text = XL_ONAYIPTAL
                Button7.Enabled = False : TextBox7.ReadOnly = True
                TextBox20.Enabled = False
            Else
                BFis_Kaydet.Text = XL_ONAYLA
                Button7.Enabled = True : TextBox7.ReadOnly = False
                TextBox20.Enabled = True
            End If
        Else
            ' When the code is not found, yeni_belge clears TextBox7. The typed code is saved and
            ' put back so the user can go on with it as a new document; the "Belge_Oku" caller
            ' skips the clear-screen question.
            Eski_Kod = TextBox7.Text
            yeni_belge("Belge_Oku")
            TextBox7.Text = Eski_Kod
        End If
        ' Totals are recomputed in both branches, whether a header was loaded or the form was
        ' cleared.
        T_TOPLAM_HESAPLA()
        TextBox7.Focus()
    End Sub
    Sub belge_toplam()
        ' The foreign-currency total is Label5's total divided by the exchange rate. For example,
        ' 1,000.00 at a rate of 25 gives 40.00, and that value is then stored as a_dtut.
        Label36.Text = Format(Val(V_SIL(Label5.Text)) / Tsayi1.D_Deger(), "##,##0.#0")
        Dim SRc As String
        SRc = ""
        ' The header row with the current type and id is overwritten from the form. Label texts
        ' are passed through V_SIL and then Val, and Val stops reading at the first character it
        ' cannot parse as a number.
        SRc = "Update " & KUL.tper & "stkgmas"
        SRc += " SET "
        SRc += " a_kod =  N'" & Replace(TextBox7.Text, "'", "''") & "', "
        SRc += " a_bno =  N'" & Replace(TextBox8.Text, "'", "''") & "', "
        SRc += " a_ack =  N'" & Replace(TextBox9.Text, "'", "''") & "', "
        SRc += " a_cari_id = " & Val(TextBox19.Tag) & ", "
        SRc += " a_ambar_id = " & Val(TextBox12.Tag) & ", "
        ' a_oplan_id is always written as 0 here.
        SRc += " a_oplan_id = " & 0 & ", "
        SRc += " a_isktop = " & Val(V_SIL(Label17.Text)) & ", "
        SRc += " a_kdvtop = " & Val(V_SIL(Label12.Text)) & ", "
        SRc += " a_tuttop = " & Val(V_SIL(Label5.Text)) & ", "
        SRc += " a_otvtop = " & Val(V_SIL(Label51.Text)) & ", "
        SRc += " a_did  = " & Val(ComboBox6.SelectedValue) & ", "
        SRc += " a_dkur = " & Tsayi1.D_Deger() & ", "
        SRc += " a_dtut = " & Val(V_SIL(Label36.Text)) & ", "
        SRc += " a_kalisktop = " & Val(V_SIL(Label25.Text)) & ", "
        ' The modifying user, date and time are refreshed on every save; the date goes through
        ' TTAR.TR2UK before it is stored.
        SRc += " a_muser = " & Val(KUL.KOD) & ", "
        SRc += " a_mdate = N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "', "
        SRc += " a_mtime = N'" & Date.Now.ToShortTimeString & "'"
        SRc += " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & ""
        SQL_KOS(SRc)
    End Sub
    Sub belge_yansit(ByVal kesin As Long)
    End Sub
End Class

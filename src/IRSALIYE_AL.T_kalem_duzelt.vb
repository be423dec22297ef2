' Handles an edit to one line of a goods-receipt document grid, keeping the grid row, the stored
' line in the stkgdet table and any linked order line in agreement. The row's current stock card
' is loaded first, and the typed code is checked against it. If the line is tied to an order, the
' code is forced back to the card's code, and a quantity change is pushed into the order's closed
' quantity. When a different stock is chosen, price, discount, currency, unit and tax fields are
' refilled from the card and the price lookup. The line is then recalculated, the document totals
' are recomputed, and the row is written back with a single UPDATE.
Imports eyaz.eyazdll4
Imports eyaz.eyazdll3
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils.Menu
Imports ELisansExtensions
Imports eyaz
Imports ELisansController
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Tile
Imports EyazWorks
Imports DevExpress.XtraGrid

Partial Public Class IRSALIYE_AL
    Inherits System.Windows.Forms.Form

#Region " T_Kalem_Duzelt "
    ''' <summary>
    ''' Satirx is the grid row being edited and KOD is the stock code now typed into it. R_Satir is
    ''' a copy of Satirx, and both are used to address the same row.
    ''' </summary>
    Public Sub T_kalem_duzelt(ByVal Satirx As Integer, ByVal KOD As String)
        Dim br As Double = 0
        Dim R_Satir As Integer = 0

        Dim GSQL As String = ""
        Dim PKOD As String = ""

        Dim SID As Long = 0
        Dim XP As DataTable = New DataTable
        Dim XS As DataTable = New DataTable
        Dim SD As DataTable = New DataTable
        Dim PD As DataTable = New DataTable
        Dim _Birim_Fiyat_Bilgi As X_Fiyat_Bilgi = New X_Fiyat_Bilgi

        R_Satir = Satirx
        ' Loads the card the row pointed to before the edit, so PKOD and the order check below use
        ' the previous stock code, not KOD.
        SID = XGrid1.X_NULN(Satirx, "sid")
        ST_KART.BUL(SID)

        Dim Coll As String = ""
        ' The focused column name goes to T_KALEM_HESAPLA, so the recalculation knows which field
        ' the user changed.
        Coll = TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).FocusedColumn.Name

        PKOD = ST_KART.SKART.S01_kod
        ' A row with a_sipdur "1" is tied to an order line and may not change its stock. A
        ' different KOD is reverted to the card's code and the method exits before any save.
        If NULA(XGrid1, R_Satir, "a_sipdur") = "1" Then
            If KOD <> ST_KART.SKART.S01_kod Then
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod) : XGrid1.Focus() : Exit Sub
            End If

            ' Document type 98 recalculates in mode "D" and every other type in mode "H". This
            ' choice is made the same way again before saving.
            If Val(FTUR.Tag) = 98 Then
                T_KALEM_HESAPLA(Satirx, "D", Coll)
            Else
                T_KALEM_HESAPLA(Satirx, "H", Coll)
            End If

            ' Reads the quantity last saved for this line, keyed by document type, document id and
            ' line number, so the change can be measured against it.
            GSQL = ""
            GSQL = "SELECT a_tur, a_id, a_sira, a_mik, a_sbrmmik "
            GSQL = GSQL + " FROM " & KUL.tper & "stkgdet"
            GSQL = GSQL + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""
            SD = SQL_TABLO(GSQL, "T", False, False, False)
            ' The order is only touched when the grid quantity differs from the saved one. Only
            ' the first sipbag row is used for the order keys.
            If XGrid1.X_NULD(Satirx, "smik") = NULD(SD, 0, "a_mik") Then
            Else
                GSQL = ""
                GSQL = "SELECT a_siptur, a_sipid, a_sipsira, a_fistur, a_fisid, a_fissira "
                GSQL = GSQL + " FROM " & KUL.tper & "sipbag"
                GSQL = GSQL + " WHERE "
                GSQL = GSQL + " a_fistur  = " & Val(FTUR.Tag) & " and "
                GSQL = GSQL + " a_fisid   = " & Val(K_ID.Text) & " and "
                GSQL = GSQL + " a_fissira = " & XGrid1.X_NULN(Satirx, "sira") & " "
                XP = SQL_TABLO(GSQL, "T", False, False, False)

                ' The closed quantity on the order line is first reduced by the old quantity and
                ' then raised by the new one. For example, saved 10 and new 12 gives -10 then +12,
                ' a net +2.
                GSQL = ""
                GSQL = "Update " & KUL.tper & "sipdet"
                GSQL = GSQL + " SET a_kapamik = a_kapamik - " & NULD(SD, 0, "a_mik") & ""
                GSQL = GSQL + " WHERE (a_tur = " & NULN(XP, 0, "a_siptur") & ") AND (a_id = " & NULN(XP, 0, "a_sipid") & ") AND (a_sira = " & NULN(XP, 0, "a_sipsira") & ")"
                SQL_KOS(GSQL, False)

                GSQL = ""
                GSQL = "Update " & KUL.tper & "sipdet"
                GSQL = GSQL + " SET a_kapamik = a_kapamik + " & XGrid1.X_NULD(Satirx, "smik") & ""
                GSQL = GSQL + " WHERE (a_tur = " & NULN(XP, 0, "a_siptur") & ") AND (a_id = " & NULN(XP, 0, "a_sipid") & ") AND (a_sira = " & NULN(XP, 0, "a_sipsira") & ")"
                SQL_KOS(GSQL, False)

                ' Refreshes the order data after the two updates.
                SIP_BUL()
            End If
        End If

        ' KOD is looked up here, and on success ST_KART now holds the newly typed card. If it is
        ' not found, the user may open the card form with KOD prefilled. If the card still doesn't
        ' exist afterwards, or the user declines, the row gets its previous code back from its sid
        ' and nothing is saved.
        If ST_KART.BUL(KOD) = False Then
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                Dim Frm As New STOK_A
                Frm.TextBox1.Text = KOD
                Frm.TextBox2.Text = KOD
                Frm.ShowDialog()
                If ST_KART.BUL(KOD) = False Then
                    SID = XGrid1.X_NULN(Satirx, "sid")
                    ST_KART.BUL(SID)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
                    Exit Sub
                End If
            Else
                SID = XGrid1.X_NULN(Satirx, "sid")
                ST_KART.BUL(SID)
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(Satirx, "skod", ST_KART.SKART.S01_kod)
                Exit Sub
            End If
        End If

        ' The purchase price lookup is filtered by document type, price list, account, branch,
        ' document date and the card. RET_Fiyat becomes the unit price br, and the RET_Isk fields
        ' give the discounts.
        With _Birim_Fiyat_Bilgi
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
        br = _Birim_Fiyat_Bilgi.RET_Fiyat

        ' An empty A_reftur makes the UPDATE keep the stored a_reftur. It only becomes "null" or
        ' "'RBK'" when a different stock is chosen.
        Dim A_reftur As String = String.Empty

        ' The row is refilled only when the looked-up card's id differs from the row's sid,
        ' meaning the stock really changed. Otherwise the row keeps its own price, quantity and
        ' discounts.
        If XGrid1.X_NULN(R_Satir, "sid") <> Val(ST_KART.SKART.S00_id) Then
            A_reftur = "null"
            Dim Dstmik As Double = 0
            ' Cards with reference type "A" start at quantity 0 and are tagged 'RBK'. All other
            ' cards start at quantity 1.
            If ST_KART.SKART.S43_a_reftip = "A" Then
                Dstmik = 0
                A_reftur = "'RBK'"
            Else
                Dstmik = 1
            End If

            ' Package-type stock is rejected. The row gets back PKOD, the code it had before the
            ' edit, and a warning is shown.
            If ST_KART.SKART.S14_tur = "PAKET" Then
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "skod", PKOD) : MKUTU("Alış irsaliyelerinde paket stok kullanılamaz.", "T", "Uyarı") : Exit Sub
            End If

            ' Cards flagged "E" are priced in currency id 0 at rate 1. Other cards use their own
            ' currency, at its rate on the document date.
            If ST_KART.SKART.S16_fliste = "E" Then
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovtur", 0)
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovkur", 1)
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", 0))
            Else
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovtur", ST_KART.SKART.S05_01_afdovid)
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovkur", doviz_kuru(ST_KART.SKART.S05_01_afdovid, TextBox5.Text))
                TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovadi", VT_BILGI("tbl_doviz", "a_id", "a_kod", ST_KART.SKART.S05_01_afdovid))
            End If
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sid", ST_KART.SKART.S00_id)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "skod", ST_KART.SKART.S01_kod)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sadi", ST_KART.SKART.S02_adi)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sack", ST_KART.SKART.S02_adi)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "smik", Dstmik)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrm", ST_KART.SKART.S03_birim)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sfiyat", br)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "skdvo", Val(ST_KART.SKART.S07_alkdvor))
            ' If the price lookup gave no first discount, the card's own discount rate is used
            ' instead.
            If _Birim_Fiyat_Bilgi.RET_Isk1 = 0 Then _Birim_Fiyat_Bilgi.RET_Isk1 = Val(ST_KART.SKART.S09_aisk)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko", _Birim_Fiyat_Bilgi.RET_Isk1)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko1", _Birim_Fiyat_Bilgi.RET_Isk2)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko2", _Birim_Fiyat_Bilgi.RET_Isk3)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko3", _Birim_Fiyat_Bilgi.RET_Isk4)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko4", _Birim_Fiyat_Bilgi.RET_Isk5)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sisko5", _Birim_Fiyat_Bilgi.RET_Isk6)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "stutar", br)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_indirim", 0)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmmik", Dstmik)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sabirim", ST_KART.SKART.S03_birim)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmfiy", br)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmcarp", 1)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_reftip", ST_KART.SKART.S43_a_reftip)
            ' The grid gets "RBK" or an empty string without quotes, while A_reftur keeps the SQL
            ' form for the UPDATE.
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_reftur", IIf(A_reftur = "null", "", A_reftur.Replace("'", "")))
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_selo", ST_KART.SKART.S22_selo)
            ' The unit fields depend on which unit's code matched the lookup. For a first or
            ' second alternative unit, br is multiplied by that unit's factor. For example, a
            ' price of 5 with factor 12 gives a unit price of 60 and a multiplier of 12. Otherwise
            ' the base unit is used with a multiplier of 1.
            Select Case ST_KART.SKART.S99_Nerede_Buldun
                Case "a_1brmbar"
                    br = br * ST_KART.SKART.S25_a_1brmcar
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmmik", Dstmik)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sabirim", ST_KART.SKART.S24_a_1birim)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmfiy", br)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmcarp", ST_KART.SKART.S25_a_1brmcar)
                Case "a_2brmbar"
                    br = br * ST_KART.SKART.S30_a_2brmcar
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmmik", Dstmik)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sabirim", ST_KART.SKART.S29_a_2birim)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmfiy", br)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmcarp", ST_KART.SKART.S30_a_2brmcar)
                Case Else
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmmik", Dstmik)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sabirim", ST_KART.SKART.S03_birim)
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmfiy", NULD(XGrid1, R_Satir, "sfiyat"))
                    TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sbrmcarp", 1)
            End Select
            ' The special tax rate is read from the otv table using the card's tax id. The amount
            ' is br/100 times that rate, using the possibly scaled br. For example, 60 at 10 gives
            ' 6.
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "otvy", Val(VT_BILGI(KUL.tfrm & "otv", "a_id", "a_oran", Val(ST_KART.SKART.S15_otv))))
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "otvt", br / 100 * XGrid1.X_NULD(R_Satir, "otvy"))
            ' A newly chosen stock starts in the form's default warehouse.
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_ambar_adi", Label21.Text)
            TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_ambar_id", Val(TextBox12.Tag))
        End If

        ' For every row, the warehouse id is found again from the warehouse name in the row. If
        ' the name resolves to 0, the form's default warehouse id is used.
        TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_ambar_id", Val(VT_BILGI(KUL.tfrm + "ambar", "a_adi", "a_id", NULA(XGrid1, Satirx, "a_ambar_adi"))))
        If NULN(XGrid1, Satirx, "a_ambar_id") = 0 Then TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "a_ambar_id", Val(TextBox12.Tag))

        ' Likewise, the currency id is found again from the currency code shown in the row, so a
        ' currency picked by name keeps its id in step.
        TryCast(XGrid1.GridView1, DevExpress.XtraGrid.Views.Base.ColumnView).SetRowCellValue(R_Satir, "sdovtur", Val(VT_BILGI("tbl_doviz", "a_kod", "a_id", NULA(XGrid1, Satirx, "sdovadi"))))

        ' Recalculates again after the fields above have changed, then recomputes the document
        ' totals before the row's computed amounts are read for saving.
        If Val(FTUR.Tag) = 98 Then
            T_KALEM_HESAPLA(Satirx, "D", Coll)
        Else
            T_KALEM_HESAPLA(Satirx, "H", Coll)
        End If

        T_TOPLAM_HESAPLA()

        ' Writes every grid field of this line back to stkgdet, keyed by document type, id and
        ' line number. Text values have single quotes doubled, and the date is converted by
        ' TTAR.TR2UK. a_reftur either assigns itself, which keeps the stored value, or takes null
        ' or 'RBK'. a_bloke and a_kesin are always reset to 0.
        GSQL = ""
        GSQL = "Update " & KUL.tper & "stkgdet"
        GSQL = GSQL + " SET "
        GSQL = GSQL + " a_sirano   =  " & XGrid1.X_NULN(Satirx, "sirano") & ", "
        GSQL = GSQL + " a_tarih    =  N'" & TTAR.TR2UK(TextBox5.Text).Replace("'", "''") & "', "
        GSQL = GSQL + " a_cari_id  =  " & CLng(Val(TextBox19.Tag)) & ", "
        GSQL = GSQL + " a_stok_id  =  " & XGrid1.X_NULN(Satirx, "sid") & ", "
        GSQL = GSQL + " a_ambar_id =  " & XGrid1.X_NULN(Satirx, "a_ambar_id") & ", "
        GSQL = GSQL + " a_mik      =  " & XGrid1.X_NULD(Satirx, "smik") & ", "
        GSQL = GSQL + " a_brmfiy   =  " & XGrid1.X_NULD(Satirx, "sfiyat") & ", "
        GSQL = GSQL + " a_kdv      =  " & XGrid1.X_NULD(Satirx, "skdvo") & ", "
        GSQL = GSQL + " a_kdvtut   =  " & XGrid1.X_NULD(Satirx, "tut_kdv") & ", "
        GSQL = GSQL + " a_isk      =  " & XGrid1.X_NULD(Satirx, "sisko") & ", "
        GSQL = GSQL + " a_isk1     =  " & XGrid1.X_NULD(Satirx, "sisko1") & ", "
        GSQL = GSQL + " a_isk2     =  " & XGrid1.X_NULD(Satirx, "sisko2") & ", "
        GSQL = GSQL + " a_isk3     =  " & XGrid1.X_NULD(Satirx, "sisko3") & ", "
        GSQL = GSQL + " a_isk4     =  " & XGrid1.X_NULD(Satirx, "sisko4") & ", "
        GSQL = GSQL + " a_isk5     =  " & XGrid1.X_NULD(Satirx, "sisko5") & ", "
        GSQL = GSQL + " a_isktut   =  " & XGrid1.X_NULD(Satirx, "tut_isk") & ", "
        GSQL = GSQL + " a_tutar    =  " & XGrid1.X_NULD(Satirx, "tut_top") & ", "
        GSQL = GSQL + " a_ack      =  N'" & XGrid1.X_NULA(Satirx, "sack").Replace("'", "''") & "', "
        GSQL = GSQL + " a_reftur   =  " & IIf(A_reftur = String.Empty, "a_reftur,", A_reftur & ",")
        GSQL = GSQL + " a_indirim  =  " & XGrid1.X_NULD(Satirx, "a_indirim") & ", "
        GSQL = GSQL + " a_gsisko   =  " & XGrid1.X_NULD(Satirx, "a_gsisko") & ", "
        GSQL = GSQL + " a_gsiskt   =  " & XGrid1.X_NULD(Satirx, "a_gsiskt") & ", "
        GSQL = GSQL + " a_did      =  " & XGrid1.X_NULD(Satirx, "sdovtur") & ", "
        GSQL = GSQL + " a_dtut     =  " & XGrid1.X_NULD(Satirx, "sdovtut") & ", "
        GSQL = GSQL + " a_dkur     =  " & XGrid1.X_NULD(Satirx, "sdovkur") & ", "
        GSQL = GSQL + " a_sbrm     =  N'" & XGrid1.X_NULA(Satirx, "sabirim").Replace("'", "''") & "', "
        GSQL = GSQL + " a_sbrmcrp  =  " & XGrid1.X_NULD(Satirx, "sbrmcarp") & ", "
        GSQL = GSQL + " a_sbrmmik  =  " & XGrid1.X_NULD(Satirx, "sbrmmik") & ", "
        GSQL = GSQL + " a_sbrmfiy  =  " & XGrid1.X_NULD(Satirx, "sbrmfiy") & ", "
        GSQL = GSQL + " a_otv      =  " & XGrid1.X_NULD(Satirx, "otvy") & ", "
        GSQL = GSQL + " a_otvtut   =  " & XGrid1.X_NULD(Satirx, "otvt") & ", "
        GSQL = GSQL + " a_bloke    =  " & 0 & ", "
        GSQL = GSQL + " a_kesin    =  " & 0 & " "

        GSQL = GSQL + " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_sira = " & XGrid1.X_NULN(Satirx, "sira") & ""
        ' Document-level totals are refreshed only when the UPDATE reports success.
        If SQL_KOS(GSQL) = True Then
            belge_toplam()
        End If
    End Sub
#End Region
End Class

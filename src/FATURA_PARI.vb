' Handles a sales-return invoice form. Lines are built in the DataTable tablo, which is shown in
' the grid DG2, by reading a barcode or stock code, pricing it and writing it into the grid's last
' row. Line amounts are computed from quantity, price, VAT and discount. Lines from linked
' documents can be pulled in. A confirmed document's stock header and detail rows are copied into
' a second table pair, and stock quantities are moved up or down. FTUR.Tag holds the document type
' and K_ID.Text the document id, and most queries read both. yeni_belge must run first, since it
' leaves one blank row for BARKOD_EKLE to fill.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports eyaz
Imports eyaz.eyazdll4

Partial Public Class FATURA_PARI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing rows for DG2. BARKOD_EKLE writes into row Rows.Count - 1, so a trailing blank row
    ''' must exist before each scan.
    ''' </summary>
    Public tablo As New DataTable
    ''' <summary>
    ''' Reset to 1 whenever a new document is started.
    ''' </summary>
    Public eb_sira As Long

    ''' <summary>
    ''' Warehouse id shown in the window title by bilgi_yaz. stok_yansit declares a local DEPO that
    ''' hides this field.
    ''' </summary>
    Public DEPO As Long
    Public KASA As Long = 0, BANKA As Long = 0
    ''' <summary>
    ''' Reset to 0 by yeni_belge.
    ''' </summary>
    Public KPUAN As Double
    ''' <summary>
    ''' Customer id shown in the title. yeni_belge sets it to 1.
    ''' </summary>
    Public CARI As Long

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents KKON As Label
    Friend WithEvents Button10 As Button
    Friend WithEvents K_ID As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents BFis_Kaydet As Button
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents FTUR As Label
    Friend WithEvents DG2 As DataGrid
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents Button7 As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label27 As TextBox

    ''' <summary>
    ''' Fills ComboBox3 with a blank first entry, then one entry per active personnel record. Each
    ''' entry is the name padded by Yasla to 200 characters with the id appended. BARKOD_EKLE splits
    ''' entries back apart at positions 200 and 201, so the padding width must stay 200.
    ''' </summary>
    Sub Personel_doldur()
        Dim SorguMetni As String = ""
        Dim T As New DataTable
        Dim i As Long = 0
        SorguMetni = ""
        SorguMetni = "SELECT a_id, a_adi"
        SorguMetni &= " FROM " & KUL.tfrm & "personel"
        SorguMetni &= " WHERE a_statu = N'" & XL_Aktif & "'"
        SorguMetni &= " ORDER BY a_adi"
        T = SQL_TABLO(SorguMetni, "T", False, False, False)
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        For i = 0 To T.Rows.Count - 1
            ComboBox3.Items.Add(Yasla(NULA(T, i, "a_adi"), 200, "SOL") & NULN(T, i, "a_id"))
        Next
        ' Leaves the blank entry selected. Mid from position 201 of an empty text gives an empty
        ' string, so Val stores personnel id 0 on new lines.
        ComboBox3.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Enables or disables the customer selection controls together. yeni_belge calls it with True.
    ''' </summary>
    Sub GIZLE(G As Boolean)
        TextBox14.Enabled = G
        Button2.Enabled = G
        Label10.Enabled = G
    End Sub
    ''' <summary>
    ''' Looks up the warehouse and customer names by the DEPO and CARI ids and puts them in the form
    ''' title. It must be called again after either id changes.
    ''' </summary>
    Sub bilgi_yaz()
        Dim depoadi As String = VT_BILGI(" " & KUL.tfrm & "ambar", "a_id", "a_adi", DEPO)
        Dim MUSTERI = VT_BILGI(" " & KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        Me.Text = "Hızlı Satış İade Faturaları              Depo : " & depoadi & "        Müşteri :  " & MUSTERI & " "
    End Sub
    ''' <summary>
    ''' Finds a stock card by barcode or stock code and either adds a new line or raises the
    ''' quantity on an existing one. If nothing is found, the user may create the card and the
    ''' lookup is retried.
    ''' </summary>
    Sub BARKOD_EKLE(brc As String)

        Dim sira As Long = 0
        Dim xsira As Long = 0
        Dim VAR As Boolean
        Dim brcno As Byte
        Dim islemfiyat As Double = 0
        Dim hucre As Integer = 0

        ' Endless loop. It is left only by Exit Sub after a line is written, or by Exit While when
        ' the user declines to create a card.
        While 5 = 5
            ' If ComboBox1 shows neither dictionary entry, brcno keeps its default of 0 and is
            ' passed on as is.
            If ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN) Then brcno = 2
            If ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN) Then brcno = 1
            If ST_KART.BUL_BARKOD(brc, brcno) Then

                VAR = False
                ' Lines are merged only when CheckBox3 is checked. Otherwise every scan adds its
                ' own line, even for the same stock.
                If CheckBox3.Checked = True Then
                    ' Compares grid column 2, the stock id, of each row with the found card and
                    ' remembers the first match.
                    For sira = 0 To tablo.Rows.Count - 1
                        If DG2.Item(sira, 2) = ST_KART.SKART.S00_id Then
                            VAR = True
                            xsira = sira
                            Exit For
                        End If
                    Next
                End If

                If VAR = False Then

                    ' Gets the sale price for this document type, customer, branch, date and stock
                    ' card. The list id is passed as 0.
                    Dim XF_Islem As New X_Fiyat_Bilgi
                    XF_Islem.Fil_AL_SAT = "SAT"
                    XF_Islem.Fil_Tur = Val(FTUR.Tag)
                    XF_Islem.Fil_F_List_Id = 0
                    XF_Islem.Fil_Cari_Id = Val(TextBox14.Tag)
                    XF_Islem.Fil_Cari_Kod = TextBox14.Text
                    XF_Islem.Fil_Sube_Id = KUL.ID_SUBE
                    XF_Islem.Fil_Isl_Tarih = TextBox5.Text
                    XF_Islem.Fil_STB = ST_KART
                    XF_Islem.X_Fiyat_Getir()
                    islemfiyat = XF_Islem.RET_Fiyat

                    ' Fills the blank last row: column 2 stock id, 3 code, 4 name, 5 quantity from
                    ' TextBox2, 6 unit, 7 price, 8 VAT rate, 9 discount rate, 10 gross amount.
                    DG2.Item(tablo.Rows.Count - 1, 2) = ST_KART.SKART.S00_id
                    DG2.Item(tablo.Rows.Count - 1, 3) = ST_KART.SKART.S01_kod
                    DG2.Item(tablo.Rows.Count - 1, 4) = ST_KART.SKART.S02_adi
                    DG2.Item(tablo.Rows.Count - 1, 5) = Val(TextBox2.Text)
                    DG2.Item(tablo.Rows.Count - 1, 6) = ST_KART.SKART.S03_birim
                    DG2.Item(tablo.Rows.Count - 1, 7) = islemfiyat
                    DG2.Item(tablo.Rows.Count - 1, 8) = Val(ST_KART.SKART.S08_sakdvor)
                    DG2.Item(tablo.Rows.Count - 1, 9) = Val(ST_KART.SKART.S10_sisk)
                    ' Gross amount is price times quantity. For example, 12.5 × 4 gives 50.
                    DG2.Item(tablo.Rows.Count - 1, 10) = islemfiyat * Val(TextBox2.Text)
                    ' Column 21 gets the personnel id from character 201 onward. Column 22 gets
                    ' the trimmed name from the first 200 characters.
                    DG2.Item(tablo.Rows.Count - 1, 21) = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
                    DG2.Item(tablo.Rows.Count - 1, 22) = Trim(Mid(ComboBox3.Text, 1, 200))

                    ' kalem_ekle handles the filled row, then SATIR_EKLE appends a new blank row
                    ' so the next scan has a row to fill.
                    kalem_ekle(tablo.Rows.Count - 1)
                    SATIR_EKLE(1)

                    ' Moves the cursor to column 7, the price, at index Rows.Count - 1 as it
                    ' stands after SATIR_EKLE. A failure to set the cell is ignored.
                    Try
                        hucre = tablo.Rows.Count - 1
                        Dim newCell As New DataGridCell(hucre, 7)
                        DG2.CurrentCell = newCell

                    Catch ex As Exception

                    End Try
                    Exit Sub

                End If


                If VAR = True Then
                    ' Adds the scanned quantity to the existing line, so 3 already on the line
                    ' plus 2 scanned gives 5. The personnel fields are overwritten with the
                    ' current selection, and kalem_duzelt handles the changed row.
                    DG2.Item(xsira, 5) = Val(DG2.Item(xsira, 5)) + Val(TextBox2.Text)
                    DG2.Item(xsira, 21) = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
                    DG2.Item(xsira, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
                    kalem_duzelt(xsira)

                    Try
                        hucre = xsira
                        Dim newCell As New DataGridCell(hucre, 7)
                        DG2.CurrentCell = newCell
                    Catch ex As Exception

                    End Try
                    Exit Sub

                End If

                Exit While
            End If

            ' On a yes answer, opens the stock card form with both code fields set to the scanned
            ' text. After the dialog closes, the loop looks the code up again.
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                Dim STAF As New STOK_A
                STAF.TextBox1.Text = brc
                STAF.TextBox2.Text = brc
                STAF.ShowDialog()
                STAF.Dispose()
            Else
                Exit While
            End If
        End While

        ' Reached only after the user declines. Focus goes to price column 7 of the last row.
        Try
            hucre = tablo.Rows.Count - 1
            Dim newCell As New DataGridCell(hucre, 7)
            DG2.CurrentCell = newCell
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Computes the amounts for row SATIR. With KDV_DH "D" the price is taken as VAT-inclusive and
    ''' reduced to net first. "H" or any other value leaves it unchanged. Example with D, quantity
    ''' 2, price 118, VAT 18, discount 10: net price 100, gross 200, discount 20, VAT 18% of 180 =
    ''' 32.4, total 212.4.
    ''' </summary>
    Sub KALEM_HESAPLA(SATIR As Integer, KDV_DH As String)
        Dim MIKTAR As Double = 0
        Dim FIYAT As Double = 0
        Dim FIYAT2 As Double = 0
        Dim KHARIC As Double = 0
        Dim KDVORN As Double = 0
        Dim ISKORN As Double = 0
        Dim KDV_TUTARI As Double = 0
        Dim ISK_TUTARI As Double = 0
        Dim TUTAR As Double = 0
        Dim NTUTAR As Double = 0
        MIKTAR = Val(tablo.Rows(SATIR).Item(5))
        FIYAT = Val(tablo.Rows(SATIR).Item(7))
        KDVORN = Val(tablo.Rows(SATIR).Item(8))
        ISKORN = Val(tablo.Rows(SATIR).Item(9))

        If KDV_DH = "H" Then FIYAT = FIYAT
        If KDV_DH = "D" Then
            KHARIC = 1 + (KDVORN / 100)
            FIYAT = FIYAT / KHARIC
        End If

        TUTAR = MIKTAR * FIYAT
        ISK_TUTARI = (TUTAR / 100) * ISKORN
        ' VAT is charged on the amount after discount, not on the gross.
        KDV_TUTARI = ((TUTAR - ISK_TUTARI) / 100) * KDVORN
        NTUTAR = TUTAR + KDV_TUTARI - ISK_TUTARI

        ' Results go to columns 10 (gross), 18 (VAT), 19 (discount) and 20 (total). Input columns
        ' 5, 7, 8 and 9 are not changed.
        tablo.Rows(SATIR).Item(10) = TUTAR
        tablo.Rows(SATIR).Item(18) = KDV_TUTARI
        tablo.Rows(SATIR).Item(19) = ISK_TUTARI
        tablo.Rows(SATIR).Item(20) = NTUTAR

    End Sub
    ''' <summary>
    ''' Loads stock detail lines whose linked invoice type and id are tur and id but whose own type
    ''' differs, joined to their stock cards. They are appended after the rows already in tablo,
    ''' including any blank row.
    ''' </summary>
    Sub irsaliye_bagla(tur As Long, id As Long)
        Dim SorguMetni As String = ""
        Dim T As New DataTable
        Dim i As Integer = 0
        SorguMetni = ""
        SorguMetni = "SELECT "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_tur, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_id, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_sira, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_mik as smik, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_brmfiy as sfiyat, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_kdv as skdvo, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_kdvtut as skdvtut, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_isk as sisko, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_isktut as sisktut, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_tutar as stutar, "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_ack as sack, "
        SorguMetni &= " " & KUL.tfrm & "stok.a_kod as skod, "
        SorguMetni &= " " & KUL.tfrm & "stok.a_adi as sadi, "
        SorguMetni &= " " & KUL.tfrm & "stok.a_birim as sbrm "
        SorguMetni &= " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"
        SorguMetni &= " WHERE "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_fattur = " & tur & " AND "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_fatid = " & id & " AND "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_tur <> " & tur & " AND "
        SorguMetni &= " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        Dim yenisatir As DataRow
        ' FARE is called with 1 before the load and with 0 after the grid is rebound.
        FARE(Me, 1)
        T = SQL_TABLO(SorguMetni, "GT", False, False, False)
        For i = 0 To T.Rows.Count - 1
            yenisatir = tablo.NewRow

            yenisatir("bos") = ""
            yenisatir("sira") = Trim(NULA(T, i, "a_sira"))
            yenisatir("sid") = Trim(NULA(T, i, "sid"))
            yenisatir("skod") = Trim(NULA(T, i, "skod"))
            yenisatir("sadi") = Trim(NULA(T, i, "sadi"))
            yenisatir("smik") = NULD(T, i, "smik")
            yenisatir("sbrm") = Trim(NULA(T, i, "sbrm"))
            yenisatir("sfiyat") = NULD(T, i, "sfiyat")
            yenisatir("skdvo") = NULD(T, i, "skdvo")
            yenisatir("sisko") = NULD(T, i, "sisko")
            ' stutar is recomputed as quantity times price, while tut_top keeps the stored total,
            ' so the two can differ when a discount or VAT was applied.
            yenisatir("stutar") = NULD(T, i, "smik") * NULD(T, i, "sfiyat")
            yenisatir("sisktut") = NULD(T, i, "sisktut")
            yenisatir("skdvtut") = NULD(T, i, "skdvtut")
            yenisatir("sdovtur") = ""
            yenisatir("sdovtut") = 0
            yenisatir("sdovkur") = 0

            ' itur and ino keep the type and id of the source document each line came from.
            yenisatir("itur") = NULN(T, i, "a_tur")
            yenisatir("ino") = NULN(T, i, "a_id")
            yenisatir("tut_kdv") = NULD(T, i, "skdvtut")
            yenisatir("tut_isk") = NULD(T, i, "sisktut")
            yenisatir("tut_top") = NULD(T, i, "stutar")
            tablo.Rows.Add(yenisatir)
        Next
        DG2.DataSource = tablo
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' True when at least one installment row for the current type and id has a nonzero a_odenen.
    ''' </summary>
    Function TAKSITLI_MI() As Boolean
        Dim SorguMetni As String
        Dim T As New DataTable
        SorguMetni = ""
        SorguMetni = "SELECT a_tur, a_id, a_sira, a_tbtarih, a_tutar, a_pesinat, a_gun, a_ttarih, a_borcu, a_odenen"
        SorguMetni &= " FROM " & KUL.tper & "takdet "
        SorguMetni &= " WHERE a_tur = " & Val(FTUR.Tag) & " AND a_id = " & Val(K_ID.Text) & " AND a_odenen <> 0"
        T = SQL_TABLO(SorguMetni, "T", False, False, False)
        If T.Rows.Count <> 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Posts (kesin = 1) or reverses (kesin = 0) the current document's stock effect. Any other
    ''' value does nothing.
    ''' </summary>
    Sub stok_yansit(kesin As Long)
        Dim DEPO As Double = 0
        Dim STOKSIRA As Double = 0
        Dim MIKTAR As Double = 0
        Dim GC As String = ""
        Dim SorguMetni As String = ""
        Dim T As New DataTable
        Dim i As Long = 0

        GC = ""
        ' Types 10, 11 and 14 are treated as "C" and 12 and 13 as "G". Any other type leaves GC
        ' empty and the method returns without changes.
        If Val(FTUR.Tag) = 10 Or Val(FTUR.Tag) = 11 Then GC = "C"
        If Val(FTUR.Tag) = 14 Then GC = "C"
        If Val(FTUR.Tag) = 12 Or Val(FTUR.Tag) = 13 Then GC = "G"

        If GC = "" Then Exit Sub

        ' Copies the header from stkcmas to stkhmas with the direction stamped in a_gc, then the
        ' detail lines from stkcdet to stkhdet. Quantities are updated per line. Each step runs
        ' only if the previous SQL_KOS returned True.
        If kesin = 1 Then

            SorguMetni = ""
            SorguMetni = "INSERT INTO " & KUL.tper & "stkhmas"
            SorguMetni &= " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            SorguMetni &= " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar, a_personel,"
            SorguMetni &= " a_fattur, a_katur, a_kayer, a_taksay, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi, a_sube_id)"
            SorguMetni &= " SELECT N'" & GC & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, "
            SorguMetni &= " a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_irsaliye, a_irsaliyetar,"
            SorguMetni &= "  a_personel, a_fattur, a_katur, a_kayer, a_taksay, a_kdvtevora, a_kdvtevtut, a_otvtop, a_vadetarihi, a_sube_id "
            SorguMetni &= " FROM " & KUL.tper & "stkcmas"
            SorguMetni &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            If SQL_KOS(SorguMetni) = True Then
                SorguMetni = ""
                SorguMetni = "INSERT INTO " & KUL.tper & "stkhdet"
                SorguMetni &= " (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                SorguMetni &= " a_kesin, a_did, a_dtut, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid ,"
                SorguMetni &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_sube_id)"
                SorguMetni &= " SELECT N'" & GC & "' AS gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isk1, a_isk2, a_isktut, a_tutar, a_ack, a_bloke, "
                SorguMetni &= " a_kesin, a_did, a_dtut, a_durum, a_atar, a_perid, a_otv, a_otvtut, a_masmer, a_masyer, a_fattur, a_fatid, "
                SorguMetni &= " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_sube_id"
                SorguMetni &= " FROM " & KUL.tper & "stkcdet"
                SorguMetni &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                If SQL_KOS(SorguMetni) = True Then
                    SorguMetni = ""
                    SorguMetni = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
                    SorguMetni &= " FROM " & KUL.tper & "stkcdet"
                    SorguMetni &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                    T = SQL_TABLO(SorguMetni, "T", False, False, False)
                    ' For each detail line, the quantity is applied twice: to the stock total and
                    ' to that line's warehouse, using "G+" or "C+".
                    For i = 0 To T.Rows.Count - 1
                        STOKSIRA = NULN(T, i, "a_stok_id")
                        DEPO = NULN(T, i, "a_ambar_id")
                        MIKTAR = NULD(T, i, "a_mik")
                        If GC = "G" Then
                            BG.stok_miktar(STOKSIRA, MIKTAR, "G+")
                            BG.depo_stok_miktar(DEPO, STOKSIRA, MIKTAR, "G+")
                        End If
                        If GC = "C" Then
                            BG.stok_miktar(STOKSIRA, MIKTAR, "C+")
                            BG.depo_stok_miktar(DEPO, STOKSIRA, MIKTAR, "C+")
                        End If
                    Next
                End If
            End If
        End If

        ' Reverse: deletes the copied header and detail rows for this direction, type and id. It
        ' then applies "G-" or "C-" with the quantities read from stkcdet now, so it cancels the
        ' earlier posting only if those lines are unchanged.
        If kesin = 0 Then
            SorguMetni = ""
            SorguMetni = "DELETE FROM " & KUL.tper & "stkhmas"
            SorguMetni &= " WHERE (a_gc = N'" & GC & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SorguMetni)
            SorguMetni = ""
            SorguMetni = "DELETE FROM " & KUL.tper & "stkhdet"
            SorguMetni &= " WHERE (a_gc = N'" & GC & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SorguMetni)

            SorguMetni = ""
            SorguMetni = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            SorguMetni &= " FROM " & KUL.tper & "stkcdet"
            SorguMetni &= " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            T = SQL_TABLO(SorguMetni, "T", False, False, False)
            For i = 0 To T.Rows.Count - 1
                STOKSIRA = NULN(T, i, "a_stok_id")
                DEPO = NULN(T, i, "a_ambar_id")
                MIKTAR = NULD(T, i, "a_mik")
                If GC = "G" Then
                    BG.stok_miktar(STOKSIRA, MIKTAR, "G-")
                    BG.depo_stok_miktar(DEPO, STOKSIRA, MIKTAR, "G-")
                End If
                If GC = "C" Then
                    BG.stok_miktar(STOKSIRA, MIKTAR, "C-")
                    BG.depo_stok_miktar(DEPO, STOKSIRA, MIKTAR, "C-")
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Resets the form for a new document: clears header fields, sets today's date, defaults the
    ''' customer to id 1 and leaves tablo with one blank row.
    ''' </summary>
    Sub yeni_belge()
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GIZLE(True)

        ' Belge_Ac receives the type and the id still in K_ID, because K_ID is cleared only
        ' further down.
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)

        TextBox5.Text = Date.Now.ToShortDateString
        TextBox7.Text = ""
        TextBox7.Tag = ""
        TextBox4.Text = ""
        TextBox11.Text = ""
        TextBox8.Text = ""
        TextBox12.Text = ""
        TextBox12.Tag = ""
        Label21.Text = ""
        TextBox9.Text = ""
        TextBox19.Text = ""
        TextBox19.Tag = ""
        Label27.Text = ""
        TextBox10.Text = ""
        TextBox10.Tag = ""
        Label24.Text = ""
        K_ID.Text = ""
        K_ID.Tag = ""

        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox17.Text = ""
        TextBox18.Text = ""
        TextBox21.Text = ""
        TextBox7.ReadOnly = True

        TextBox12.Enabled = True
        TextBox19.Enabled = True
        TextBox20.Enabled = True
        Button7.Enabled = True
        Button10.Enabled = True
        TextBox5.Enabled = True

        Label17.Text = ""
        Label12.Text = ""
        Label5.Text = ""

        Label34.Text = ""
        TextBox20.Text = ""
        TextBox1.Text = ""

        ' Customer id 1 is used as the default. Its code and name are read from the cari table.
        CARI = 1
        TextBox14.Tag = Trim(Str(CARI))
        TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
        Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)

        bilgi_yaz()

        BFis_Kaydet.Text = XL_ONAYLA
        Button7.Enabled = True
        TextBox20.Enabled = True
        ' Clear removes the rows but keeps the columns, so SATIR_EKLE can add the first blank row
        ' to the same schema.
        tablo.Clear()
        eb_sira = 1
        SATIR_EKLE(1)

        TextBox13.Visible = False

        Label43.Text = ""
        Label45.Text = ""
        Label49.Text = ""
        Label50.Text = ""

        KPUAN = 0
        TextBox14.Focus()
        TextBox14.SelectAll()

    End Sub

End Class

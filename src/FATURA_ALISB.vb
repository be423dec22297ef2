' Builds a quick purchase invoice on a grid: a scanned barcode or stock code is looked up, priced
' and written into the last row of tablo, or added to the quantity of a row that already holds the
' same stock. DG2 and the DataTable tablo behind it are the shared state, and cells are addressed
' by column index: 2 stock id, 5 quantity, 7 price, 8 VAT rate, 9 discount rate, 10 and 18 to 20
' totals, 21 and 22 staff. yeni_belge resets the form and adds the first row, so it must run
' before scanning. irsaliye_bagla appends lines from linked documents, and stok_yansit copies the
' saved document into the stkh tables and moves stock quantities up or back down.
Imports System.Runtime.CompilerServices
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Math
Imports eyaz

Partial Public Class FATURA_ALISB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row source for DG2; BARKOD_EKLE and KALEM_HESAPLA read and write its rows by column index.
    ''' </summary>
    Public tablo As New DataTable
    ''' <summary>
    ''' Set back to 1 by yeni_belge each time a new document starts.
    ''' </summary>
    Public eb_sira As Int64
    Public DEPO As Int64
    Public KASA As Int64 = 0, BANKA As Int64 = 0
    ''' <summary>
    ''' Reset to 0 by yeni_belge.
    ''' </summary>
    Public KPUAN As Double
    ''' <summary>
    ''' Current account id; yeni_belge sets it to 1 and bilgi_yaz shows its name in the caption.
    ''' </summary>
    Public CARI As Int64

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
    ''' Fills ComboBox3 with staff whose a_statu equals XL_Aktif, sorted by name.
    ''' </summary>
    Sub Personel_doldur()

        Dim TBL As New DataTable
        Dim Komut As String

        Komut = ""
        Komut = "SELECT a_id, a_adi"
        Komut = Komut & " FROM " & KUL.tfrm & "personel"
        Komut = Komut & " WHERE a_statu = N'" & XL_Aktif & "'"
        Komut = Komut & " ORDER BY a_adi"
        TBL = SQL_TABLO(Komut, "T", False, False, False)

        ' Each item is the name passed through Yasla with width 200, followed by the id.
        ' BARKOD_EKLE reads the id from position 201 and the name from the first 200 characters,
        ' so it relies on that 200-character field. For example, a name padded to 200 characters
        ' followed by "15" yields id 15. The blank first item gives Val 0 and an empty name.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add("")
        For S As Int64 = 0 To TBL.Rows.Count - 1
            ComboBox3.Items.Add(Yasla(NULA(TBL, S, "a_adi"), 200, "SOL") & NULN(TBL, S, "a_id"))
        Next
        ComboBox3.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Turns the account entry box, its button and the name label on or off together.
    ''' </summary>
    Sub GIZLE(ByVal G As Boolean)
        TextBox14.Enabled = G
        Button2.Enabled = G
        Label10.Enabled = G
    End Sub
    ''' <summary>
    ''' Looks up the depot and account names by id and puts them in the caption, so call it again
    ''' after DEPO or CARI change.
    ''' </summary>
    Sub bilgi_yaz()
        Dim X As String = VT_BILGI(" " & KUL.tfrm & "ambar", "a_id", "a_adi", DEPO)
        Dim Y As String = VT_BILGI(" " & KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        Me.Text = "Hızlı Alış Faturası              Depo : " & X & "        Müşteri :  " & Y & " "
    End Sub
    ''' <summary>
    ''' Adds one scanned item to the invoice, or raises the quantity of a matching row. It then
    ''' moves the grid cursor to that row's price column.
    ''' </summary>
    Public Sub BARKOD_EKLE(ByVal brc As String)
        Dim RSAY As Int64
        Dim X11 As Boolean
        Dim BTUR As Byte
        Dim fiyat As Double
        'BARKODA GÖRE STOK BULUNUR
        '-------------------------
TEKRARAL:
        ' The lookup mode follows ComboBox1's localized text: 2 for stock code, 1 for barcode. If
        ' neither matches, BTUR keeps its earlier value, which is 0 on the first pass.
        If ComboBox1.Text = Sozlukde_Bul("Stok Kodu", L_LISAN) Then BTUR = 2
        If ComboBox1.Text = Sozlukde_Bul("Barkod", L_LISAN) Then BTUR = 1

        If ST_KART.BUL_BARKOD(brc, BTUR) Then
            '---------------------------------------------------
            '---------------------------------------------------
            X11 = False
            '------------------------------------------------------------------------------------
            'AYNI FATURADA VAR MI YOKSA ONU ARAYALIM. EĞER VARSA TEKRAR ALT SATIRA EKLEMEYELİM
            '------------------------------------------------------------------------------------
            If CheckBox3.Checked = True Then
                ' When CheckBox3 is checked, rows are merged by stock id. The scan covers every
                ' row, including the last one being filled.
                For S As Int64 = 0 To tablo.Rows.Count - 1
                    If DG2.Item(S, 2) = ST_KART.SKART.S00_id Then
                        X11 = True
                        RSAY = S
                        Exit For
                    End If
                Next
            End If
            '------------------------------------------------------------------------------------
            '------------------------------------------------------------------------------------
            If X11 = False Then
                ' Asks the price helper for a purchase ("AL") price. It uses the invoice type from
                ' FTUR.Tag, the account id and code from TextBox14, and the date from TextBox5.
                Dim StkF As New X_Fiyat_Bilgi
                StkF.Fil_AL_SAT = "AL"
                StkF.Fil_Tur = Val(FTUR.Tag)
                StkF.Fil_F_List_Id = 0
                StkF.Fil_Cari_Id = Val(TextBox14.Tag)
                StkF.Fil_Cari_Kod = TextBox14.Text
                StkF.Fil_Sube_Id = 0
                StkF.Fil_Isl_Tarih = TextBox5.Text
                StkF.Fil_STB = ST_KART
                StkF.X_Fiyat_Getir()
                fiyat = StkF.RET_Fiyat
                ' Writes into the last row of tablo, so at least one row must already exist, which
                ' yeni_belge ensures.
                DG2.Item(tablo.Rows.Count - 1, 2) = ST_KART.SKART.S00_id
                DG2.Item(tablo.Rows.Count - 1, 3) = ST_KART.SKART.S01_kod
                DG2.Item(tablo.Rows.Count - 1, 4) = ST_KART.SKART.S02_adi
                DG2.Item(tablo.Rows.Count - 1, 5) = Val(TextBox2.Text)
                DG2.Item(tablo.Rows.Count - 1, 6) = ST_KART.SKART.S03_birim
                DG2.Item(tablo.Rows.Count - 1, 7) = fiyat
                DG2.Item(tablo.Rows.Count - 1, 8) = Val(ST_KART.SKART.S08_sakdvor)
                ' When the price source gives no first discount, the stock card's purchase
                ' discount is used instead.
                If StkF.RET_Isk1 = 0 Then StkF.RET_Isk1 = Val(ST_KART.SKART.S09_aisk)
                DG2.Item(tablo.Rows.Count - 1, 9) = StkF.RET_Isk1
                ' Gross line amount is price times the quantity typed in TextBox2. For example,
                ' 12.5 × 4 gives 50.
                DG2.Item(tablo.Rows.Count - 1, 10) = fiyat * Val(TextBox2.Text)
                ' Staff id and name are split out of the padded ComboBox3 item built by
                ' Personel_doldur.
                DG2.Item(tablo.Rows.Count - 1, 21) = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
                DG2.Item(tablo.Rows.Count - 1, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
                kalem_ekle(tablo.Rows.Count - 1)
                '----------------------------------------------------------------------
                'HER BARKOD OKUTMADA YENİ BİR SATIR EKLENSİN
                '----------------------------------------------------------------------
                SATIR_EKLE(1)
                '----------------------------------------------------------------------
                '----------------------------------------------------------------------
                Try
                    ' Places the cursor on the price cell of the last row so the price can be
                    ' typed next. Any error here just ends the method.
                    Dim SATIRF As Int32 = tablo.Rows.Count() - 1  'SON SATIR BULUNUR
                    Dim SUTUNF As Int32 = 7  'FİYAT SUTUNA GİT
                    Dim CELL As New DataGridCell(SATIRF, SUTUNF)  'FIYAT
                    DG2.CurrentCell = CELL
                Catch ex As Exception
                    Exit Sub
                End Try
                Exit Sub
                '----------------------------------------------------------------------
            ElseIf X11 = True Then
                '----------------------------------------------------------------------
                DG2.Item(RSAY, 5) = Val(DG2.Item(RSAY, 5)) + Val(TextBox2.Text)
                DG2.Item(RSAY, 21) = Val(Mid(ComboBox3.Text, 201, Len(ComboBox3.Text)))
                DG2.Item(RSAY, 22) = Trim(Mid(ComboBox3.Text, 1, 200))
                kalem_duzelt(RSAY)
                '----------------------------------------------------------------------
                '----------------------------------------------------------------------
                Try
                    Dim SATIRF As Int32 = RSAY  'BULUNAN SATIR
                    Dim SUTUNF As Int32 = 7  'FİYAT SUTUNA GİT
                    Dim CELL As New DataGridCell(SATIRF, SUTUNF)  'FIYAT
                    DG2.CurrentCell = CELL
                Catch ex As Exception
                    Exit Sub
                End Try
                Exit Sub
            End If
        Else
            ' When the stock is not found, the user may open STOK_A modally with the barcode
            ' already in its first two boxes. The lookup then starts again from TEKRARAL. The
            ' question repeats until a card is found or the user declines.
            If SORU("Dikkat", "Stok kaydı bulunamadı. Yeni bir tane açılsın mı ?", "EH") = XL_Evet Then
                Dim st_a As New STOK_A
                st_a.TextBox1.Text = brc
                st_a.TextBox2.Text = brc
                st_a.ShowDialog()
                GoTo TEKRARAL
            End If
        End If

        ' Reached only when the stock was not found and the user declined a new card; the cursor
        ' still moves to the last row's price cell.
        Try
            Dim SATIRF As Int32 = tablo.Rows.Count() - 1  'SON SATIR BULUNUR
            Dim SUTUNF As Int32 = 7  'FİYAT SUTUNA GİT
            Dim CELL As New DataGridCell(SATIRF, SUTUNF)  'FIYAT
            DG2.CurrentCell = CELL
        Catch ex As Exception
        End Try
        Exit Sub

    End Sub
    'KALEM HESAPLAMALARI YAPILIR
    Sub KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String)
        ' Recomputes one row's amounts from quantity (5), price (7), VAT rate (8) and discount
        ' rate (9). With KDV_DH "D" the price includes VAT and is divided by 1 plus rate/100. With
        ' "H", or any other value, the price is used as it is. VAT is taken after discount. For
        ' example, qty 2, price 118, VAT 18, discount 10 with "D" gives price 100, gross 200,
        ' discount 20, VAT 32.4 and total 212.4.
        Dim bmik As Double
        Dim bfiy As Double
        Dim bkdo As Double
        Dim bisko As Double
        Dim btut As Double
        Dim bdk As Double
        Dim bkdv As Double
        Dim iskt As Double
        Dim btopt As Double
        bmik = Val(tablo.Rows(SATIR).Item(5))
        bfiy = Val(tablo.Rows(SATIR).Item(7))
        bkdo = Val(tablo.Rows(SATIR).Item(8))
        bisko = Val(tablo.Rows(SATIR).Item(9))
        If KDV_DH = "H" Then bfiy = bfiy
        If KDV_DH = "D" Then bdk = 1 + bkdo / 100 : bfiy = bfiy / bdk
        btut = bmik * bfiy
        iskt = btut / 100 * bisko
        bkdv = ((btut - iskt) / 100) * bkdo
        btopt = btut + bkdv - iskt
        tablo.Rows(SATIR).Item(10) = btut
        tablo.Rows(SATIR).Item(18) = bkdv
        tablo.Rows(SATIR).Item(19) = iskt
        tablo.Rows(SATIR).Item(20) = btopt
    End Sub
    ''' <summary>
    ''' Appends to tablo the stkhdet lines whose a_fattur and a_fatid point to the given document
    ''' type and id. Lines whose own a_tur equals that type are left out. Each line is joined with
    ''' stok for code, name and unit. Existing rows are kept.
    ''' </summary>
    Sub irsaliye_bagla(ByVal tur As Int64, ByVal id As Int64)
        Dim Komut As String
        Dim Ttbl As New DataTable
        Dim sat As Int32 = 0
        Komut = ""
        Komut = "SELECT "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_tur, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_id, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_sira, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_stok_id as sid, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_mik as smik, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_brmfiy as sfiyat, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_kdv as skdvo, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_kdvtut as skdvtut, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_isk as sisko, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_isktut as sisktut, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_tutar as stutar, "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_ack as sack, "
        Komut = Komut & " " & KUL.tfrm & "stok.a_kod as skod, "
        Komut = Komut & " " & KUL.tfrm & "stok.a_adi as sadi, "
        Komut = Komut & " " & KUL.tfrm & "stok.a_birim as sbrm "
        Komut = Komut & " FROM " & KUL.tper & "stkhdet, " & KUL.tfrm & "stok"
        Komut = Komut & " WHERE "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_fattur = " & tur & " AND "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_fatid = " & id & " AND "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_tur <> " & tur & " AND "
        Komut = Komut & " " & KUL.tper & "stkhdet.a_stok_id = " & KUL.tfrm & "stok.a_id"
        '++++++
        Dim dosyaac As Form : dosyaac = Me : FARE(dosyaac, 1)

        Ttbl = SQL_TABLO(Komut, "T", False, False, False)
        Dim NRT As DataRow
        For SAT = 0 To Ttbl.Rows.Count - 1
            NRT = tablo.NewRow
            NRT("bos") = "" : NRT("sira") = Trim(NULA(Ttbl, SAT, "a_sira"))
            NRT("sid") = Trim(NULA(Ttbl, SAT, "sid")) : NRT("skod") = Trim(NULA(Ttbl, SAT, "skod"))
            NRT("sadi") = Trim(NULA(Ttbl, SAT, "sadi")) : NRT("smik") = Val(Trim(NULA(Ttbl, SAT, "smik")))
            NRT("sbrm") = Trim(NULA(Ttbl, SAT, "sbrm"))
            NRT("sfiyat") = NULD(Ttbl, SAT, "sfiyat") : NRT("skdvo") = NULD(Ttbl, SAT, "skdvo")
            NRT("sisko") = NULD(Ttbl, SAT, "sisko")
            ' stutar is recomputed as quantity times unit price. tut_top keeps the stored a_tutar,
            ' so the two can differ when a discount was saved.
            NRT("stutar") = NULD(Ttbl, SAT, "smik") * NULD(Ttbl, SAT, "sfiyat")
            NRT("sisktut") = NULD(Ttbl, SAT, "sisktut") : NRT("skdvtut") = NULD(Ttbl, SAT, "skdvtut")
            NRT("sdovtur") = "" : NRT("sdovtut") = 0 : NRT("sdovkur") = 0
            ' itur and ino keep the source line's own type and id. The currency fields are set to
            ' empty or zero.
            NRT("itur") = NULN(Ttbl, SAT, "a_tur") : NRT("ino") = NULN(Ttbl, SAT, "a_id")
            NRT("tut_kdv") = NULD(Ttbl, SAT, "skdvtut") : NRT("tut_isk") = NULD(Ttbl, SAT, "sisktut")
            NRT("tut_top") = NULD(Ttbl, SAT, "stutar")
            tablo.Rows.Add(NRT)
        Next
        DG2.DataSource = tablo
        '------
        dosyaac = Me : FARE(dosyaac, 0)
    End Sub
    'STOK MİKTARLARI GÜNCELLENİR
    Sub stok_yansit(ByVal kesin As Int64)
        ' Only invoice type 17 sets BTUR to "G"; any other type returns at once. kesin 1 posts the
        ' saved document, kesin 0 removes that posting, and other values do nothing more.
        Dim smik As Double
        Dim scari As Double
        Dim sambar As Double
        Dim BTUR As String
        Dim SQLKOMUT As String
        Dim Ttbl As New DataTable
        Dim SAY As Int32 = 0
        BTUR = ""
        If Val(FTUR.Tag) = 17 Then BTUR = "G"


        If BTUR = "" Then Exit Sub
        '-------------------------------------------------------
        '-------------------------------------------------------
        If kesin = 1 Then
            '-------------------------------------------------------
            SQLKOMUT = ""
            ' Copies the document header from stkgmas into stkhmas, with a_gc set to BTUR. The
            ' detail copy runs only if this insert succeeds.
            SQLKOMUT = "INSERT INTO " & KUL.tper & "stkhmas"
            SQLKOMUT = SQLKOMUT & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            SQLKOMUT = SQLKOMUT & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_personel, a_sube_id)"
            SQLKOMUT = SQLKOMUT & " SELECT N'" & BTUR & "' AS gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_oplan_id, a_giskonto, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, "
            SQLKOMUT = SQLKOMUT & " a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin, a_ciktur, a_fcari, a_fadres1, a_fadres2, a_fvno, a_fvda, a_ka, a_personel, a_sube_id"
            SQLKOMUT = SQLKOMUT & " FROM " & KUL.tper & "stkgmas"
            SQLKOMUT = SQLKOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            '-------------------------------------------------------
            If SQL_KOS(SQLKOMUT) = True Then
                SQLKOMUT = ""
                ' Copies the detail lines from stkgdet into stkhdet in the same way. The quantity
                ' updates run only if this insert succeeds.
                SQLKOMUT = "INSERT INTO " & KUL.tper & "stkhdet"
                SQLKOMUT = SQLKOMUT & " (a_gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, "
                SQLKOMUT = SQLKOMUT & " a_kesin, a_did, a_dtut, a_durum, a_atar, a_perid, a_masmer, a_masyer, a_fattur, a_fatid,"
                SQLKOMUT = SQLKOMUT & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_sube_id )"
                SQLKOMUT = SQLKOMUT & " SELECT N'" & BTUR & "' AS gc, a_tur, a_id, a_sira, a_sirano, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, "
                SQLKOMUT = SQLKOMUT & " a_kesin, a_did, a_dtut, a_durum, a_atar, a_perid, a_masmer, a_masyer, a_fattur, a_fatid,"
                SQLKOMUT = SQLKOMUT & " a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy , a_sube_id"
                SQLKOMUT = SQLKOMUT & " FROM " & KUL.tper & "stkgdet"
                SQLKOMUT = SQLKOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                If SQL_KOS(SQLKOMUT) = True Then
                    SQLKOMUT = ""
                    ' Reads the lines again to update totals. The stock id goes into scari and the
                    ' depot into sambar. With no lines the method ends.
                    SQLKOMUT = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
                    SQLKOMUT = SQLKOMUT & " FROM " & KUL.tper & "stkgdet"
                    SQLKOMUT = SQLKOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
                    Ttbl = SQL_TABLO(SQLKOMUT, "T", False, False, False)
                    If Ttbl.Rows.Count = 0 Then Exit Sub
                    For SAY = 0 To Ttbl.Rows.Count - 1
                        scari = NULD(Ttbl, SAY, "a_stok_id") : sambar = NULD(Ttbl, SAY, "a_ambar_id") : smik = NULD(Ttbl, SAY, "a_mik")
                        If BTUR = "G" Then
                            ' Adds each line's quantity to the stock total and to that depot's
                            ' total, using mode "G+".
                            BG.stok_miktar(scari, smik, "G+") : BG.depo_stok_miktar(sambar, scari, smik, "G+")
                        End If
                        If BTUR = "C" Then
                            BG.stok_miktar(scari, smik, "C+") : BG.depo_stok_miktar(sambar, scari, smik, "C+")
                        End If
                    Next
                End If
            End If
        End If

        If kesin = 0 Then
            '------------------------------------------------------
            SQLKOMUT = ""
            ' Deletes the stkhmas and stkhdet copies that match gc, type and id. The stkg tables
            ' are untouched, and the quantities they list are then taken back out with "G-".
            SQLKOMUT = "DELETE FROM " & KUL.tper & "stkhmas"
            SQLKOMUT = SQLKOMUT & " WHERE (a_gc = N'" & BTUR & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQLKOMUT)
            '--------------------------
            SQLKOMUT = ""
            SQLKOMUT = "DELETE FROM " & KUL.tper & "stkhdet"
            SQLKOMUT = SQLKOMUT & " WHERE (a_gc = N'" & BTUR & "') AND (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            SQL_KOS(SQLKOMUT)
            '-------------------------------------------------------
            SQLKOMUT = ""
            SQLKOMUT = "SELECT a_tur, a_id, a_sira, a_stok_id, a_ambar_id, a_mik"
            SQLKOMUT = SQLKOMUT & " FROM " & KUL.tper & "stkgdet"
            SQLKOMUT = SQLKOMUT & " WHERE (a_tur = " & Val(FTUR.Tag) & ") AND (a_id = " & Val(K_ID.Text) & ")"
            Ttbl = SQL_TABLO(SQLKOMUT, "T", False, False, False)
            For SAY = 0 To Ttbl.Rows.Count - 1
                scari = NULD(Ttbl, SAY, "a_stok_id") : sambar = NULD(Ttbl, SAY, "a_ambar_id") : smik = NULD(Ttbl, SAY, "a_mik")
                If BTUR = "G" Then
                    BG.stok_miktar(scari, smik, "G-") : BG.depo_stok_miktar(sambar, scari, smik, "G-")
                End If
                If BTUR = "C" Then
                    BG.stok_miktar(scari, smik, "C-") : BG.depo_stok_miktar(sambar, scari, smik, "C-")
                End If
            Next
            '-------------------------------------------------------
        End If
    End Sub
    ''' <summary>
    ''' Puts the form into new-document state with default values and one empty grid row ready for
    ''' scanning.
    ''' </summary>
    Sub yeni_belge()
        KKON.Text = X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        GIZLE(True)
        ' Belge_Ac gets the id still held in K_ID, because K_ID is cleared only further down.
        Belge_Ac("FATURA", Val(FTUR.Tag), Val(K_ID.Text), 0)
        '---------------------------------------------------
        TextBox5.Text = Date.Now.ToShortDateString
        TextBox7.Text = "" : TextBox7.Tag = "" : TextBox4.Text = "" : TextBox11.Text = ""
        TextBox8.Text = "" : TextBox12.Text = "" : TextBox12.Tag = "" : Label21.Text = ""
        TextBox9.Text = "" : TextBox19.Text = "" : TextBox19.Tag = "" : Label27.Text = ""
        TextBox10.Text = "" : TextBox10.Tag = "" : Label24.Text = "" : K_ID.Text = ""
        K_ID.Tag = "" : TextBox15.Text = "" : TextBox16.Text = "" : TextBox17.Text = ""
        TextBox18.Text = "" : TextBox21.Text = ""
        TextBox7.ReadOnly = True : TextBox12.Enabled = True : TextBox19.Enabled = True
        TextBox20.Enabled = True : Button7.Enabled = True : Button10.Enabled = True : TextBox5.Enabled = True
        Label17.Text = ""
        Label12.Text = "" : Label5.Text = "" : Label34.Text = "" : TextBox20.Text = "" : TextBox1.Text = ""
        ' The default account is id 1: its code goes in TextBox14, its id in the Tag and its name
        ' in Label10. bilgi_yaz then refreshes the caption.
        CARI = 1 : TextBox14.Tag = Trim(Str(CARI)) : TextBox14.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_kod", CARI)
        Label10.Text = VT_BILGI(KUL.tfrm & "cari", "a_id", "a_adi", CARI)
        bilgi_yaz()

        BFis_Kaydet.Text = XL_ONAYLA : Button7.Enabled = True : TextBox20.Enabled = True
        Label43.Text = "" : Label45.Text = "" : Label49.Text = "" : Label50.Text = "" : KPUAN = 0
        '------------------------------
        tablo.Clear()
        eb_sira = 1
        SATIR_EKLE(1)
        TextBox13.Visible = False
        '------------------------------
        TextBox14.Focus()
        TextBox14.SelectAll()
    End Sub
End Class

' Checks, before cheque and promissory-note documents are posted to the ledger, that every
' accounting code each listed document will need is filled in and exists in the chart of accounts.
' The method first reads the firm's template codes for cash, cheques and notes, banks and current
' accounts, chosen by ComboBox5. It then walks the rows of XGrid5 and, for each document detail,
' acts on its transaction type: it copies bank or cash data into the grid row and checks the
' matching code. A failed check marks an error column with "X" and calls Hata_Ekle, and the
' collected errors are shown in DGV_Hata on Panel5.
Imports eyaz.eyazdll4

Partial Public Class MUH_ENTEGRE
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Results go into the grid cells and the error table, not a return value. Each detail's type
    ''' runs a series of independent If blocks, so one type can trigger several checks; type 13, for
    ''' instance, fills the earlier bank's codes, then checks the clearing-cheque code, then the
    ''' bank current-account code. The blocks that fill grid columns come before the blocks that
    ''' read those columns, so their order must be kept.
    ''' </summary>
    Sub CEK_SENET_KONTROL()

        Dim SQL As String = ""
        ' DT_SERICERI is reused three times: for the cash template row, for the current-account
        ' template row, and inside the loop for each document's detail rows. Anything needed from
        ' an earlier use must be copied out before the next query overwrites it.
        Dim DT_SERICERI As New DataTable
        Dim DT_ISLEM As New DataTable
        Dim CDT As New DataTable
        Dim DT_MUHPLN As New DataTable
        Dim DTK As New DataTable

        ' R indexes grid rows and Z indexes the detail rows of the current document.
        Dim R As Integer = 0
        Dim Z As Integer = 0
        Dim SAYI As Double = 0
        Dim SATICI As String = ""
        Dim ALICI As String = ""
        Dim KASA As String = ""
        Dim CSDT As New DataTable
        Dim BNDT As New DataTable
        ' IURID holds the current detail's transaction type.
        Dim IURID As Integer = 0
        ' ONCEKIURID is declared outside both loops, so it keeps its value across detail rows and
        ' grid rows until the earlier-bank lookup overwrites it. Every type that reads it (15, 17,
        ' 25, 27) runs that lookup first, so it always refers to the current detail when read.
        Dim ONCEKIURID As Integer = 0

        ' Each template table is filtered by the logged-in firm (KUL.FIRMA) and the template
        ' picked in ComboBox5. Val turns the selected value into a number for the SQL text. Only
        ' row 0 of each result is ever read.
        SQL = "" : SQL = "SELECT a_fid, a_sabid, a_gvmal"
        SQL += " FROM tbl_me_kasa"
        SQL += " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT_SERICERI = SQL_TABLO(SQL, "DT", False, False, False)
        ' KASA must be read here, because DT_SERICERI is overwritten by the current-account query
        ' a few lines below. An empty KASA later sends rows of types 12, 22 and 34 that have no
        ' cash code of their own to the "Kasa" error.
        KASA = NULA(DT_SERICERI, 0, "a_gvmal")

        ' CDT holds the firm-wide cheque/note template codes: cheques and notes in hand, protested
        ' and dishonoured items, payable notes, issued cheques, and items with pending collection.
        ' Checks that use it do not depend on the grid row.
        SQL = "" : SQL = "SELECT "
        SQL += " a_fid, a_sabid, a_eldekicek, a_eldekisenet, a_protestosenet, a_borcsenet, "
        SQL += " a_provmasraf, a_protestomasraf, a_karsiliksizcek, a_verilencek, a_tahedlmycek, a_tahedlmysen"
        SQL += " FROM tbl_me_ceksenet"
        SQL += " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        CDT = SQL_TABLO(SQL, "DT", False, False, False)

        ' BNDT holds the bank template codes. They are used as fallbacks when the grid row has no
        ' bank-specific code, for example a_takascek when bankatahkod is empty.
        SQL = "" : SQL = "SELECT a_fid, a_sabid, a_carihesap, a_komisyonhes, a_hazirdeghes, a_bankakredi, a_takascek, a_tahsilsenet,"
        SQL += " a_kesilencek, a_teminatsenet, a_teminatcek"
        SQL += " FROM tbl_me_banka"
        SQL += " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        BNDT = SQL_TABLO(SQL, "DT", False, False, False)
        ' The current-account template gives the buyer (a_alici) and seller (a_satici) codes.
        ' Receivable-side types fall back to ALICI and payable-side types fall back to SATICI.
        SQL = "" : SQL = "SELECT a_fid, a_sabid, a_alici, a_aliciuv, a_satici, a_saticiuv"
        SQL += " FROM tbl_me_cari "
        SQL += " WHERE (a_fid = " & KUL.FIRMA & ") AND (a_sabid = " & Val(ComboBox5.SelectedValue) & ")"
        DT_SERICERI = SQL_TABLO(SQL, "DT", False, False, False)
        SATICI = NULA(DT_SERICERI, 0, "a_satici")
        ALICI = NULA(DT_SERICERI, 0, "a_alici")
        'IDF ARAMA DETAYLI
        For R = 0 To XGrid5.X_RowCount - 1
            ' Each grid row names one document by its type (a_tur) and id (a_id). Both are needed,
            ' because the master table is filtered on the pair.
            Dim TUR As Integer = XGrid5.X_NULN(R, "a_tur"), ID As Integer = XGrid5.X_NULN(R, "a_id")
            ' Starting from the document master, this query left-joins its detail rows, the card
            ' each detail refers to, the transaction-type name, the card's bank and that bank's
            ' ledger account. It yields one row per detail. The left joins keep the master row
            ' even if a detail, bank or account is missing; those columns then come back empty.
            SQL = "" : SQL = "SELECT "
            SQL += " csbmas.a_id , "
            SQL += " csbmas.a_tur , "
            SQL += " cskart.a_id AS detid, "
            SQL += " csbdet.a_id AS detayid, "
            SQL += " csbdet.a_kartid AS kartid, "
            SQL += " csbdet.a_isturid AS isltur, "
            SQL += " csistur.a_adi AS isladi, "
            SQL += " cskart.a_tutar AS tutar, "
            SQL += " cskart.a_vadetar AS vadetar, "
            SQL += " cskart.a_portno, "
            SQL += " cskart.a_bankaid, "
            SQL += " cskart.a_serino, "
            SQL += " cskart.a_borclu,"
            SQL += " banka.a_id AS banka_id, "
            SQL += " banka.a_kod AS banka_kod, "
            SQL += " banka.a_adi AS banka_adi, "
            SQL += " muhpln.a_kod AS muhkod, "
            SQL += " muhpln.a_adi AS muhadi "
            SQL += " FROM tbl_001_01_csbmas AS csbmas"
            SQL += " LEFT OUTER JOIN tbl_001_01_csbdet AS csbdet ON csbmas.a_id = csbdet.a_masid"
            SQL += " LEFT OUTER JOIN tbl_001_01_cskart AS cskart ON csbdet.a_kartid = cskart.a_id"
            SQL += " LEFT OUTER JOIN tbl_001_01_csistur AS csistur ON csbdet.a_isturid = csistur.a_id"
            SQL += " LEFT OUTER JOIN tbl_001_banka AS banka ON cskart.a_bankaid = banka.a_id"
            SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln ON banka.a_hpid = muhpln.a_id"
            SQL += " WHERE (csbmas.a_id = " & ID & ") and (csbmas.a_tur = " & TUR & ") "
            ' The order of these two Replace calls matters, because "tbl_001_" is a prefix of
            ' "tbl_001_01_". The period prefix goes in first: "tbl_001_01_csbmas" becomes KUL.tper
            ' & "csbmas", and only then do the remaining firm tables such as "tbl_001_banka"
            ' become KUL.tfrm & "banka". If the calls were swapped, the first name would turn into
            ' KUL.tfrm & "01_csbmas".
            SQL = Replace(SQL, "tbl_001_01_", KUL.tper)
            SQL = Replace(SQL, "tbl_001_", KUL.tfrm)
            DT_SERICERI = SQL_TABLO(SQL, "T", True, True, True)
            ' Each detail row of the current document is handled on its own. A type that matches
            ' none of the listed values fills nothing and adds no error.
            For Z = 0 To DT_SERICERI.Rows.Count - 1
                IURID = NULN(DT_SERICERI, Z, "isltur")
                'TAHSİL BAŞLAMIŞ İSE
                If IURID = 32 Then
                    ' SW is set to True around every group of grid writes and set back to False
                    ' afterwards. If it is already True when a block starts, the whole method
                    ' returns at once: remaining rows go unchecked and the error panel at the end
                    ' is not updated. Each block below repeats this guard.
                    If SW = True Then Exit Sub
                    SW = True
                    ' For type 32, the bank on the card itself supplies the bank id, code, name
                    ' and ledger account of the grid row. The check for types 13/23/32 further
                    ' down reads the bankamkod written here.
                    XGrid5.GridView1.SetRowCellValue(R, "a_banka_id", NULN(DT_SERICERI, Z, "banka_id"))
                    XGrid5.GridView1.SetRowCellValue(R, "banka_kod", NULA(DT_SERICERI, Z, "banka_kod"))
                    XGrid5.GridView1.SetRowCellValue(R, "banka_adi", NULA(DT_SERICERI, Z, "banka_adi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankamkod", NULA(DT_SERICERI, Z, "muhkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankamadi", NULA(DT_SERICERI, Z, "muhadi"))
                    SW = False
                End If
                'MI AL YADA KEŞİDE İSE
                If IURID = 12 Or IURID = 22 Or IURID = 34 Then
                    'SONDAKİ KASA KONTROL
                    SQL = "" : SQL = "SELECT a_masid, a_bdetid, a_ngc_tur, a_ngc_id"
                    ' For types 12, 22 and 34, the cash box comes from the processing record
                    ' linked to this master and detail. That record points to a cash in/out entry
                    ' by its type and id (a_ngc_tur, a_ngc_id).
                    SQL += " FROM tbl_001_01_csislem"
                    SQL += " WHERE (a_masid = " & NULN(DT_SERICERI, Z, "a_id") & ") AND (a_bdetid = " & NULN(DT_SERICERI, Z, "detayid") & ")"
                    SQL = Replace(SQL, "tbl_001_01_", KUL.tper)
                    SQL = Replace(SQL, "tbl_001_", KUL.tfrm)
                    DT_ISLEM = SQL_TABLO(SQL, "T", True, True, True)
                    SQL = "" : SQL = "SELECT "
                    SQL += " nakitgc.a_tur, "
                    SQL += " nakitgc.a_id, "
                    SQL += " nakitgc.a_kasa_id, "
                    SQL += " kasa.a_kod as kasakod, "
                    SQL += " kasa.a_adi as kasaadi,"
                    SQL += " muhpln.a_kod as muhkod, "
                    SQL += " muhpln.a_adi as muhadi "
                    SQL += " FROM tbl_001_01_nakitgc AS nakitgc"
                    SQL += " LEFT OUTER JOIN tbl_001_kasa AS kasa ON nakitgc.a_kasa_id = kasa.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln ON kasa.a_hpid = muhpln.a_id"
                    ' Only the first processing record is used. Its cash-entry type and id select
                    ' the cash movement, which is joined to its cash box and that box's ledger
                    ' account.
                    SQL += " WHERE (nakitgc.a_tur = " & NULN(DT_ISLEM, 0, "a_ngc_tur") & ") AND (nakitgc.a_id = " & NULN(DT_ISLEM, 0, "a_ngc_id") & ")"
                    SQL = Replace(SQL, "tbl_001_01_", KUL.tper)
                    SQL = Replace(SQL, "tbl_001_", KUL.tfrm)
                    DTK = SQL_TABLO(SQL, "T", True, True, True)
                    If SW = True Then Exit Sub
                    SW = True
                    ' The cash id, code, name and ledger code written here are what the later
                    ' check for types 12/22/34 reads from kasamkod. This write must stay ahead of
                    ' that check.
                    XGrid5.GridView1.SetRowCellValue(R, "a_kasa_id", NULN(DTK, 0, "a_kasa_id"))
                    XGrid5.GridView1.SetRowCellValue(R, "kasa_kod", NULA(DTK, 0, "kasakod"))
                    XGrid5.GridView1.SetRowCellValue(R, "kasa_adi", NULA(DTK, 0, "kasaadi"))
                    XGrid5.GridView1.SetRowCellValue(R, "kasamkod", NULA(DTK, 0, "muhkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "kasamadi", NULA(DTK, 0, "muhadi"))
                    SW = False
                End If

                'ÖNCEKİ İŞLEMİ BANKAYA YATIRIMI İÇİN
                If IURID = 13 Or IURID = 15 Or IURID = 17 Or IURID = 23 Or IURID = 25 Or IURID = 27 Then
                    ' For types 13, 15, 17, 23, 25 and 27, the bank comes from the card's previous
                    ' movement rather than from this one. The previous movement is the master it
                    ' belongs to, which carries the bank id a_bid, and the bank's collection and
                    ' guarantee accounts for cheques and notes are joined in as well.
                    SQL = "" : SQL = "SELECT TOP 1 "
                    SQL += " csbdet.a_id, "
                    SQL += " csbdet.a_masid, "
                    SQL += " csbdet.a_kartid, "
                    SQL += " csbdet.a_islemid, "
                    SQL += " csbmas.a_bid, "
                    SQL += " csislem.a_durum, "
                    SQL += " csbdet.a_isturid, "
                    SQL += " banka.a_id AS banka_id, "
                    SQL += " banka.a_kod AS banka_kod, "
                    SQL += " banka.a_adi AS banka_adi, "
                    SQL += " muhpln.a_kod AS tahcekkod, "
                    SQL += " muhpln.a_adi AS tahcekadi, "
                    SQL += " muhpln1.a_kod AS temcekkod, "
                    SQL += " muhpln1.a_adi AS temcekadi,"
                    SQL += " muhpln2.a_kod AS tahsenkod, "
                    SQL += " muhpln2.a_adi AS tahsenadi, "
                    SQL += " muhpln3.a_kod AS temsenkod, "
                    SQL += " muhpln3.a_adi AS temsenadi,"
                    SQL += " muhpln4.a_kod as muhkod, "
                    SQL += " muhpln4.a_adi as muhadi "
                    SQL += " FROM tbl_001_01_csbdet AS csbdet"
                    SQL += " LEFT OUTER JOIN tbl_001_01_csislem AS csislem ON csbdet.a_islemid = csislem.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_01_csbmas AS csbmas ON csbdet.a_masid = csbmas.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_banka AS banka ON csbmas.a_bid = banka.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln ON banka.a_hpidtahcek = muhpln.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln1 ON banka.a_hpidtemcek = muhpln1.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln2 ON banka.a_hpidtahsen = muhpln2.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln3 ON banka.a_hpidtemsen = muhpln3.a_id"
                    SQL += " LEFT OUTER JOIN tbl_001_muhpln AS muhpln4 ON banka.a_hpid = muhpln4.a_id"
                    ' TOP 1 with a_id lower than the current detail, ordered descending, picks the
                    ' most recent earlier detail for the same card. Example: if the card has
                    ' details 40, 55 and 70 and the current detail is 70, row 55 is chosen.
                    SQL += " WHERE (csbdet.a_kartid = " & NULN(DT_SERICERI, Z, "kartid") & ") AND (csbdet.a_id < " & NULN(DT_SERICERI, Z, "detayid") & ")"
                    SQL += " ORDER BY csbdet.a_id DESC"
                    SQL = Replace(SQL, "tbl_001_01_", KUL.tper)
                    SQL = Replace(SQL, "tbl_001_", KUL.tfrm)
                    DTK = SQL_TABLO(SQL, "T", True, True, True)
                    If SW = True Then Exit Sub
                    SW = True
                    ' Besides the bank id, code, name and main account, this copies the four
                    ' collection and guarantee codes (bankatah*, bankatahs*, bankatem*,
                    ' bankatems*). The later checks for types 7/13, 8/23, 15/17 and 25/27 read
                    ' these columns.
                    XGrid5.GridView1.SetRowCellValue(R, "a_banka_id", NULN(DTK, 0, "banka_id"))
                    XGrid5.GridView1.SetRowCellValue(R, "banka_kod", NULA(DTK, 0, "banka_kod"))
                    XGrid5.GridView1.SetRowCellValue(R, "banka_adi", NULA(DTK, 0, "banka_adi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankamkod", NULA(DTK, 0, "muhkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankamadi", NULA(DTK, 0, "muhadi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatahkod", NULA(DTK, 0, "tahcekkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatahadi", NULA(DTK, 0, "tahcekadi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatahskod", NULA(DTK, 0, "tahsenkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatahsadi", NULA(DTK, 0, "tahsenadi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatemkod", NULA(DTK, 0, "temcekkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatemadi", NULA(DTK, 0, "temcekadi"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatemskod", NULA(DTK, 0, "temsenkod"))
                    XGrid5.GridView1.SetRowCellValue(R, "bankatemsadi", NULA(DTK, 0, "temsenadi"))
                    ' oncekidrm keeps the previous movement's type in the grid row.
                    XGrid5.GridView1.SetRowCellValue(R, "oncekidrm", NULN(DTK, 0, "a_isturid"))
                    SW = False
                    ' The previous movement's type decides which bank account the checks for types
                    ' 15/17 (7 or 9) and 25/27 (8 or 10) below will test.
                    ONCEKIURID = NULN(DTK, 0, "a_isturid")
                End If

                'ALACAK MİİUM GC
                If IURID = 1 Or IURID = 2 Or IURID = 11 Or IURID = 21 Then
                    ' Receivable-side types (1, 2, 11, 21) check the row's own aliskod first. Only
                    ' when it is empty do they fall back to the template buyer code ALICI. Both an
                    ' empty fallback and a code that MuhPlnVarYok does not find count as errors.
                    If XGrid5.X_NULA(R, "aliskod") = "" Then
                        If ALICI = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                            ' The error is filed under "Cari" with the grid row's current-account
                            ' id, code and name, so the user sees which account needs a code.
                            Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(ALICI) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                                Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "aliskod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                            Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                            SW = False
                        End If
                    End If
                End If
                'BORÇ MİİUM GC
                If IURID = 3 Or IURID = 4 Or IURID = 5 Or IURID = 41 Or IURID = 6 Or IURID = 16 Or IURID = 18 Or IURID = 26 Or IURID = 28 Or IURID = 31 Or IURID = 33 Then
                    ' Payable-side types use the same pattern as above, with satiskod first and
                    ' SATICI as the fallback. Some types here also appear in later checks: 16 in
                    ' the cheques-in-hand check, 26 in the notes-in-hand check, 31 in the
                    ' issued-cheque check, and 28 in the protested-note check.
                    If XGrid5.X_NULA(R, "satiskod") = "" Then
                        If SATICI = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                            Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(SATICI) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                                Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "satiskod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hata", "X")
                            Hata_Ekle("Cari", NULN(XGrid5, R, "cari_id"), NULA(XGrid5, R, "cari_kod"), NULA(XGrid5, R, "cari_adi"))
                            SW = False
                        End If
                    End If
                End If
                'Elden Çek
                If IURID = 1 Or IURID = 5 Or IURID = 41 Or IURID = 11 Or IURID = 7 Or IURID = 9 Or IURID = 12 Or IURID = 14 Or IURID = 43 Or IURID = 16 Or IURID = 17 Then
                    ' Types that move a cheque in hand need the template's cheque-in-hand code.
                    ' This check has no per-row fallback, so the error names the "Çek Senet
                    ' Şablon" template instead of a specific account and marks hatacek.
                    If NULA(CDT, 0, "a_eldekicek") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatacek", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_eldekicek")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatacek", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If

                'Elden SEnet
                If IURID = 2 Or IURID = 6 Or IURID = 8 Or IURID = 10 Or IURID = 21 Or IURID = 22 Or IURID = 24 Or IURID = 26 Or IURID = 27 Then
                    ' The same template check applies to notes in hand (a_eldekisenet) for
                    ' note-related types, and the error is marked in hatasen. Type 22 is also
                    ' checked against the cash box below, and type 27 also runs the earlier-bank
                    ' lookup.
                    If NULA(CDT, 0, "a_eldekisenet") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatasen", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_eldekisenet")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatasen", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If

                'Banka Cari Çek Verildi
                If IURID = 3 Or IURID = 31 Or IURID = 32 Then
                    ' For types 3, 31 and 32, the issued-cheque check runs only when the
                    ' template's a_verilencek is empty. In that case it looks up the issued-cheque
                    ' account of the card's own bank (a_hpidverilencek). When the template code is
                    ' filled in, this block adds no error.
                    If NULA(CDT, 0, "a_verilencek") = "" Then
                        SQL = "" : SQL = "SELECT " & KUL.tfrm & "muhpln.a_kod"
                        SQL += " FROM " & KUL.tfrm & "banka INNER JOIN"
                        SQL += " " & KUL.tfrm & "muhpln ON " & KUL.tfrm & "banka.a_hpidverilencek = " & KUL.tfrm & "muhpln.a_id"
                        ' Unlike the queries in the loop, this one builds the firm prefix directly
                        ' from KUL.tfrm, so no Replace is needed.
                        SQL += " WHERE " & KUL.tfrm & "banka.a_id = " & NULN(DT_SERICERI, Z, "a_bankaid") & ""
                        DT_MUHPLN = SQL_TABLO(SQL, "T", False, False, False)
                        If NULA(DT_MUHPLN, 0, "a_kod") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatacek", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(DT_MUHPLN, 0, "a_kod")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatacek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    End If
                End If
                ' Payable notes (types 4, 33, 34) need the template's a_borcsenet code. Type 34 is
                ' also checked against the cash box further down.
                If IURID = 4 Or IURID = 33 Or IURID = 34 Then
                    If NULA(CDT, 0, "a_borcsenet") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatasen", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_borcsenet")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatasen", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If
                'İŞLEMİ MÜŞTERİ ÇEKİ İLE BANKAYA YATIRIMI İŞE TAHSİLE TÜM ÇEKLERİN TAKASA
                If IURID = 7 Or IURID = 13 Then
                    ' For types 7 and 13, bankatahkod is non-empty only if the earlier-bank lookup
                    ' filled it, which happens for type 13. Type 7 rows therefore fall back to the
                    ' template's a_takascek unless the grid already held a code.
                    If XGrid5.X_NULA(R, "bankatahkod") = "" Then
                        If NULA(BNDT, 0, "a_takascek") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(BNDT, 0, "a_takascek")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatahkod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        End If
                    End If
                End If
                'TAHSİLE TÜM SENETLERİN MÜŞTERİ ÇEKLERİ BANKADAN AÇIĞA
                If IURID = 8 Or IURID = 23 Then
                    ' The note-collection check mirrors the cheque-collection check. It uses
                    ' bankatahskod, then falls back to the template's a_tahsilsenet, and marks
                    ' hatatahsen.
                    If XGrid5.X_NULA(R, "bankatahskod") = "" Then
                        If NULA(BNDT, 0, "a_tahsilsenet") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(BNDT, 0, "a_tahsilsenet")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(XGrid5, R, "a_banka_id"), NULA(XGrid5, R, "banka_kod"), NULA(XGrid5, R, "banka_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatahskod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        End If
                    End If
                End If
                'TEMİNATA VERİLEN MÜŞTERİ ÇEKİ
                If IURID = 9 Then
                    ' A customer cheque given as guarantee (type 9) is checked against
                    ' bankatemkod, then against the template's a_teminatcek. Errors go to
                    ' hatatahcek, the same column used for collection-cheque errors.
                    If XGrid5.X_NULA(R, "bankatemkod") = "" Then
                        If NULA(BNDT, 0, "a_teminatcek") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(BNDT, 0, "a_teminatcek")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatemkod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        End If
                    End If
                End If
                'TEMİNATA VERİLEN BANKADAN ÇIKAN SENET
                If IURID = 10 Then
                    ' A note given as guarantee (type 10) is checked against bankatemskod, then
                    ' against the template's a_teminatsenet, and marks hatatahsen.
                    If XGrid5.X_NULA(R, "bankatemskod") = "" Then
                        If NULA(BNDT, 0, "a_teminatsenet") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(BNDT, 0, "a_teminatsenet")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(XGrid5, R, "a_banka_id"), NULA(XGrid5, R, "banka_kod"), NULA(XGrid5, R, "banka_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatemskod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        End If
                    End If
                End If
                'MI AL YADA KEŞİDE İSE HAZIR DEĞERLERE BANKA HESABINI GÖNDERDİK
                If IURID = 12 Or IURID = 22 Or IURID = 34 Then
                    ' kasamkod was filled by the cash lookup earlier in this same pass for types
                    ' 12, 22 and 34. If that lookup found no cash account, the template cash code
                    ' KASA from tbl_me_kasa is used instead.
                    If XGrid5.X_NULA(R, "kasamkod") = "" Then
                        If KASA = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakasa", "X")
                            Hata_Ekle("Kasa", NULN(XGrid5, R, "a_kasa_id"), NULA(XGrid5, R, "kasa_kod"), NULA(XGrid5, R, "kasa_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(KASA) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatakasa", "X")
                                Hata_Ekle("Kasa", NULN(XGrid5, R, "a_kasa_id"), NULA(XGrid5, R, "kasa_kod"), NULA(XGrid5, R, "kasa_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "kasamkod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakasa", "X")
                            Hata_Ekle("Kasa", NULN(XGrid5, R, "a_kasa_id"), NULA(XGrid5, R, "kasa_kod"), NULA(XGrid5, R, "kasa_adi"))
                            SW = False
                        End If
                    End If
                End If
                ' Types 13, 23 and 32 need the bank's main ledger account. bankamkod comes from
                ' the earlier-bank lookup (13, 23) or from the card's own bank (32). If it is
                ' empty, the template's a_carihesap is used.
                If IURID = 13 Or IURID = 23 Or IURID = 32 Then
                    If XGrid5.X_NULA(R, "bankamkod") = "" Then
                        If NULA(BNDT, 0, "a_carihesap") = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatabanka", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        Else
                            If MuhPlnVarYok(NULA(BNDT, 0, "a_carihesap")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatabanka", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    Else
                        If MuhPlnVarYok(XGrid5.X_NULA(R, "bankamkod")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatabanka", "X")
                            Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                            SW = False
                        End If
                    End If
                End If
                'Karşlıksız
                If IURID = 14 Or IURID = 15 Or IURID = 18 Or IURID = 20 Then
                    ' Dishonoured-cheque types (14, 15, 18, 20) need the template's
                    ' a_karsiliksizcek code, and errors go to hatakarsi. Type 20 is also checked
                    ' against a_tahedlmycek below.
                    If NULA(CDT, 0, "a_karsiliksizcek") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_karsiliksizcek")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If
                'ÖNCEKİ İŞLEM TAHSİLE ATMA VEYA TEMİNATA VERME İSE MÜŞ ÇEKİ HESABI KONTROL
                If IURID = 15 Or IURID = 17 Then
                    ' For a cheque leaving collection or guarantee (types 15, 17), the account to
                    ' check depends on the previous movement. If the cheque had been sent for
                    ' collection (7), the collection-cheque code is checked; if it had been given
                    ' as guarantee (9), the guarantee-cheque code is checked. Any other previous
                    ' type skips both checks.
                    If ONCEKIURID = 7 Then
                        If XGrid5.X_NULA(R, "bankatahkod") = "" Then
                            If NULA(BNDT, 0, "a_takascek") = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            Else
                                If MuhPlnVarYok(NULA(BNDT, 0, "a_takascek")) = "" Then
                                    If SW = True Then Exit Sub
                                    SW = True
                                    XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                    Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                    SW = False
                                End If
                            End If
                        Else
                            If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatahkod")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    End If
                    ' This is the guarantee branch: bankatemkod comes first and the template's
                    ' a_teminatcek is the fallback, with errors marked in hatatahcek.
                    If ONCEKIURID = 9 Then
                        If XGrid5.X_NULA(R, "bankatemkod") = "" Then
                            If NULA(BNDT, 0, "a_teminatcek") = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            Else
                                If MuhPlnVarYok(NULA(BNDT, 0, "a_teminatcek")) = "" Then
                                    If SW = True Then Exit Sub
                                    SW = True
                                    XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                    Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                    SW = False
                                End If
                            End If
                        Else
                            If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatemkod")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahcek", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    End If
                End If

                ' A cheque with pending collection (type 20) needs the template's a_tahedlmycek
                ' code, and errors are marked in the shared hatakarsi column.
                If IURID = 20 Then
                    If NULA(CDT, 0, "a_tahedlmycek") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_tahedlmycek")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If
                'Senet Protesto,Karşlıksız
                If IURID = 24 Or IURID = 25 Or IURID = 28 Or IURID = 30 Then
                    ' Protested or dishonoured notes (types 24, 25, 28, 30) need the template's
                    ' a_protestosenet code. Types 25 and 30 each get one more check below.
                    If NULA(CDT, 0, "a_protestosenet") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_protestosenet")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If
                'SENET MÜŞTERİ CEKLERİ İÇİN
                If IURID = 25 Or IURID = 27 Then
                    ' This is the note version of the 15/17 logic. A previous movement of type 8
                    ' (sent for collection) checks the note-collection code. A previous movement
                    ' of type 10 (given as guarantee) checks the note-guarantee code.
                    If ONCEKIURID = 8 Then
                        If XGrid5.X_NULA(R, "bankatahskod") = "" Then
                            If NULA(BNDT, 0, "a_tahsilsenet") = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            Else
                                If MuhPlnVarYok(NULA(BNDT, 0, "a_tahsilsenet")) = "" Then
                                    If SW = True Then Exit Sub
                                    SW = True
                                    XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                    Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                    SW = False
                                End If
                            End If
                        Else
                            If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatahskod")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    End If
                    ' This is the guarantee branch for notes: bankatemskod comes first and the
                    ' template's a_teminatsenet is the fallback, with errors marked in hatatahsen.
                    If ONCEKIURID = 10 Then
                        If XGrid5.X_NULA(R, "bankatemskod") = "" Then
                            If NULA(BNDT, 0, "a_teminatsenet") = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            Else
                                If MuhPlnVarYok(NULA(BNDT, 0, "a_teminatsenet")) = "" Then
                                    If SW = True Then Exit Sub
                                    SW = True
                                    XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                    Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                    SW = False
                                End If
                            End If
                        Else
                            If MuhPlnVarYok(XGrid5.X_NULA(R, "bankatemskod")) = "" Then
                                If SW = True Then Exit Sub
                                SW = True
                                XGrid5.GridView1.SetRowCellValue(R, "hatatahsen", "X")
                                Hata_Ekle("Banka", NULN(DT_SERICERI, Z, "a_bankaid"), NULA(DT_SERICERI, Z, "banka_kod"), NULA(DT_SERICERI, Z, "banka_adi"))
                                SW = False
                            End If
                        End If
                    End If
                End If
                ' A note with pending collection (type 30) needs the template's a_tahedlmysen
                ' code, in addition to the protested-note check above.
                If IURID = 30 Then
                    If NULA(CDT, 0, "a_tahedlmysen") = "" Then
                        If SW = True Then Exit Sub
                        SW = True
                        XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                        Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                        SW = False
                    Else
                        If MuhPlnVarYok(NULA(CDT, 0, "a_tahedlmysen")) = "" Then
                            If SW = True Then Exit Sub
                            SW = True
                            XGrid5.GridView1.SetRowCellValue(R, "hatakarsi", "X")
                            Hata_Ekle("MUHPLN_Ç", 0, "Çek Senet Şablon", "Muhasebe Kodu")
                            SW = False
                        End If
                    End If
                End If
            Next
        Next
        ' This method never clears DT_Hata, so rows that were already in it also keep the panel
        ' visible. When the table is empty, Panel5 is hidden so that no error list from an earlier
        ' run stays on screen.
        If DT_Hata.Rows.Count <> 0 Then
            DGV_Hata.DataSource = DT_Hata
            Panel5.Visible = True
        Else
            Panel5.Visible = False
        End If
    End Sub

End Class

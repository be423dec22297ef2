' Records production movements for a production tree kept in uagacmas. The form has a list tab and
' an edit tab. Saving runs STOK_ISLE first, which writes a type 52 'C' stock document for the
' tree's linked stock and a type 51 'G' document for the non-zero XGrid1 rows, and hands both ids
' back. Button9 then stores those ids in the new uretimgc row as a_banka_id (exit) and a_kasa_id
' (entry). Deleting reads the two ids back, reverses both documents with STOK_SIL and then removes
' the uretimgc row. The list, the edit loader and the report all reach the stock lines through
' those same two columns.
Imports System.Math
Imports System.Data.SqlClient
Imports eyaz
Imports eyaz.eyazdll4
''' <summary>
''' The form's controls hold the state every handler shares: TextBox6 holds the tree code, TNsayi1
''' the quantity, XGrid1 the entry lines, G_depo and C_depo the depots, and K_ID the uretimgc id.
''' KKON.Text tells which state the edit tab is in: eyazdll4.X_YENI_KAYIT means an unsaved record
''' and X_ESKI_KAYIT a saved one.
''' </summary>
Public Class URETIM_ISLEM_KARKAS

    ''' <summary>
    ''' Doubles each single quote so the value stays inside the N'...' or '...' literal it is placed
    ''' in; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SQL_TIRNAK(ByVal Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function

    ''' <summary>
    ''' Writes the exit document and then the entry document. Each id is fetched and stored in its
    ''' ByRef argument before that document's insert, so the caller receives both ids even when an
    ''' insert fails. C_DEPO gets the exit lines and G_DEPO the entry lines. BELGE_NO goes into
    ''' a_bno with a UCF-/UGF- prefix, and ACK goes into both master descriptions. TextBox6,
    ''' TNsayi1, TbTarih1, TextBox3 and XGrid1 are read directly, so the form must hold the record
    ''' being saved.
    ''' </summary>
    Public Sub STOK_ISLE(ByRef UG_51 As Long, ByRef UC_52 As Long, ByVal G_DEPO As Long, ByVal C_DEPO As Long, ByVal BELGE_NO As String, ByVal ACK As String) 'OK
        Dim D_MIK As Double
        Dim SQLCMD As String
        Dim L_ID As Long
        Dim Okunan_experi As DataTable : Okunan_experi = New DataTable
        Dim Ntoplam#, I% : Dim Stokkonto2 As DataTable : Stokkonto2 = New DataTable
        SQLCMD = ""
        ' Looks up the name of the stock linked to the tree through uagacmas.a_cari_id. Only row 0
        ' is used, and only inside the two master descriptions.
        SQLCMD = "SELECT "
        SQLCMD = SQLCMD & " Stok.a_adi AS a_ciktistok"
        SQLCMD = SQLCMD & " FROM    " & KUL.tper & "uagacmas as uagacmas INNER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tfrm & "stok as Stok ON uagacmas.a_cari_id = Stok.a_id"
        SQLCMD = SQLCMD & " WHERE (uagacmas.a_kod = N'" & SQL_TIRNAK(TextBox6.Text) & "')"
        Stokkonto2 = eyazdll4.SQL_TABLO(SQLCMD)
        '============================================================================================
        UC_52 = eyazdll4.TSAY.MAX_FIS_SC(52, 1)
        L_ID = UC_52
        'Ambar cikis işlemi stkhmas e ekleniyor.
        SQLCMD = ""
        ' Exit master: a_kod is 'UCF-' plus the new id (id 17 gives UCF-17) and a_ambar_id is the
        ' exit depot. a_tuttop starts at 0 and is overwritten once all lines are written.
        SQLCMD = "INSERT INTO " & eyazdll4.KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SQLCMD = SQLCMD & " Select "
        SQLCMD = SQLCMD & " 'C' as a_gc,"
        SQLCMD = SQLCMD & " " & 52 & " as a_tur,"
        SQLCMD = SQLCMD & " " & L_ID & " as a_id,"
        SQLCMD = SQLCMD & " 'UCF-" & L_ID & "' as a_kod,"
        SQLCMD = SQLCMD & " 'UCF-" & SQL_TIRNAK(BELGE_NO) & "' as a_bno,"
        SQLCMD = SQLCMD & " N'" & SQL_TIRNAK(NULA(Stokkonto2, 0, "a_ciktistok")) & " Üretimi İçin Mal Sarfiyatı (" & SQL_TIRNAK(ACK) & ")' as a_ack,"
        SQLCMD = SQLCMD & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
        SQLCMD = SQLCMD & " '' as a_cari_id,"
        SQLCMD = SQLCMD & " " & C_DEPO & " as a_ambar_id,"
        SQLCMD = SQLCMD & " 0 as a_isktop,"
        SQLCMD = SQLCMD & " 0 as a_kdvtop,"
        SQLCMD = SQLCMD & " 0 as a_tuttop,"
        SQLCMD = SQLCMD & " " & KUL.KOD & " as a_cuser,"
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQLCMD = SQLCMD & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQLCMD = SQLCMD & " " & KUL.KOD & " as a_muser,"
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQLCMD = SQLCMD & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQLCMD = SQLCMD & " 0 as a_bloke,"
        SQLCMD = SQLCMD & " 0 as a_kesin;"
        ' Exit lines and their total are written only when the exit master insert succeeds;
        ' otherwise the method goes straight on to the entry document.
        If SQL_KOS(SQLCMD) = True Then
            SQLCMD = ""
            ' Same join as the name lookup, now returning the linked stock id and its a_afiyat as
            ' the unit price. Each returned row becomes one exit line.
            SQLCMD = "SELECT     stok.a_id as a_stok_id, stok.a_afiyat as a_brmfiy"
            SQLCMD = SQLCMD & " FROM " & KUL.tper & "uagacmas AS uagacmas INNER JOIN"
            SQLCMD = SQLCMD & " " & KUL.tfrm & "stok AS stok ON uagacmas.a_cari_id = stok.a_id "
            SQLCMD = SQLCMD & " WHERE uagacmas.a_kod = N'" & SQL_TIRNAK(TextBox6.Text) & "'"
            Okunan_experi = SQL_TABLO(SQLCMD)
            Ntoplam = 0
            For I = 0 To Okunan_experi.Rows.Count - 1
                ' Rows whose stock ST_KART.BUL does not find produce no line. The unit written to
                ' a_sbrm is read from ST_KART.SKART after this lookup.
                If ST_KART.BUL(NULN(Okunan_experi, I, "a_stok_id")) = True Then
                    ' The running total uses the whole production quantity times the unit price.
                    ' Quantity 5 at price 12.5 adds 62.5, the same value written as a_tutar and
                    ' a_dtut of this line.
                    Ntoplam += TNsayi1.D_Deger * NULD(Okunan_experi, I, "a_brmfiy")
                    SQLCMD = ""
                    ' Exit line: a_fattur and a_fatid repeat the document type and id, a_cari_id
                    ' is 0, every tax and discount column is 0 and a_dkur is 1.
                    SQLCMD = "INSERT INTO " & KUL.tper & "stkhdet"
                    SQLCMD = SQLCMD & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, "
                    SQLCMD = SQLCMD & " a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, "
                    SQLCMD = SQLCMD & " a_sirano, a_isk1, a_isk2, a_otv, a_otvtut,  a_perid, "
                    SQLCMD = SQLCMD & " a_did, a_dtut, a_dkur, a_indirim,  a_isk3, a_isk4, a_isk5,  a_fatfiyat,  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt,"
                    SQLCMD = SQLCMD & " a_gsisko, a_gsiskt ) "
                    SQLCMD = SQLCMD & " Select "
                    SQLCMD = SQLCMD & " 'C' as a_gc,"
                    SQLCMD = SQLCMD & " " & 52 & " as a_tur,"
                    SQLCMD = SQLCMD & " " & L_ID & " as a_id,"
                    SQLCMD = SQLCMD & " " & 52 & " as a_fattur,"
                    SQLCMD = SQLCMD & " " & L_ID & " as a_fatid,"
                    ' a_sira here counts from 0 while a_sirano counts from 1; the entry lines
                    ' below use I + 1 for both.
                    SQLCMD = SQLCMD & " " & I & " as a_sira,"
                    SQLCMD = SQLCMD & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
                    SQLCMD = SQLCMD & " 0 as a_cari_id,"
                    SQLCMD = SQLCMD & " " & NULN(Okunan_experi, I, "a_stok_id") & " as a_stok_id,"
                    SQLCMD = SQLCMD & " " & C_DEPO & " as a_ambar_id,"
                    ' The full TNsayi1 quantity is written as a_mik and, with a_sbrmcrp 1, again
                    ' as a_sbrmmik.
                    SQLCMD = SQLCMD & " " & TNsayi1.D_Deger & " as a_mik,"
                    SQLCMD = SQLCMD & " " & NULD(Okunan_experi, I, "a_brmfiy") & " as a_brmfiy,"
                    SQLCMD = SQLCMD & " 0 as a_kdv,"
                    SQLCMD = SQLCMD & " 0 as a_kdvtut,"
                    SQLCMD = SQLCMD & " 0 as a_isk,"
                    SQLCMD = SQLCMD & " 0 as a_isktut,"
                    SQLCMD = SQLCMD & " " & TNsayi1.D_Deger * NULD(Okunan_experi, I, "a_brmfiy") & " as a_tutar,"
                    SQLCMD = SQLCMD & " '' as a_ack,"
                    SQLCMD = SQLCMD & " 0 as a_bloke,"
                    SQLCMD = SQLCMD & " 0 as a_kesin,"
                    SQLCMD = SQLCMD & " " & I + 1 & " as a_sirano, 0 as a_isk1, 0 as  a_isk2, 0 as  a_otv, 0 as  a_otvtut,"
                    SQLCMD = SQLCMD & " 0 as a_perid, 0 as  a_did, " & TNsayi1.D_Deger * NULD(Okunan_experi, I, "a_brmfiy") & " as a_dtut,"
                    SQLCMD = SQLCMD & " 1 as a_dkur, 0 as a_indirim,  0 as a_isk3,  0 as a_isk4, 0 as a_isk5, 0 as a_fatfiyat, "
                    SQLCMD = SQLCMD & " '" & ST_KART.SKART.S03_birim & "' as a_sbrm, 1 as  a_sbrmcrp, " & TNsayi1.D_Deger & " as a_sbrmmik,"
                    SQLCMD = SQLCMD & " " & NULD(Okunan_experi, I, "a_brmfiy") & " as a_sbrmfiy, 0 as  a_oivy, 0 as  a_oivt, "
                    SQLCMD = SQLCMD & " 0 as a_gsisko, 0 as a_gsiskt "
                    ' BG.stok_miktar and BG.depo_stok_miktar are called with 'C+' only after the
                    ' line row is inserted. STOK_SIL later repeats the same calls with 'C-', using
                    ' the a_ambar_id and a_mik stored on each line.
                    If SQL_KOS(SQLCMD) = True Then
                        BG.stok_miktar(NULN(Okunan_experi, I, "a_stok_id"), TNsayi1.D_Deger, "C+")
                        BG.depo_stok_miktar(C_DEPO, NULN(Okunan_experi, I, "a_stok_id"), TNsayi1.D_Deger, "C+")
                    End If
                End If
            Next
            ' Stores the accumulated total as the exit master's a_tuttop, keyed by type 52 and the
            ' new id; the result of the update is not acted on.
            SQLCMD = "UPDATE " & KUL.tper & "stkhmas"
            SQLCMD = SQLCMD & " SET "
            SQLCMD = SQLCMD & " a_tuttop = " & Ntoplam & " "
            SQLCMD = SQLCMD & " WHERE "
            SQLCMD = SQLCMD & " a_tur = 52 AND "
            SQLCMD = SQLCMD & " a_id  = " & L_ID & " "
            If eyazdll4.SQL_KOS(SQLCMD) = True Then
            End If
        End If
        '============================================================================================
        UG_51 = eyazdll4.TSAY.MAX_FIS_SG(51, 1)
        L_ID = UG_51
        SQLCMD = ""
        ' Entry master for G_DEPO with a_kod 'UGF-' plus the id; the rest mirrors the exit master.
        SQLCMD = "INSERT INTO " & eyazdll4.KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SQLCMD = SQLCMD & " Select "
        SQLCMD = SQLCMD & " 'G' as a_gc,"
        SQLCMD = SQLCMD & " " & 51 & " as a_tur,"
        SQLCMD = SQLCMD & " " & L_ID & " as a_id,"
        SQLCMD = SQLCMD & " 'UGF-" & L_ID & "' as a_kod,"
        SQLCMD = SQLCMD & " 'UGF-" & SQL_TIRNAK(BELGE_NO) & "' as a_bno,"
        SQLCMD = SQLCMD & " '" & SQL_TIRNAK(NULA(Stokkonto2, 0, "a_ciktistok")) & " Üretimden Giriş (" & SQL_TIRNAK(ACK) & ")' as a_ack,"
        SQLCMD = SQLCMD & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
        SQLCMD = SQLCMD & " '' as a_cari_id,"
        SQLCMD = SQLCMD & " " & G_DEPO & " as a_ambar_id,"
        SQLCMD = SQLCMD & " 0 as a_isktop,"
        SQLCMD = SQLCMD & " 0 as a_kdvtop,"
        SQLCMD = SQLCMD & " 0 as a_tuttop,"
        SQLCMD = SQLCMD & " " & KUL.KOD & " as a_cuser,"
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQLCMD = SQLCMD & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQLCMD = SQLCMD & " " & KUL.KOD & " as a_muser,"
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQLCMD = SQLCMD & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQLCMD = SQLCMD & " 0 as a_bloke,"
        SQLCMD = SQLCMD & " 0 as a_kesin;"
        '============================================================================================

        If SQL_KOS(SQLCMD) = True Then
            Ntoplam = 0
            For I = 0 To XGrid1.Rows.Count - 1
                ' Rows with zero quantity produce no line and no stock call. Because a_sira is I +
                ' 1, skipped rows leave gaps: filled grid rows 0 and 2 give a_sira 1 and 3.
                If XGrid1.X_NULD(I, "a_miktar") <> 0 Then
                    If ST_KART.BUL(XGrid1.X_NULN(I, "a_id")) = True Then
                        ' Row value is a_miktar times a_afiyat. Four units at 2.5 add 10 to
                        ' Ntoplam, and 10 is also written as a_tutar and a_dtut.
                        Ntoplam += XGrid1.X_NULD(I, "a_miktar") * XGrid1.X_NULD(I, "a_afiyat")

                        SQLCMD = ""
                        ' Entry line with the same fixed zero columns as the exit lines, but in
                        ' G_DEPO with the grid row's own quantity and price.
                        SQLCMD = "INSERT INTO " & eyazdll4.KUL.tper & "stkhdet"
                        SQLCMD = SQLCMD & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, "
                        SQLCMD = SQLCMD & " a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin,"
                        SQLCMD = SQLCMD & " a_sirano, a_isk1, a_isk2, a_otv, a_otvtut,  a_perid, "
                        SQLCMD = SQLCMD & " a_did, a_dtut, a_dkur, a_indirim,  a_isk3, a_isk4, a_isk5,  a_fatfiyat,  a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy, a_oivy, a_oivt,"
                        SQLCMD = SQLCMD & " a_gsisko, a_gsiskt)"
                        SQLCMD = SQLCMD & " Select "
                        SQLCMD = SQLCMD & " 'G' as a_gc,"
                        SQLCMD = SQLCMD & " " & 51 & " as a_tur,"
                        SQLCMD = SQLCMD & " " & L_ID & " as a_id,"
                        SQLCMD = SQLCMD & " " & 51 & " as a_fattur,"
                        SQLCMD = SQLCMD & " " & L_ID & " as a_fatid,"
                        SQLCMD = SQLCMD & " " & I + 1 & " as a_sira,"
                        SQLCMD = SQLCMD & " N'" & TbTarih1.TarihUk & "' as a_tarih,"
                        SQLCMD = SQLCMD & " 0 as a_cari_id,"
                        SQLCMD = SQLCMD & " " & XGrid1.X_NULN(I, "a_id") & " as a_stok_id,"
                        SQLCMD = SQLCMD & " " & G_DEPO & " as a_ambar_id,"
                        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(I, "a_miktar") & " as a_mik,"
                        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(I, "a_afiyat") & " as a_brmfiy,"
                        SQLCMD = SQLCMD & " 0 as a_kdv,"
                        SQLCMD = SQLCMD & " 0 as a_kdvtut,"
                        SQLCMD = SQLCMD & " 0 as a_isk,"
                        SQLCMD = SQLCMD & " 0 as a_isktut,"
                        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(I, "a_miktar") * XGrid1.X_NULD(I, "a_afiyat") & " as a_tutar,"
                        ' Every entry line gets the text of TextBox3 as its a_ack.
                        SQLCMD = SQLCMD & " N'" & SQL_TIRNAK(TextBox3.Text) & "' as a_ack,"
                        SQLCMD = SQLCMD & " 0 as a_bloke,"
                        SQLCMD = SQLCMD & " 0 as a_kesin,"
                        SQLCMD = SQLCMD & " " & I + 1 & " as a_sirano, 0 as a_isk1, 0 as  a_isk2, 0 as  a_otv, 0 as  a_otvtut,"
                        SQLCMD = SQLCMD & " 0 as a_perid, 0 as  a_did, " & XGrid1.X_NULD(I, "a_miktar") * XGrid1.X_NULD(I, "a_afiyat") & " as a_dtut,"
                        SQLCMD = SQLCMD & " 1 as a_dkur, 0 as a_indirim,  0 as a_isk3,  0 as a_isk4, 0 as a_isk5, 0 as a_fatfiyat, "
                        SQLCMD = SQLCMD & " '" & ST_KART.SKART.S03_birim & "' as a_sbrm, 1 as  a_sbrmcrp, " & XGrid1.X_NULD(I, "a_miktar") & " as a_sbrmmik,"
                        SQLCMD = SQLCMD & " " & XGrid1.X_NULD(I, "a_afiyat") & " as a_sbrmfiy, 0 as  a_oivy, 0 as  a_oivt, "
                        SQLCMD = SQLCMD & " 0 as a_gsisko, 0 as a_gsiskt"
                        If SQL_KOS(SQLCMD) = True Then
                            ' The 'G+' calls on the entry depot are matched by 'G-' calls in
                            ' STOK_SIL.
                            BG.stok_miktar(XGrid1.X_NULN(I, "a_id"), XGrid1.X_NULD(I, "a_miktar"), "G+")
                            BG.depo_stok_miktar(G_DEPO, XGrid1.X_NULN(I, "a_id"), XGrid1.X_NULD(I, "a_miktar"), "G+")
                        End If
                    End If
                End If
            Next
            ' Same total update as for the exit master, now keyed by type 51.
            SQLCMD = "UPDATE " & KUL.tper & "stkhmas"
            SQLCMD = SQLCMD & " SET "
            SQLCMD = SQLCMD & " a_tuttop = " & Ntoplam & " "
            SQLCMD = SQLCMD & " WHERE "
            SQLCMD = SQLCMD & " a_tur = 51 AND "
            SQLCMD = SQLCMD & " a_id  = " & L_ID & " "
            If eyazdll4.SQL_KOS(SQLCMD) = True Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Undoes both documents written by STOK_ISLE. For each document, the detail rows are read
    ''' first because the stock calls need their stored stock id, depot and a_mik; only then are the
    ''' details and the master deleted. Delete results are not checked. An id with no rows makes no
    ''' stock calls and deletes nothing.
    ''' </summary>
    Public Sub STOK_SIL(ByVal UG_51 As Long, ByVal UC_52 As Long)  'OK

        Dim SQLCMD, XESKI_ACK As String : SQLCMD = ""
        Dim eskitablo As DataTable : eskitablo = New DataTable
        Dim I As Long : I = 0
        Dim OkunanI As DataTable : OkunanI = New DataTable
        SQLCMD = ""
        ' a_gc is part of the key, so only the 'G' side of type 51 with this id is read and later
        ' deleted.
        SQLCMD = "SELECT a_tur, a_id, a_stok_id, a_mik, a_sira, a_ambar_id"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkhdet "
        SQLCMD = SQLCMD & " WHERE a_gc = N'G' and a_tur = 51 AND a_id = " & UG_51 & ""
        OkunanI = eyazdll4.SQL_TABLO(SQLCMD, "T")
        'Depo miktarı düzeltiliyor
        For I = 0 To OkunanI.Rows.Count - 1
            ' Uses the depot saved on each line rather than the current G_depo selection, so the
            ' reversal matches what was written even if the combo has changed since.
            BG.stok_miktar(NULN(OkunanI, I, "a_stok_id"), NULD(OkunanI, I, "a_mik"), "G-")
            BG.depo_stok_miktar(NULN(OkunanI, I, "a_ambar_id"), NULN(OkunanI, I, "a_stok_id"), NULD(OkunanI, I, "a_mik"), "G-")
        Next
        'Ambar hareket tablosundan siliniyor
        SQLCMD = ""
        ' Details are deleted before the master, both with the same a_gc/a_tur/a_id key as the
        ' read above.
        SQLCMD = "DELETE FROM " & KUL.tper & "stkhdet"
        SQLCMD = SQLCMD & " WHERE a_gc = N'G' and a_tur = 51 AND a_id = " & UG_51 & ""

        eyazdll4.SQL_KOS(SQLCMD)

        'Master tablosundan siliniyor
        SQLCMD = ""
        SQLCMD = "DELETE FROM " & KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " WHERE a_gc = N'G' and  a_tur = 51 AND a_id = " & UG_51 & ""
        eyazdll4.SQL_KOS(SQLCMD)

        '__________________________________________________________________________________________________

        SQLCMD = ""
        ' Same three steps for the exit document, using 'C-' for the stock calls.
        SQLCMD = "SELECT a_tur, a_id, a_stok_id, a_mik, a_sira, a_ambar_id"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkhdet "
        SQLCMD = SQLCMD & " WHERE a_gc = N'C' and a_tur = 52 AND a_id = " & UC_52 & ""
        OkunanI = eyazdll4.SQL_TABLO(SQLCMD, "T")
        'Depo miktarı düzeltiliyor
        For I = 0 To OkunanI.Rows.Count - 1
            BG.stok_miktar(NULN(OkunanI, I, "a_stok_id"), NULD(OkunanI, I, "a_mik"), "C-")
            BG.depo_stok_miktar(NULN(OkunanI, I, "a_ambar_id"), NULN(OkunanI, I, "a_stok_id"), NULD(OkunanI, I, "a_mik"), "C-")
        Next
        'Ambar hareket tablosundan siliniyor
        SQLCMD = ""
        SQLCMD = "DELETE FROM " & KUL.tper & "stkhdet"
        SQLCMD = SQLCMD & " WHERE a_gc = N'C' and a_tur = 52 AND a_id = " & UC_52 & ""
        eyazdll4.SQL_KOS(SQLCMD)

        'Master tablosundan siliniyor
        SQLCMD = ""
        SQLCMD = "DELETE FROM " & KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " WHERE a_gc = N'C' and  a_tur = 52 AND a_id = " & UC_52 & ""
        eyazdll4.SQL_KOS(SQLCMD)

    End Sub
    ''' <summary>
    ''' Returns the stkhmas a_kod for a type and id, taken from row 0 through NULA. Type 52 with id
    ''' 17 gives UCF-17 for a document written by STOK_ISLE.
    ''' </summary>
    Function ID_TO_KOD(ByVal TUR As Long, ByVal ID As Long) As String
        Dim SQLCMD, sonuc As String : sonuc = "" : SQLCMD = ""
        Dim eskitablo As DataTable : eskitablo = New DataTable
        SQLCMD = "SELECT     a_tur, a_id, a_kod"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "stkhmas"
        SQLCMD = SQLCMD & " WHERE (a_tur = " & TUR & ") AND (a_id = " & ID & ")"
        eskitablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
        Return NULA(eskitablo, 0, "a_kod")
    End Function
    ''' <summary>
    ''' Fills the given combo from the maxid rows whose a_tur is URETGC, sorted by a_adi, with a_id
    ''' as the value. Button2, Button9, Button10 and Button13 read that value as the uretimgc a_tur.
    ''' </summary>
    Public Sub tur_doldur(ByRef cb As ComboBox)


        Dim sqlcmd As String : sqlcmd = ""
        Dim SQL_Tablo As DataTable : SQL_Tablo = New DataTable

        sqlcmd = "Select a_gc, a_id, a_kod, a_adi"
        sqlcmd = sqlcmd & " From " & KUL.tper & "maxid"
        sqlcmd = sqlcmd & " Where  a_tur = N'URETGC'"

        sqlcmd = sqlcmd & " Order By a_adi"
        SQL_Tablo = eyazdll4.SQL_TABLO(sqlcmd, "T")
        LCD_doldur(SQL_Tablo, "a_id", "a_adi", cb)

    End Sub
    ''' <summary>
    ''' Runs the same depot query twice so G_depo and C_depo get separate DataTables. Bound to one
    ''' shared table they would share a currency manager, and choosing a depot in one combo would
    ''' move the other.
    ''' </summary>
    Public Sub depo_doldur()
        Dim sqlcmd As String : sqlcmd = ""
        Dim SQL_Tablo, SQL_Tablo2 As DataTable : SQL_Tablo = New DataTable : SQL_Tablo2 = New DataTable
        Dim sayi7 As Long : sayi7 = 0
        sqlcmd = ""
        sqlcmd = "SELECT a_id, a_adi"
        sqlcmd = sqlcmd & " FROM " & KUL.tfrm & "ambar"
        sqlcmd = sqlcmd & " ORDER BY a_adi"
        SQL_Tablo = eyazdll4.SQL_TABLO(sqlcmd, "T")
        SQL_Tablo2 = eyazdll4.SQL_TABLO(sqlcmd, "T")
        ' DisplayMember and ValueMember are set before DataSource, so the combos show a_adi and
        ' return a_id from the first binding.
        G_depo.DisplayMember = "a_adi"
        G_depo.ValueMember = "a_id"
        C_depo.DisplayMember = "a_adi"
        C_depo.ValueMember = "a_id"
        C_depo.DataSource = SQL_Tablo2
        G_depo.DataSource = SQL_Tablo
    End Sub
    ''' <summary>
    ''' Opens the A_YARDIM picker on AGAC_Y for the list filter. When a code is chosen, TextBox3
    ''' gets the code (with the id in Tag) and Label6 the name; otherwise they keep their values.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim cb As New A_YARDIM
        cb.URETIM_TUR = 2
        cb.YUKLE("AGAC_Y")
        cb.ShowDialog()
        If cb.KOD <> "" Then
            TextBox3.Tag = cb.ID
            TextBox3.Text = cb.KOD
            Label6.Text = cb.ADI
        End If
        cb.Dispose()
        TextBox3.Focus()

    End Sub

    ''' <summary>
    ''' Fills the list grid from uretimgc joined to uagacmas, with the join condition written in the
    ''' WHERE clause. Both date boxes must be filled, which the mask text '__.__.____' shows they
    ''' are not.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim sqlcmd As String
        Dim SQL_Tablo_5 As DataSet : SQL_Tablo_5 = New DataSet
        Dim Okunan1 As DataTable : Okunan1 = New DataTable

        If Tb_T1.TextBox1.Text = "__.__.____" Then
            eyazdll4.MKUTU("Tarih Hatalı.")
            Me.Tb_T1.Focus()
            Exit Sub
        End If
        If Tb_T2.TextBox1.Text = "__.__.____" Then
            eyazdll4.MKUTU("Tarih Hatalı.")
            Me.Tb_T2.Focus()
            Exit Sub
        End If
        ' Turns the filter code in TextBox3 into its uagacmas id. When the lookup gives no number,
        ' Val yields 0 and the a_cari_id filter is left out.
        Dim ML_CARI_AKT As Long : ML_CARI_AKT = Val(eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_id", TextBox3.Text))
        ' ComboBox3's value is the maxid a_id bound by tur_doldur and filters uretimgc.a_tur.
        Dim Tur_ As Long : Tur_ = Val(Trim(ComboBox3.SelectedValue.ToString))

        sqlcmd = "SELECT " & KUL.tper & "uretimgc.a_id"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_tarih"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_islemno"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_belgeno"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uagacmas.a_kod"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uagacmas.a_sipadi"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_ack"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_mebla"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_cari_id"
        sqlcmd = sqlcmd & " , " & KUL.tper & "uretimgc.a_tur"
        sqlcmd = sqlcmd & " FROM " & KUL.tper & "uretimgc, " & KUL.tper & "uagacmas"

        sqlcmd = sqlcmd & " WHERE "
        ' Only rows with a_personel_id 2 are listed. That is the value Button7 and Button4 put
        ' into Label18.Tag and Button9 stores as a_personel_id.
        sqlcmd = sqlcmd & " " & KUL.tper & "uretimgc.a_tur= " & Tur_ & " AND " & KUL.tper & "uretimgc.a_personel_id IN(2) AND"

        ' Each optional filter ends with AND, so the join condition and the date range can always
        ' follow, whichever filters are present.
        If ML_CARI_AKT <> 0 Then sqlcmd = sqlcmd & " " & KUL.tper & "uretimgc.a_cari_id=" & ML_CARI_AKT & " AND "
        If Trim(TextBox3.Text) <> "" Then sqlcmd = sqlcmd & " " & KUL.tper & "uagacmas.a_kod=N'" & SQL_TIRNAK(TextBox3.Text) & "' AND "
        If Trim(TextBox4.Text) <> "" Then sqlcmd = sqlcmd & " " & KUL.tper & "uretimgc.a_islemno=N'" & SQL_TIRNAK(TextBox4.Text) & "' AND "

        sqlcmd = sqlcmd & " " & KUL.tper & "uretimgc.a_ref_id=" & KUL.tper & "uagacmas.a_id AND "
        ' BETWEEN bounds a_tarih inclusively with the TarihUk text of both date boxes.
        sqlcmd = sqlcmd & " " & KUL.tper & "uretimgc.a_tarih Between  N'" & Tb_T1.TarihUk & "'  And  N'" & Tb_T2.TarihUk & "' "

        FARE(Me, 1)
        Okunan1 = eyazdll4.SQL_TABLO(sqlcmd, KUL.tper & "uretimgc")
        DGV1.DataSource = Okunan1
        FARE(Me, 0)
        toplam_bul()

        ' Heading combines the filter tree name with the chosen type text.
        Label45.Text = Label6.Text + "  " + ComboBox3.Text

        DGV1.Focus()
    End Sub
    Public Sub toplam_bul()

    End Sub

    ''' <summary>
    ''' Calls genel.U_YONET.CIKART with the same title that Button6 passes before disposing the
    ''' form.
    ''' </summary>
    Private Sub URETIM_ISLEM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        genel.U_YONET.CIKART("Üretim Kayıt İşlemleri")
    End Sub

    ''' <summary>
    ''' depo_doldur must bind the depot tables before SelectedIndex 0 is set, and the XGrid1 columns
    ''' are declared before any table is bound to the grid. The date filters come from
    ''' TARIH_FILTE_OKU keyed by Me.Name, the same name the F3 handlers give A_FTARIH.
    ''' </summary>
    Private Sub URETIM_ISLEM_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Location = New Point(0, 0)

        Tb_T1.TextBox1.Text = eyazdll4.TARIH_FILTE_OKU(1, Me.Name)
        Tb_T2.TextBox1.Text = eyazdll4.TARIH_FILTE_OKU(2, Me.Name)

        ' Both type combos first get a single dictionary entry and index 0; tur_doldur fills them
        ' from maxid further down.
        ComboBox3.Items.Clear()
        ComboBox3.Items.Add(eyazdll4.Sozlukde_Bul("Üretim Emirleri", eyazdll4.L_LISAN))
        ComboBox3.SelectedIndex = 0

        ComboBox4.Items.Clear()
        ComboBox4.Items.Add(eyazdll4.Sozlukde_Bul("Üretim Emirleri", eyazdll4.L_LISAN))
        ComboBox4.SelectedIndex = 0

        depo_doldur()

        G_depo.SelectedIndex = 0
        C_depo.SelectedIndex = 0
        Dim Fonk As New Font("Arial", 8, FontStyle.Bold)
        Dim IKL As New IZGARA2
        'Kolon tipleri=("T") Text   ,("C")  CheckBox,("B")Button,("I")Image
        'colname=("HT") Text
        'colname=("H") Numeric hücre salt okunur
        'colname=("HM") Numeric hücre salt okunur degil
        DGV1.X_Kolon_Ekle("T", 0, "İşlem Id", "a_id", 0, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 1, "Tarih", "a_tarih", 100, 20, , "dd.MM.yyyy", , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 2, "İşlem Nosu", "a_islemno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 3, "Belge Nosu", "a_belgeno", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 4, "Ağaç Kodu", "a_kod", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 5, "Ağaç Adı", "a_sipadi", 150, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 6, "Açıklaması", "a_ack", 20, 200, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        ' Adet shows a_mebla, the quantity Button9 saves from TNsayi1.
        DGV1.X_Kolon_Ekle("T", 7, "Adet", "a_mebla", 100, 20, "0", "##,##0.#0######", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 8, "Stok Id", "a_cari_id", 0, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Kolon_Ekle("T", 9, "Evrak Türü", "a_tur", 100, 20, , , , True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Fonk)
        DGV1.X_Tasarim_Yukle()


        ' XGrid1 holds the entry lines. a_id is the stock id that TextBox11 and STOK_ISLE match
        ' on, a_miktar is the editable HM column whose sum must equal TNsayi1, and a_afiyat is the
        ' unit price used for line totals.
        XGrid1.X_Kolon_Ekle("T", 1, "ID", "a_id", 0, 10, , , , True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Kodu", "a_kod", 100, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 200, 10, , , , True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 3, "Üretim Miktarı", "a_miktar", 100, 10, , "##,###.#0######", , False, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Kolon_Ekle("HM", 4, "Brm Fiyat", "a_afiyat", 0, 10, , , , True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fonk)
        XGrid1.X_Tasarim_Yukle()
        XGrid1.Renk_Tayfi = False
        XGrid1.MenuItem28.Enabled = False
        XGrid1.Filtre_Kapat()


        Dim sqlcmd As String : sqlcmd = ""
        Dim SQL_Tablo As DataTable : SQL_Tablo = New DataTable

        sqlcmd = ""
        sqlcmd = "SELECT a_id,a_adi"
        sqlcmd = sqlcmd & " FROM " & KUL.tfrm & "personel"
        sqlcmd = sqlcmd & " WHERE a_statu=N'" & eyazdll4.Sozlukde_Bul("Aktif", eyazdll4.L_LISAN) & "'"
        SQL_Tablo = eyazdll4.SQL_TABLO(sqlcmd, "T")
        ' Adds an empty entry with id 0 so that no person can be chosen; SelectedValue 0 picks it,
        ' and Button9 then stores 0 in a_per_id.
        SQL_Tablo.Rows.Add(0, "")
        CB_Personel.Items.Clear()
        CB_Personel.ValueMember = "a_id"
        CB_Personel.DisplayMember = "a_adi"
        CB_Personel.DataSource = SQL_Tablo
        CB_Personel.SelectedValue = 0

        tur_doldur(ComboBox3)

        tur_doldur(ComboBox4)

        eyazdll4.Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>
    ''' Starts a new record on the edit tab. Yenile is called with "Button3", so it clears without
    ''' asking; only the "Button11" caller is asked to confirm.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        KKON.Text = eyazdll4.X_YENI_KAYIT
        KKON.ForeColor = Color.Green
        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        Yenile("Button3")
        TextBox6.Enabled = True
        TextBox7.Enabled = True
        Button7.Enabled = True
        Button10.Enabled = True
        Button9.Enabled = True
        ComboBox4.Enabled = True
        ComboBox4.Focus()

    End Sub

    ''' <summary>
    ''' Returns to the list. It remembers the current row index (0 when there is none), reloads
    ''' through Button2_Click, then tries to reselect that index in the a_belgeno column; if the
    ''' reloaded list is shorter, the error is ignored.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Dim sirno As Integer : sirno = 0
        Try
            'DataGridView ve IZGARA1 KOMUTLARI
            sirno = DGV1.CurrentCell.RowIndex
        Catch ex As Exception
            sirno = 0
        End Try

        Button2_Click(sender, e)

        Try
            DGV1.CurrentCell = DGV1.Item("a_belgeno", sirno)
            DGV1.Focus()

        Catch ex As Exception

        End Try
        TabControl1.SelectedTab = TabControl1.TabPages(0)
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        DGV1.Focus()


    End Sub

    ''' <summary>
    ''' Saves the edit tab. In new-record state it checks the depots, date, operation number, tree,
    ''' quantity and grid sum, and rejects an a_islemno already used for the type. It then writes
    ''' the stock documents and after them the uretimgc header. In saved state only header fields
    ''' are updated and the stock documents stay untouched.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click 'OK

        Dim SQLCMD As String : SQLCMD = ""
        Dim Eskitablo As DataTable : Eskitablo = New DataTable
        Dim L_SNO As String
        Dim L_G_DEPO, L_C_DEPO As Long
        ' Val of a missing selection gives 0, which the following check rejects.
        L_G_DEPO = Val(G_depo.SelectedValue)
        L_C_DEPO = Val(C_depo.SelectedValue)
        If L_C_DEPO = 0 Or L_G_DEPO = 0 Then
            eyazdll4.MKUTU("Depo seçimi yapılmadan işleme devam edilemez.")
            Exit Sub
        End If

        ' L_KDID is the maxid a_gc of the chosen type and becomes the header's a_gc.
        Dim L_TABID As Long : L_TABID = Val(Trim(ComboBox4.SelectedValue.ToString))
        Dim L_KDID As String : L_KDID = Trim(eyazdll4.VT_BILGI(KUL.tper & "maxid", "a_id", "a_gc", L_TABID))
        If TbTarih1.TextBox1.Text = "__.__.____" Then
            eyazdll4.MKUTU("Tarih Hatalı.")
            Me.TbTarih1.Focus()
            Exit Sub
        End If
        If Trim(Me.TextBox7.Text) = "" Then
            eyazdll4.SORU("Uyarı", "Üretim işlem numarası boş olamaz.")
            Me.TextBox7.Focus()

            Exit Sub
        End If
        ' Label13 holds the tree name set by the picker or by TextBox6_LostFocus; an empty label
        ' means no tree was resolved.
        If Trim(Label13.Text) = "" Then
            eyazdll4.SORU("Uyarı", "Üretim Ağacı hatalı")
            TextBox6.Focus()
            Exit Sub
        End If
        If TNsayi1.D_Deger = 0 Then
            eyazdll4.SORU("Uyarı", "Miktar sıfır olamaz. ")
            TNsayi1.Focus()
            Exit Sub
        End If
        ' Second check by id: a name in Label13 is not enough if the code in TextBox6 does not
        ' resolve to a uagacmas id.
        Dim L_AGACID As Long : L_AGACID = Val(Trim(eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_id", TextBox6.Text)))
        Dim L_TURID As Long : L_TURID = Val(Trim(ComboBox4.SelectedValue.ToString))
        If L_AGACID = 0 Then
            eyazdll4.SORU("Uyarı", "Hatalı Üretim Ağacı kodu")
            Exit Sub
        End If
        Dim I, Miktar As Integer
        Dim L_UMIK#
        ' Sums every grid quantity, zero rows included. The sum must equal TNsayi1 after both pass
        ' through eyazdll4.kurus with 3. Quantity 10 with rows 4 and 6 passes, while rows 4 and 5
        ' stop the save.
        For I = 0 To XGrid1.Rows.Count - 1
            L_UMIK = L_UMIK + XGrid1.X_NULD(I, "a_miktar")
        Next
        If eyazdll4.kurus(TNsayi1.D_Deger, 3) <> eyazdll4.kurus(L_UMIK, 3) Then
            eyazdll4.SORU("Uyarı", "Üretim Miktarları Uyumsuz. ")
            TNsayi1.Focus()
            Exit Sub
        End If
        If Me.KKON.Text = eyazdll4.X_YENI_KAYIT Then
            SQLCMD = "SELECT a_tur, a_islemno"
            SQLCMD = SQLCMD & " FROM " & KUL.tper & "uretimgc"
            ' Duplicate check on the operation number within the chosen type; any existing row
            ' stops the save.
            SQLCMD = SQLCMD & " WHERE a_tur=" & L_TURID & " AND a_islemno=N'" & SQL_TIRNAK(TextBox7.Text) & "';"
            Eskitablo = eyazdll4.SQL_TABLO(SQLCMD, "t")
            If Eskitablo.Rows.Count <> 0 Then
                eyazdll4.SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış")
                Exit Sub
            End If

            Dim L_G_ID As Long = 0 : Dim L_C_ID As Long = 0

            ' STOK_ISLE must run before the header insert because it returns the two document ids
            ' the header stores.
            STOK_ISLE(L_G_ID, L_C_ID, L_G_DEPO, L_C_DEPO, TextBox8.Text, TextBox9.Text)
            ' Header id comes from MAX_FIS_URETGC with 1; Button10 calls it with 0 to propose an
            ' operation number.
            K_ID.Text = eyazdll4.TSAY.MAX_FIS_URETGC(Val(Trim(ComboBox4.SelectedValue.ToString)), 1)
            SQLCMD = ""
            SQLCMD = "INSERT INTO " & KUL.tper & "uretimgc ( a_tur, a_id, a_gc, a_cari_id, a_kasa_id, a_banka_id, a_islemno, "
            SQLCMD = SQLCMD & " a_belgeno, a_personel_id, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_per_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime )"
            SQLCMD = SQLCMD & " SELECT "
            SQLCMD = SQLCMD & " " & L_TABID & " AS a_tur, "
            SQLCMD = SQLCMD & " " & K_ID.Text & " AS a_id, "
            SQLCMD = SQLCMD & " N'" & L_KDID & "' AS a_gc, "
            SQLCMD = SQLCMD & " " & L_AGACID & " AS a_cari_id, "
            ' a_kasa_id keeps the entry (type 51) document id and a_banka_id the exit (type 52)
            ' one. Button4, Button12 and Button13 rely on this mapping.
            SQLCMD = SQLCMD & " " & L_G_ID & " AS a_kasa_id, "
            SQLCMD = SQLCMD & " " & L_C_ID & " AS a_banka_id, "
            SQLCMD = SQLCMD & " N'" & SQL_TIRNAK(TextBox7.Text) & "' AS a_islemno, "
            SQLCMD = SQLCMD & " N'" & SQL_TIRNAK(TextBox8.Text) & "' AS a_belgeno, "
            ' Label18.Tag is stored as a_personel_id; the list in Button2 shows only value 2.
            SQLCMD = SQLCMD & " " & Val(Label18.Tag) & " AS a_personel_id,"
            SQLCMD = SQLCMD & "  " & L_AGACID & "  AS a_ref_id, "
            SQLCMD = SQLCMD & " N'" & TbTarih1.TarihUk & "' AS a_tarih, "
            SQLCMD = SQLCMD & " N'" & SQL_TIRNAK(TextBox9.Text) & "' AS a_ack, "
            SQLCMD = SQLCMD & " " & TNsayi1.D_Deger & " AS a_mebla, "
            SQLCMD = SQLCMD & " 'URETIM' AS a_yer, "
            SQLCMD = SQLCMD & " " & 0 & " AS a_yerid, "
            SQLCMD = SQLCMD & " " & Val(CB_Personel.SelectedValue) & " AS a_per_id,"
            SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_cuser, "
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString).ToString & "' AS a_cdate, "
            SQLCMD = SQLCMD & " N'" & DateTime.Now.ToShortTimeString & "' AS a_ctime, "
            SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_muser, "
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString).ToString & "' AS a_mdate, "
            SQLCMD = SQLCMD & " N'" & DateTime.Now.ToShortTimeString & "' AS a_mtime;"

            ' If the header cannot be written, both stock documents are removed again with
            ' STOK_SIL, so no stock movement remains without its header.
            If eyazdll4.SQL_KOS(SQLCMD) = False Then
                STOK_SIL(L_G_ID, L_C_ID)
                eyazdll4.MKUTU("Üretim kaydı yapılamadı.")
                Exit Sub
            End If
            ' After saving, the record is locked: tree, operation number, quantity, lookup and
            ' save controls stay disabled until Yenile or Button3 re-enables them.
            KKON.Text = eyazdll4.X_ESKI_KAYIT
            KKON.ForeColor = Color.Red

            TextBox6.Enabled = False
            TextBox7.Enabled = False
            Button7.Enabled = False
            TNsayi1.Enabled = False
            Button9.Enabled = False
            Button10.Enabled = False
            ComboBox4.Enabled = False
            TextBox8.Focus()
            ' With CheckBox1 ticked, the form is cleared for the next record through
            ' Button11_Click. KKON has just been set to the saved state, so Yenile clears without
            ' asking.
            If CheckBox1.Checked = True Then
                Button11_Click(sender, e)
            End If
        Else
            ' Edit path: the duplicate check leaves out the record's own a_id.
            SQLCMD = "SELECT a_cari_id, a_id, a_islemno"
            SQLCMD = SQLCMD & " FROM " & KUL.tper & "uretimgc"
            SQLCMD = SQLCMD & " WHERE a_tur=" & L_TURID & " AND a_islemno=N'" & SQL_TIRNAK(TextBox7.Text) & "' and a_id <> " & K_ID.Text & ";"
            Eskitablo = eyazdll4.SQL_TABLO(SQLCMD, "t")
            If Eskitablo.Rows.Count <> 0 Then
                eyazdll4.SORU("Uyarı", "Bu belge nosu başka bir evrakta kullanılmış")
                Exit Sub
            End If


            SQLCMD = ""
            ' Changes only number, document no, date, description, person and modification fields;
            ' tree, quantity, depots and lines are not rewritten here.
            SQLCMD = SQLCMD + " UPDATE   " & KUL.tper & "uretimgc SET "
            SQLCMD = SQLCMD + " a_islemno = N'" & SQL_TIRNAK(TextBox7.Text) & "', "
            SQLCMD = SQLCMD + " a_belgeno = N'" & SQL_TIRNAK(TextBox8.Text) & "', "
            SQLCMD = SQLCMD + " a_tarih   = N'" & TbTarih1.TarihUk & "', "
            SQLCMD = SQLCMD + " a_ack     = N'" & SQL_TIRNAK(TextBox9.Text) & "', "
            SQLCMD = SQLCMD + " a_per_id  =   " & Val(CB_Personel.SelectedValue) & ","
            SQLCMD = SQLCMD + " a_muser   = N'" & KUL.KOD & "', "
            SQLCMD = SQLCMD + " a_mdate   = N'" & TTAR.TR2UK(DateTime.Now.ToShortDateString).ToString & "', "
            SQLCMD = SQLCMD + " a_mtime   = N'" & DateTime.Now.ToShortTimeString & "'"
            SQLCMD = SQLCMD + " WHERE a_tur=" & L_TURID & " AND a_id=" & Val(K_ID.Text) & ";"
            eyazdll4.SQL_KOS(SQLCMD)
            If CheckBox1.Checked = True Then
                Button11_Click(sender, e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected list row in the edit tab. a_id and a_tur come from the current grid row;
    ''' with no current cell the access throws and the user is warned. Depots are read back from the
    ''' saved stock lines and the grid from the entry lines, and the record is then locked as after
    ''' a save.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim SQLCMD As String : SQLCMD = "" : Dim Tablo1, Stokkonto As DataTable : Tablo1 = New DataTable : Stokkonto = New DataTable
        Dim sirno As Integer : sirno = 0
        Dim Okunan_bnosu, AGAC_MID As Long
        Try
            K_ID.Text = NULA(DGV1, DGV1.CurrentCell.RowIndex, "a_id")
            Okunan_bnosu = eyazdll4.NULN(DGV1, DGV1.CurrentCell.RowIndex, "a_tur")
        Catch ex As Exception
            eyazdll4.SORU("Uyarı", "İncelenmek istenilen kayıt seçilmemiş")
            Exit Sub
        End Try
        SQLCMD = ""
        SQLCMD = "SELECT  a_tur, a_id, a_gc, a_cari_id, a_id, a_kasa_id, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, "
        SQLCMD = SQLCMD + " a_per_id, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
        SQLCMD = SQLCMD & " , a_planid "
        SQLCMD = SQLCMD + " FROM " & KUL.tper & "uretimgc "
        SQLCMD = SQLCMD + " WHERE a_tur=" & Okunan_bnosu & " AND a_id=" & Val(K_ID.Text) & ";"
        Tablo1 = eyazdll4.SQL_TABLO(SQLCMD, "t")
        If Tablo1.Rows.Count <> 0 Then
            ' a_ref_id holds the uagacmas id, used below to recover the tree code and name.
            AGAC_MID = NULA(Tablo1, 0, "a_ref_id")
            TextBox7.Text = Trim(NULA(Tablo1, 0, "a_islemno"))
            TextBox8.Text = Trim(NULA(Tablo1, 0, "a_belgeno"))
            TextBox9.Text = Trim(NULA(Tablo1, 0, "a_ack"))
            TbTarih1.TextBox1.Text = TTAR.KTAR(Trim(NULA(Tablo1, 0, "a_tarih")))
            TNsayi1.TextBox1.Text = NULD(Tablo1, 0, "a_mebla")
            TNsayi1.TextBox1.Tag = NULD(Tablo1, 0, "a_mebla")
            K_ID.Text = Trim(NULA(Tablo1, 0, "a_id"))
            ' a_planid is kept in L_PLNID; Button13 refuses to delete while it is not 0.
            L_PLNID.Text = NULN(Tablo1, 0, "a_planid")
            ComboBox4.Text = eyazdll4.VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(Tablo1, 0, "a_tur"))
            ComboBox4.Tag = ComboBox4.Text
            TextBox6.Text = eyazdll4.VT_BILGI_D(KUL.tper & "uagacmas", "a_id", "a_kod", AGAC_MID)
            TextBox6.Tag = TextBox6.Text
            Label13.Text = eyazdll4.VT_BILGI_D(KUL.tper & "uagacmas", "a_id", "a_sipadi", AGAC_MID)
            ' Sets the same Karkas label and Tag 2 that Button7 sets.
            Label18.Text = eyazdll4.Sozlukde_Bul("Karkas", eyazdll4.L_LISAN)
            Label18.Tag = 2
            SQLCMD = "SELECT a_gc, a_tur, a_id, a_ambar_id"
            SQLCMD = SQLCMD + " FROM " & KUL.tper & "stkhdet"
            ' Entry depot is taken from the first stkhdet row of the type 51 document in
            ' a_kasa_id; the exit depot below comes from the type 52 document in a_banka_id.
            SQLCMD = SQLCMD + " WHERE (a_tur = 51) AND (a_gc = N'G') AND (a_id = " & NULN(Tablo1, 0, "a_kasa_id") & ")"
            Stokkonto = eyazdll4.SQL_TABLO(SQLCMD, "t")
            G_depo.SelectedValue = NULN(Stokkonto, 0, "a_ambar_id")
            SQLCMD = "SELECT a_gc, a_tur, a_id, a_ambar_id"
            SQLCMD = SQLCMD + " FROM " & KUL.tper & "stkhdet"
            SQLCMD = SQLCMD + " WHERE (a_tur = 52) AND (a_gc = N'C') AND (a_id = " & NULN(Tablo1, 0, "a_banka_id") & ")"
            Stokkonto = eyazdll4.SQL_TABLO(SQLCMD, "t")
            C_depo.SelectedValue = NULN(Stokkonto, 0, "a_ambar_id")
            CB_Personel.SelectedValue = NULN(Tablo1, 0, "a_per_id")
            ' Loads the saved entry lines of the a_kasa_id document into XGrid1 instead of the
            ' tree's default lines.
            UretimListesiYukle(NULN(Tablo1, 0, "a_kasa_id"))
        End If
        KKON.Text = eyazdll4.X_ESKI_KAYIT
        KKON.ForeColor = Color.Red


        TabControl1.SelectedTab = TabControl1.TabPages(1)
        GroupBox1.Visible = True
        GroupBox2.Visible = False

        TextBox6.Enabled = False
        TextBox7.Enabled = False
        Button7.Enabled = False
        TNsayi1.Enabled = False
        Button9.Enabled = False
        Button10.Enabled = False
        ComboBox4.Enabled = False
        TextBox8.Focus()
    End Sub

    ''' <summary>
    ''' Sets Tag to "1", calls CIKART with the form title, then disposes the form.
    ''' </summary>
    Private Sub Button6_Click_3(sender As Object, e As EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        genel.U_YONET.CIKART("Üretim Kayıt İşlemleri")
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Fills XGrid1. With 0 it lists the uagacdet rows of the tree whose code is in TextBox6, each
    ''' with quantity 0.0 and the stock's a_afiyat. With any other value, that value is used as a
    ''' type 51 stkhdet id and the saved quantities and unit prices are shown.
    ''' </summary>
    Private Sub UretimListesiYukle(Tur As Integer)
        Dim SQLCMD As String
        Dim secili_ As DataTable : secili_ = New DataTable
        Dim AGAC_ADI As Long : AGAC_ADI = 0
        ' Tree id is looked up from the code currently in TextBox6, so that field must be set
        ' before the call.
        AGAC_ADI = Val(Trim(eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_id", TextBox6.Text)))
        If Tur = 0 Then
            SQLCMD = ""
            SQLCMD = "SELECT     stok.a_id, stok.a_kod, stok.a_adi, 0.0 AS a_miktar, a_afiyat"
            SQLCMD = SQLCMD & " FROM  " & KUL.tper & "uagacdet AS uagacdet INNER JOIN"
            SQLCMD = SQLCMD & " " & KUL.tfrm & "stok AS stok ON uagacdet.a_stok_id = stok.a_id"
            SQLCMD = SQLCMD & " WHERE uagacdet.a_id=" & AGAC_ADI
            secili_ = eyazdll4.SQL_TABLO(SQLCMD, "R", False, True)
        Else
            SQLCMD = ""
            SQLCMD = "SELECT     stok.a_id, stok.a_kod, stok.a_adi, stkhdet.a_mik AS a_miktar, stkhdet.a_brmfiy"
            SQLCMD = SQLCMD & " FROM  " & KUL.tfrm & "stok AS stok RIGHT OUTER JOIN"
            SQLCMD = SQLCMD & " " & KUL.tper & "stkhdet AS stkhdet ON stok.a_id = stkhdet.a_stok_id"
            SQLCMD = SQLCMD & " WHERE stkhdet.a_tur=51 AND stkhdet .a_id=" & Tur
            secili_ = eyazdll4.SQL_TABLO(SQLCMD, "T")
        End If
        XGrid1.DataSource = secili_
    End Sub
    ''' <summary>
    ''' Picks a tree for the edit tab. A chosen code fills TextBox6 and Label13, sets Label18 to
    ''' Karkas with Tag 2, and loads the tree's lines with zero quantities.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click

        Dim cb As New A_YARDIM
        Dim ACC As Integer = 0
        cb.YUKLE("AGAC_Y")
        cb.URETIM_TUR = "2"
        cb.ShowDialog()
        If cb.KOD <> "" Then
            TextBox6.Text = cb.KOD
            Label13.Text = cb.ADI
            Label18.Text = eyazdll4.Sozlukde_Bul("Karkas", eyazdll4.L_LISAN)
            Label18.Tag = 2

            UretimListesiYukle(0)
        End If
        cb.Dispose()
        TextBox6.Focus()

    End Sub
    ''' <summary>
    ''' Refreshes the filter label from the typed tree code when TextBox3 loses focus.
    ''' </summary>
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus
        Label6.Text = eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_sipadi", TextBox3.Text)
    End Sub
    Private Sub Button7_LostFocus(sender As Object, e As EventArgs) Handles Button7.LostFocus
    End Sub

    ''' <summary>
    ''' Resolves a typed tree code. Label13 gets the name, and a_isleyis sets Label18: 0 gives
    ''' 'Parçadan Bütüne' with Tag 0, and 1 gives 'Bütünden Parçaya' with Tag 1. Any other value
    ''' leaves Label18 as it was.
    ''' </summary>
    Private Sub TextBox6_LostFocus(sender As Object, e As EventArgs) Handles TextBox6.LostFocus
        Dim Byparcab As Integer : Byparcab = 0
        Label13.Text = eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_sipadi", TextBox6.Text)
        Byparcab = Val(eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_isleyis", TextBox6.Text))
        If Byparcab = 0 Then
            Label18.Text = eyazdll4.Sozlukde_Bul("Parçadan Bütüne", eyazdll4.L_LISAN)
            Label18.Tag = 0
        End If
        If Byparcab = 1 Then
            Label18.Text = eyazdll4.Sozlukde_Bul("Bütünden Parçaya", eyazdll4.L_LISAN)
            Label18.Tag = 1
        End If

    End Sub


    ''' <summary>
    ''' Works on TextBox7. When it is empty, the next operation number is proposed. Otherwise
    ''' uretimgc of the chosen type is searched for that number with a_yer URETIM, and the form
    ''' either loads the match in saved state or switches to new-record state keeping the typed
    ''' number.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim L_MASID As Long = 0
        Dim SQLCMD As String : SQLCMD = ""
        Dim Eskitablo As DataTable : Eskitablo = New DataTable
        Dim Kdepo As Long = 0 : Dim G_AGACID As Long = 0
        Dim L_TURID As Long : L_TURID = Val(Trim(ComboBox4.SelectedValue.ToString))
        If TextBox7.Text = "" Then
            ' Left-pads with zeros to ten characters, so 57 becomes 0000000057; values of ten or
            ' more characters are kept as they are.
            TextBox7.Text = eyazdll4.TSAY.MAX_FIS_URETGC(L_TURID, 0)
            If TextBox7.Text.Length < 10 Then
                TextBox7.Text = New String("0"c, 10 - TextBox7.Text.Length) & TextBox7.Text
            End If
        Else
            SQLCMD = ""
            SQLCMD = "SELECT  a_tur, a_id, a_gc, a_cari_id, a_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime"
            SQLCMD = SQLCMD & " , a_planid "
            SQLCMD = SQLCMD & " FROM " & KUL.tper & "uretimgc "
            SQLCMD = SQLCMD & " WHERE a_tur=" & L_TURID & " AND a_islemno=N'" & SQL_TIRNAK(TextBox7.Text) & "' AND a_yer = N'URETIM';"
            Eskitablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
            If Eskitablo.Rows.Count <> 0 Then
                ' Unlike Button4, this shows only header fields and the tree; depots, person and
                ' grid lines are not reloaded.
                G_AGACID = Val(Trim(NULA(Eskitablo, 0, "a_ref_id")))
                TextBox7.Text = Trim(NULA(Eskitablo, 0, "a_islemno"))
                TextBox8.Text = Trim(NULA(Eskitablo, 0, "a_belgeno"))
                TextBox9.Text = Trim(NULA(Eskitablo, 0, "a_ack"))
                TbTarih1.TextBox1.Text = TTAR.KTAR(Trim(NULA(Eskitablo, 0, "a_tarih")))
                TNsayi1.TextBox1.Text = NULD(Eskitablo, 0, "a_mebla")
                TNsayi1.TextBox1.Tag = NULD(Eskitablo, 0, "a_mebla")
                K_ID.Text = Trim(NULA(Eskitablo, 0, "a_id"))
                L_PLNID.Text = NULN(Eskitablo, 0, "a_planid")
                ComboBox4.Text = eyazdll4.VT_BILGI(KUL.tper & "maxid", "a_id", "a_adi", NULN(Eskitablo, 0, "a_tur"))
                ComboBox4.Tag = ComboBox4.Text
                TextBox6.Text = eyazdll4.VT_BILGI_D(KUL.tper & "uagacmas", "a_id", "a_kod", G_AGACID)
                TextBox6.Tag = TextBox6.Text
                Label13.Text = eyazdll4.VT_BILGI_D(KUL.tper & "uagacmas", "a_id", "a_sipadi", G_AGACID)
                KKON.Text = eyazdll4.X_ESKI_KAYIT

                KKON.ForeColor = Color.Red
                GroupBox1.Visible = True
                GroupBox2.Visible = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                Button7.Enabled = False
                Button10.Enabled = False
                ComboBox4.Enabled = False
            Else
                KKON.Text = eyazdll4.X_YENI_KAYIT
                KKON.ForeColor = Color.Green
                GroupBox1.Visible = True
                GroupBox2.Visible = False
                TextBox6.Enabled = True
                TextBox7.Enabled = True
                Button7.Enabled = True
                Button10.Enabled = True
                ComboBox4.Enabled = True
            End If
            TextBox8.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Clears the edit tab to new-record state. Only the "Button11" caller in new-record state is
    ''' asked for confirmation, so a saved record is cleared at once. The grid is reloaded through
    ''' UretimListesiYukle(0) after TextBox6 has been emptied.
    ''' </summary>
    Private Sub Yenile(ByVal Yer As String)
        If Yer = "Button11" Then
            If KKON.Text = eyazdll4.X_YENI_KAYIT Then
                If eyazdll4.MKUTU("Ekranı Temizlemek İstiyor musunuz?", "HE") = eyazdll4.XL_Hayir Then
                    Exit Sub
                End If
            End If
        End If
        KKON.Text = eyazdll4.X_YENI_KAYIT
        KKON.ForeColor = Color.Green

        TbTarih1.TextBox1.Text = TTAR.TARIH
        TextBox6.Text = ""
        TextBox6.Tag = ""
        Label13.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TNsayi1.TextBox1.Text = "0"
        TNsayi1.TextBox1.Tag = "0"
        L_PLNID.Text = "0"
        K_ID.Text = ""

        TextBox6.Enabled = True
        TextBox7.Enabled = True
        Button7.Enabled = True
        ComboBox4.Enabled = True
        Button10.Enabled = True
        Button9.Enabled = True
        TNsayi1.Enabled = True
        Label18.Text = ""
        Label18.Tag = 0
        UretimListesiYukle(0)

        TextBox7.Focus()

    End Sub
    ''' <summary>
    ''' Passes its own name so that Yenile asks before dropping unsaved input.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click

        Yenile("Button11")
    End Sub

    ''' <summary>
    ''' Enter walks a fixed focus chain on the edit tab: ComboBox4 to TextBox7 to Button10; TextBox8
    ''' to TextBox6, or to the date when TextBox6 is locked; TextBox6 to the date; TextBox9 to
    ''' TNsayi1. Setting e.Handled stops the Enter key from being processed further.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Button10.Focus()
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If TextBox6.Enabled Then
                TextBox6.Focus()
            Else
                TbTarih1.Focus()
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            TextBox7.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            TbTarih1.Focus()
            e.Handled = True
        End If
    End Sub


    Private Sub TextBox9_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            TNsayi1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F5 runs the operation number lookup of Button10.
    ''' </summary>
    Private Sub TextBox7_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F5 Then

            Button10_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' On the list tab, Enter moves from TextBox3 to ComboBox3 to TextBox4 to Tb_T1, and from
    ''' Button2 to DGV1.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ComboBox3.Focus()
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' F3 opens the filter tree picker and returns focus to TextBox3.
    ''' </summary>
    Private Sub TextBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox3.KeyDown

        If e.KeyCode = Keys.F3 Then
            Button1_Click(sender, e)
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            TextBox4.Focus()
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Tb_T1.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub Button2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Button2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            DGV1.Focus()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' F3 opens the edit tab's tree picker and returns focus to TextBox6.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.F3 Then
            Button7_Click(sender, e)
            TextBox6.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the saved record and its stock documents. Records with a non-zero plan id, records
    ''' genel.Kayit_Silebilirmi refuses and unsaved records are rejected, and the user must confirm.
    ''' The stock documents are reversed with STOK_SIL before the header is deleted, because their
    ''' ids are read from that header.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click

        Dim SQLCMD As String : SQLCMD = ""
        Dim Eskitablo As DataTable : Eskitablo = New DataTable
        Dim GR, DV As Long
        Dim GA As String
        Dim TR As Long
        Dim MIK As Double

        Dim Miktar_ As Double = 0
        Dim ilk_Kontrol As String = ""
        Dim Metin As String = ""
        Dim L_MASID, L_URETTUR As Long
        Dim STOKTABLO As DataTable : STOKTABLO = New DataTable

        '=================================
        'PLN HAREKETİ OLUP OLMADIĞI KONTROL EDİLİYOR
        If Val(L_PLNID.Text) <> 0 Then
            eyazdll4.SORU("Uyarı", "Planlama Modülünden Oluşturulan Üretim Emri Buradan Silinemez.")
            TextBox7.Focus()
            Exit Sub
        End If
        '=================================
        If genel.Kayit_Silebilirmi(Me) = False Then
            TextBox8.Focus()
            Exit Sub
        End If
        If KKON.Text = eyazdll4.X_YENI_KAYIT Then
            eyazdll4.SORU("Uyarı", "Kaydedilmemiş Üretim kaydı silinemez.")
            Exit Sub
        End If
        Try
            ' Assigning K_ID.Text to the Long throws when the text is empty or not numeric, which
            ' is reported as no record selected.
            DV = K_ID.Text
            GA = TextBox6.Text
            GR = Val(Trim(ComboBox4.SelectedValue.ToString))
            MIK = TNsayi1.D_Deger

        Catch ex As Exception
            eyazdll4.SORU("Uyarı", "Silinmek istenilen kayıt seçilmemiş")
            Exit Sub
        End Try

        If eyazdll4.SORU("Dikkat", "Üretim işlemini silmek istiyormusunuz ? ", "HE") = eyazdll4.XL_Hayir Then
            Exit Sub
        End If

        L_MASID = Val(Trim(eyazdll4.VT_BILGI(KUL.tper & "uagacmas", "a_kod", "a_id", GA)))
        Dim L_G_ID As Long = 0 : Dim L_C_ID As Long = 0

        ' a_kasa_id and a_banka_id give the entry and exit document ids written by Button9.
        SQLCMD = "SELECT a_kasa_id, a_banka_id FROM " & KUL.tper & "uretimgc WHERE a_tur=" & GR & " AND a_id=" & DV & ";"
        Eskitablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
        L_G_ID = NULN(Eskitablo, 0, "a_kasa_id")
        L_C_ID = NULN(Eskitablo, 0, "a_banka_id")
        STOK_SIL(L_G_ID, L_C_ID)


        SQLCMD = ""
        SQLCMD = "DELETE "
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "uretimgc "
        SQLCMD = SQLCMD & " WHERE a_tur=" & GR & " AND a_id=" & DV & ";"
        ' The edit fields are reset only when the header delete succeeds.
        If eyazdll4.SQL_KOS(SQLCMD) Then
            KKON.Text = eyazdll4.X_YENI_KAYIT
            KKON.ForeColor = Color.Green

            TbTarih1.TextBox1.Text = Date.Now.ToShortDateString
            TextBox6.Text = ""
            TextBox6.Tag = ""
            Label13.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TNsayi1.TextBox1.Text = "0"
            TNsayi1.TextBox1.Tag = "0"
            K_ID.Text = ""

            TextBox6.Enabled = True
            TextBox7.Enabled = True
            Button7.Enabled = True
            ComboBox4.Enabled = True
            Button10.Enabled = True
            TextBox7.Focus()

        End If
        ' With CheckBox1 unticked the form returns to a refreshed list; ticked, it stays on the
        ' edit tab and clears it through Button11_Click.
        If CheckBox1.Checked = False Then

            Button2_Click(sender, e)
            TabControl1.SelectedTab = TabControl1.TabPages(0)

            GroupBox1.Visible = False
            GroupBox2.Visible = True
        Else
            Button11_Click(sender, e)
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim L_TURID As Long : L_TURID = Val(Trim(ComboBox4.SelectedValue.ToString))

        ' Passes the uretimgc table, "H", the chosen type and K_ID to INFO_GORSER for the current
        ' record.
        INFO_GORSER(KUL.tper & "uretimgc", "H", Val(Trim(ComboBox4.SelectedValue.ToString)), Val(K_ID.Text))
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        eyazdll4.YARDIM_CAGIR("URETISL.html")
    End Sub

    Private Sub ComboBox16_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            TextBox9.Focus()
        End If
    End Sub

    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load

    End Sub

    ''' <summary>
    ''' In the list, Enter opens the current row like Button4 and Insert starts a new record like
    ''' Button3.
    ''' </summary>
    Private Sub DGV1_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.XGrid_KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Button4_Click(sender, e)
            Case Keys.Insert
                Button3_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' Adds quantity to a grid line from a scanned code. The first two characters choose one of the
    ''' TERAZI_25 to TERAZI_29 settings. When that setting is filled, the stock code and the
    ''' quantity text are cut from the code with Mid using its start and length values.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim SQLCMD_STOKID As String = ""
            Dim STOKID_TABLO As DataTable : STOKID_TABLO = New DataTable
            Dim SQL_TABLO_0, SQL_TABLO_2 As DataTable : SQL_TABLO_0 = New DataTable : SQL_TABLO_2 = New DataTable
            Dim L_MIK_ As String : L_MIK_ = ""
            Dim ocma As String : ocma = TextBox11.Text
            Dim F1 As String : F1 = Mid(ocma, 1, 2)
            Dim KLSF As Double : KLSF = CDbl(0)
            Dim LSTOKKOD As String : LSTOKKOD = ""
            Dim OK_STOK_KOD As String : OK_STOK_KOD = ""
            Dim OK_STOK_MIK As String : OK_STOK_MIK = ""
            Dim OK_TERAZI_GRAD As String : OK_TERAZI_GRAD = ""
            Dim D_CARPAN As Double
            Select Case F1

                Case "25"
                    If TERAZI_25 <> "" Then
                        OK_STOK_KOD = Mid(ocma, TERAZI_25_BBAS, TERAZI_25_BMIK)
                        OK_STOK_MIK = Mid(ocma, TERAZI_25_MBAS, TERAZI_25_MMIK)
                        OK_TERAZI_GRAD = TERAZI_25_GRAD
                        D_CARPAN = TERAZI_25_CARPAN
                    End If
                Case "26"
                    If TERAZI_26 <> "" Then
                        OK_STOK_KOD = Mid(ocma, TERAZI_26_BBAS, TERAZI_26_BMIK)
                        OK_STOK_MIK = Mid(ocma, TERAZI_26_MBAS, TERAZI_26_MMIK)
                        OK_TERAZI_GRAD = TERAZI_26_GRAD
                        D_CARPAN = TERAZI_26_CARPAN
                    End If
                Case "27"
                    If TERAZI_27 <> "" Then
                        OK_STOK_KOD = Mid(ocma, TERAZI_27_BBAS, TERAZI_27_BMIK)
                        OK_STOK_MIK = Mid(ocma, TERAZI_27_MBAS, TERAZI_27_MMIK)
                        OK_TERAZI_GRAD = TERAZI_27_GRAD
                        D_CARPAN = TERAZI_27_CARPAN
                    End If
                Case "28"
                    If TERAZI_28 <> "" Then
                        OK_STOK_KOD = Mid(ocma, TERAZI_28_BBAS, TERAZI_28_BMIK)
                        OK_STOK_MIK = Mid(ocma, TERAZI_28_MBAS, TERAZI_28_MMIK)
                        OK_TERAZI_GRAD = TERAZI_28_GRAD
                        D_CARPAN = TERAZI_28_CARPAN
                    End If
                Case "29"
                    If TERAZI_29 <> "" Then
                        OK_STOK_KOD = Mid(ocma, TERAZI_29_BBAS, TERAZI_29_BMIK)
                        OK_STOK_MIK = Mid(ocma, TERAZI_29_MBAS, TERAZI_29_MMIK)
                        OK_TERAZI_GRAD = TERAZI_29_GRAD
                        D_CARPAN = TERAZI_29_CARPAN
                    End If
            End Select

            ' Only when both parts were cut is the code replaced by its stock part. A code with
            ' another prefix goes to ST_KART.BUL unchanged, and KLSF stays 0.
            If OK_STOK_KOD <> "" And OK_STOK_MIK <> "" Then
                ocma = OK_STOK_KOD
                'BARKOD TERAZI 
                If OK_TERAZI_GRAD = "GR" Then
                    ' With grad "GR" the quantity text is divided by the setting's multiplier;
                    ' quantity text 01500 with multiplier 1000 gives 1.5.
                    KLSF = Val(Trim(OK_STOK_MIK)) / D_CARPAN
                End If
            End If
            ' An unknown code shows a dictionary-translated warning and leaves the grid unchanged.
            If ST_KART.BUL(ocma) = False Then
                eyazdll4.MKUTU(eyazdll4.Sozlukde_Bul("Eklemek İstediğiniz Ürün Bulunamadı", eyazdll4.L_LISAN), "T", eyazdll4.Sozlukde_Bul("Uyarı", eyazdll4.L_LISAN))
                Exit Sub
            End If
            Dim II As Integer

            ' Only rows already in the grid with the stock's id are updated, by adding KLSF to
            ' their a_miktar: a row holding 2 becomes 3.5 for KLSF 1.5. A stock not in the grid is
            ' not added as a new row.
            For II = 0 To XGrid1.Rows.Count - 1
                If XGrid1.X_NULN(II, "a_id") = ST_KART.SKART.S00_id Then
                    KLSF = KLSF + XGrid1.X_NULD(II, "a_miktar")
                    XGrid1.GridView1.SetRowCellValue(II, "a_miktar", KLSF)
                End If
            Next


        End If
    End Sub


    ''' <summary>
    ''' Shows a report for the selected list row. Three tables are built for its id: the header with
    ''' its tree and the tree's linked stock, the exit lines joined through a_banka_id and type 52,
    ''' and the entry lines joined through a_kasa_id and type 51. They are handed to FR_Goster as
    ''' R_VERI, R_VERI1 and R_VERI2 with the r_uretkarkas.frx layout.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim SQLCMD As String : SQLCMD = ""
        Dim UretimTablo, CikisTablo, GirisTablo, ana As DataTable : UretimTablo = New DataTable : CikisTablo = New DataTable : GirisTablo = New DataTable : ana = New DataTable

        SQLCMD = ""
        SQLCMD = "SELECT     UretimGC.a_tur, UretimGC.a_id, UretimGC.a_gc, UretimGC.a_islemno, UretimGC.a_belgeno, "
        SQLCMD = SQLCMD + " UretimGC.a_tarih, UretimGC.a_ack, UretimGC.a_mebla AS a_miktar, "
        SQLCMD = SQLCMD + " Stok.a_adi AS a_girdistokadi, Stok.a_kod AS a_girdistokkod, "
        SQLCMD = SQLCMD + " AgacMaster.a_kod AS a_agackod, AgacMaster.a_sipadi AS a_agacadi ,"
        SQLCMD = SQLCMD + " '" & KUL.ADI & "' as a_perso,'" & KUL.FIRAD & "' as a_firma"

        SQLCMD = SQLCMD + " FROM  " & KUL.tfrm & "stok AS Stok RIGHT OUTER JOIN"
        SQLCMD = SQLCMD + " " & KUL.tper & "uagacmas AS AgacMaster ON Stok.a_id = AgacMaster.a_cari_id RIGHT OUTER JOIN"
        SQLCMD = SQLCMD + " " & KUL.tper & "uretimgc AS UretimGC ON AgacMaster.a_id = UretimGC.a_cari_id"
        ' Header rows are limited to uretimgc a_tur 64 and the id of the row DGV1.X_Secili_Satir
        ' points to.
        SQLCMD = SQLCMD + " WHERE UretimGC.a_tur = 64 AND UretimGC.a_id=" & NULD(DGV1, DGV1.X_Secili_Satir, "a_id")

        UretimTablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
        SQLCMD = ""
        SQLCMD = "SELECT     Stok.a_kod, Stok.a_adi, Stkhdet.a_mik, Stkhdet.a_brmfiy, Stkhdet.a_tutar, Stok.a_birim"
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "stok as Stok INNER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tper & "stkhdet AS Stkhdet ON Stok.a_id = Stkhdet.a_stok_id RIGHT OUTER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tper & "uretimgc AS UretimGC ON Stkhdet.a_id = UretimGC.a_banka_id"
        ' The RIGHT OUTER JOIN would keep the header, but the Stkhdet.a_tur condition in WHERE
        ' drops rows that have no matching line.
        SQLCMD = SQLCMD & " WHERE     (UretimGC.a_tur = 64) AND (UretimGC.a_id =" & NULD(DGV1, DGV1.X_Secili_Satir, "a_id") & ") AND (Stkhdet.a_tur = 52)" 'CIKIS bilgisi
        CikisTablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
        SQLCMD = ""
        SQLCMD = "SELECT     Stok.a_kod, Stok.a_adi, Stkhdet.a_mik, Stkhdet.a_brmfiy, Stkhdet.a_tutar, Stok.a_birim"
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "stok as Stok INNER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tper & "stkhdet AS Stkhdet ON Stok.a_id = Stkhdet.a_stok_id RIGHT OUTER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tper & "uretimgc AS UretimGC ON Stkhdet.a_id = UretimGC.a_kasa_id"
        SQLCMD = SQLCMD & " WHERE     (UretimGC.a_tur = 64) AND (UretimGC.a_id =" & NULD(DGV1, DGV1.X_Secili_Satir, "a_id") & ") AND (Stkhdet.a_tur = 51)" 'GIRIS bilgisi
        GirisTablo = eyazdll4.SQL_TABLO(SQLCMD, "T")
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA2"
        FR.R_DOSYA = "r_uretkarkas.frx"
        FR.R_VERI = UretimTablo
        FR.R_VERI1 = CikisTablo
        FR.R_VERI2 = GirisTablo
        FR.R_SQL = ""
        ' The report form opens as a child of genel.F_ANA and is shown without waiting.
        FR.MdiParent = genel.F_ANA
        FR.Show()
        FARE(Me, 0)

    End Sub

    Private Sub Tb_T1_Load(sender As Object, e As EventArgs) Handles Tb_T1.Load

    End Sub

    ''' <summary>
    ''' F3 in the first date box opens A_FTARIH with this form's name, the same key Load passes to
    ''' TARIH_FILTE_OKU.
    ''' </summary>
    Private Sub Tb_T1_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tb_T1.xEYAZ_KeyDown

        If e.KeyCode = Keys.F3 Then
            Dim AF As New A_FTARIH
            AF.Form_Adi = Me.Name
            AF.ShowDialog()
            AF.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' F3 in the second date box opens the same A_FTARIH dialog with the same form name.
    ''' </summary>
    Private Sub Tb_T2_xEYAZ_KeyDown(sender As Object, e As KeyEventArgs) Handles Tb_T2.xEYAZ_KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim AF As New A_FTARIH
            AF.Form_Adi = Me.Name
            AF.ShowDialog()
            AF.Dispose()
        End If

    End Sub
End Class

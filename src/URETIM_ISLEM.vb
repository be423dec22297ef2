' Posts a production run as a pair of stock documents, an entry (type 51, 'G') and a consumption
' (type 52, 'C'). STOK_ISLE reads a recipe by the code in TextBox6: a uagacmas header joined to
' its uagacdet lines. It scales every quantity by TNsayi10.D_Deger and writes stkhmas headers with
' stkhdet lines through SQL_KOS. One document holds the recipe's component lines, and the other
' holds a single line for the recipe's output item, valued at the summed component value.
' Label18.Tag picks the direction, and each later write runs only after the header insert before
' it succeeds.
Imports eyaz

Partial Public Class URETIM_ISLEM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its text becomes the a_ack of the single output-item line in either direction.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the document date, which goes through TTAR.TR2UK into every header and line a_tarih.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the recipe code that both queries match against uagacmas.a_kod.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its Tag picks the direction. With 0, components are consumed from C_DEPO and the output item
    ''' enters G_DEPO. With 1, components enter G_DEPO and the output item is consumed from C_DEPO.
    ''' </summary>
    Friend WithEvents Label18 As System.Windows.Forms.Label

    ''' <summary>
    ''' UG_51 and UC_52 hand back to the caller the new header ids for type 51 and type 52. Each is
    ''' assigned only when its branch reaches the numbering call, so both stay untouched when
    ''' Label18.Tag is neither 0 nor 1. BELGE_NO goes into a_bno with a UGF-/UCF- prefix. ACK is
    ''' appended in parentheses to the header descriptions only in the Tag 0 branch.
    ''' </summary>
    Public Sub STOK_ISLE(ByRef UG_51 As Long, ByRef UC_52 As Long, ByVal G_DEPO As Long, ByVal C_DEPO As Long, ByVal BELGE_NO As String, ByVal ACK As String)
        Dim SIPADI As String = ""
        ' CARI_ID holds the id of whichever header is being written and is reused for the second
        ' document. G_SIPTUT accumulates the component value that both documents share.
        Dim TAB As New DataTable, CARI_ID As Long = 0, G_SIRA As Integer = 0, G_SIPTUT As Double = 0
        Dim T_TAB As New DataTable
        SIPADI = ""
        SIPADI = "SELECT "
        SIPADI = SIPADI & " Stok.a_adi AS a_ciktistok"
        ' This lookup takes the stock table prefix from KUL.tfrm, while every movement table uses
        ' KUL.tper. It yields the name of the stock item referenced by uagacmas.a_cari_id.
        SIPADI = SIPADI & " FROM    " & KUL.tper & "uagacmas as uagacmas INNER JOIN"
        SIPADI = SIPADI & " " & KUL.tfrm & "stok as Stok ON uagacmas.a_cari_id = Stok.a_id"
        SIPADI = SIPADI & " WHERE (uagacmas.a_kod = N'" & Replace(TextBox6.Text, "'", "''") & "')"
        ' Only row 0 of T_TAB is read, as the item name that starts each header description.
        T_TAB = SQL_TABLO(SIPADI, "R", False, False, False)
        ' Tag 0 branch: the consumption document is written first, then the entry document.
        If Val(Label18.Tag) = 0 Then
            ' The id is taken before the insert, and both a_id and the UCF- a_kod are built from
            ' it.
            UC_52 = TSAY.MAX_FIS_SC(52, 1)
            CARI_ID = UC_52
            SIPADI = ""
            SIPADI = "INSERT INTO " & KUL.tper & "stkhmas"
            SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            SIPADI = SIPADI & " Select "
            SIPADI = SIPADI & " 'C' as a_gc,"
            SIPADI = SIPADI & " " & 52 & " as a_tur,"
            SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
            SIPADI = SIPADI & " 'UCF-" & CARI_ID & "' as a_kod,"
            SIPADI = SIPADI & " 'UCF-" & Replace(BELGE_NO, "'", "''") & "' as a_bno,"
            ' Doubling single quotes lets the stock name and ACK sit inside the N'...' literal
            ' without ending it early.
            SIPADI = SIPADI & " N'" & Replace(NULA(T_TAB, 0, "a_ciktistok"), "'", "''") & " Üretimi İçin Mal Sarfiyatı (" & Replace(ACK, "'", "''") & ")" & "' as a_ack,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            ' Headers store an empty a_cari_id, while their lines store 0.
            SIPADI = SIPADI & " '' as a_cari_id,"
            SIPADI = SIPADI & " " & C_DEPO & " as a_ambar_id,"
            SIPADI = SIPADI & " 0 as a_isktop,"
            SIPADI = SIPADI & " 0 as a_kdvtop,"
            ' It starts at 0 because the component total is only known after the line loop, and
            ' the UPDATE below fills it in.
            SIPADI = SIPADI & " 0 as a_tuttop,"
            SIPADI = SIPADI & " " & KUL.KOD & " as a_cuser,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SIPADI = SIPADI & " " & KUL.KOD & " as a_muser,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SIPADI = SIPADI & " 0 as a_bloke,"
            SIPADI = SIPADI & " 0 as a_kesin;"
            ' If this header insert fails, no lines, no entry document and no UG_51 assignment
            ' follow.
            If SQL_KOS(SIPADI) Then
                SIPADI = ""
                ' The join returns one row per recipe line. Each row repeats the header columns
                ' a_adet and a_cari_id, so later code can read them from row 0.
                SIPADI = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
                SIPADI = SIPADI & " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
                SIPADI = SIPADI & " FROM " & KUL.tper & "uagacmas INNER JOIN"
                SIPADI = SIPADI & " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
                SIPADI = SIPADI & " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
                SIPADI = SIPADI & " WHERE     (" & KUL.tper & "uagacmas.a_kod = N'" & Replace(TextBox6.Text, "'", "''") & "')"
                TAB = SQL_TABLO(SIPADI)
                ' The total is reset before summing because the loop adds to it.
                G_SIPTUT = 0
                For i As Integer = 0 To TAB.Rows.Count - 1
                    ' Each component value is scaled quantity times unit price. For example, a_mik
                    ' 2, D_Deger 5 and a_brmfiy 3 give 10 units worth 30; a second line with 1, 5
                    ' and 4 adds 20, giving G_SIPTUT = 50.
                    G_SIPTUT = G_SIPTUT + (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger) * NULD(TAB, i, "a_brmfiy")
                    SIPADI = ""
                    SIPADI = "INSERT INTO " & KUL.tper & "stkhdet"
                    SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    SIPADI = SIPADI & " Select "
                    SIPADI = SIPADI & " 'C' as a_gc,"
                    SIPADI = SIPADI & " " & 52 & " as a_tur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                    SIPADI = SIPADI & " " & 52 & " as a_fattur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_fatid,"
                    ' Component lines are numbered from the loop index starting at 0, while the
                    ' single output-item line uses 1.
                    SIPADI = SIPADI & " " & i & " as a_sira,"
                    SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    SIPADI = SIPADI & " 0 as a_cari_id,"
                    SIPADI = SIPADI & " " & NULN(TAB, i, "a_stok_id") & " as a_stok_id,"
                    SIPADI = SIPADI & " " & C_DEPO & " as a_ambar_id,"
                    ' The stored quantity is the recipe quantity already multiplied by D_Deger,
                    ' the same figure later passed to the BG calls.
                    SIPADI = SIPADI & " " & NULD(TAB, i, "a_mik") * TNsayi10.D_Deger & " as a_mik,"
                    SIPADI = SIPADI & " " & NULD(TAB, i, "a_brmfiy") & " as a_brmfiy,"
                    SIPADI = SIPADI & " 0 as a_kdv,"
                    SIPADI = SIPADI & " 0 as a_kdvtut,"
                    SIPADI = SIPADI & " 0 as a_isk,"
                    SIPADI = SIPADI & " 0 as a_isktut,"
                    ' Repeats the product added to G_SIPTUT above, so the line tutar values sum to
                    ' the header total.
                    SIPADI = SIPADI & " " & (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger) * NULD(TAB, i, "a_brmfiy") & " as a_tutar,"
                    SIPADI = SIPADI & " '' as a_ack,"
                    SIPADI = SIPADI & " 0 as a_bloke,"
                    SIPADI = SIPADI & " 0 as a_kesin;"
                    ' The two BG calls run only for a line whose insert succeeded. They get the
                    ' scaled quantity and "C+", matching the line's 'C' a_gc; the second call also
                    ' gets the warehouse.
                    If SQL_KOS(SIPADI) Then
                        BG.stok_miktar(NULN(TAB, i, "a_stok_id"), (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger), "C+")
                        BG.depo_stok_miktar(C_DEPO, NULN(TAB, i, "a_stok_id"), (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger), "C+") ' depoya göre stok hareket
                    End If
                Next
                ' Writes the summed value into the consumption header. Whether this UPDATE
                ' succeeds does not change what follows, because the entry document is written
                ' either way.
                SIPADI = "UPDATE " & KUL.tper & "stkhmas"
                SIPADI = SIPADI & " SET "
                SIPADI = SIPADI & " a_tuttop = " & G_SIPTUT & " "
                SIPADI = SIPADI & " WHERE "
                SIPADI = SIPADI & " a_tur = 52 AND "
                SIPADI = SIPADI & " a_id  = " & CARI_ID & " "
                If SQL_KOS(SIPADI) Then
                Else
                End If
                ' The entry document gets its own id from TSAY.MAX_FIS_SG. CARI_ID now points at
                ' it, so the following inserts use the new header.
                UG_51 = TSAY.MAX_FIS_SG(51, 1)
                CARI_ID = UG_51
                SIPADI = ""
                SIPADI = "INSERT INTO " & KUL.tper & "stkhmas"
                SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                SIPADI = SIPADI & " Select "
                SIPADI = SIPADI & " 'G' as a_gc,"
                SIPADI = SIPADI & " " & 51 & " as a_tur,"
                SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                SIPADI = SIPADI & " 'UGF-" & CARI_ID & "' as a_kod,"
                SIPADI = SIPADI & " 'UGF-" & Replace(BELGE_NO, "'", "''") & "' as a_bno,"
                SIPADI = SIPADI & " '" & Replace(NULA(T_TAB, 0, "a_ciktistok"), "'", "''") & " Üretimden Giriş (" & Replace(ACK, "'", "''") & ")" & "' as a_ack,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                SIPADI = SIPADI & " '' as a_cari_id,"
                SIPADI = SIPADI & " " & G_DEPO & " as a_ambar_id,"
                SIPADI = SIPADI & " 0 as a_isktop,"
                SIPADI = SIPADI & " 0 as a_kdvtop,"
                ' Unlike the consumption header, this header takes the total directly in the
                ' insert, since G_SIPTUT is already known.
                SIPADI = SIPADI & " " & G_SIPTUT & " as a_tuttop,"
                SIPADI = SIPADI & " " & KUL.KOD & " as a_cuser,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                SIPADI = SIPADI & " " & KUL.KOD & " as a_muser,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                SIPADI = SIPADI & " 0 as a_bloke,"
                SIPADI = SIPADI & " 0 as a_kesin;"
                ' The output-item line is written only if this header insert succeeds.
                If SQL_KOS(SIPADI) Then
                    SIPADI = ""
                    SIPADI = "INSERT INTO " & KUL.tper & "stkhdet"
                    SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    SIPADI = SIPADI & " Select "
                    SIPADI = SIPADI & " 'G' as a_gc,"
                    SIPADI = SIPADI & " " & 51 & " as a_tur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                    SIPADI = SIPADI & " " & 51 & " as a_fattur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_fatid,"
                    ' This document always has exactly one line, for the recipe's output item.
                    SIPADI = SIPADI & " " & 1 & " as a_sira,"
                    SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    SIPADI = SIPADI & " 0 as a_cari_id,"
                    ' The output item's stock id is the recipe header's a_cari_id, read from row 0
                    ' because every joined row carries the same header values.
                    SIPADI = SIPADI & " " & NULN(TAB, 0, "a_cari_id") & " as a_stok_id,"
                    SIPADI = SIPADI & " " & G_DEPO & " as a_ambar_id,"
                    ' The output quantity is the recipe's a_adet scaled by the same D_Deger as the
                    ' components.
                    SIPADI = SIPADI & " " & NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger & " as a_mik,"
                    ' The unit price spreads the component value over the output quantity. With
                    ' G_SIPTUT 50, a_adet 1 and D_Deger 5, the quantity is 5 and a_brmfiy is 50 /
                    ' 5 = 10, so tutar 50 matches the header total.
                    SIPADI = SIPADI & " " & G_SIPTUT / (NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger) & " as a_brmfiy,"
                    SIPADI = SIPADI & " 0 as a_kdv,"
                    SIPADI = SIPADI & " 0 as a_kdvtut,"
                    SIPADI = SIPADI & " 0 as a_isk,"
                    SIPADI = SIPADI & " 0 as a_isktut,"
                    SIPADI = SIPADI & " " & G_SIPTUT & " as a_tutar,"
                    SIPADI = SIPADI & " N'" & Replace(TextBox3.Text, "'", "''") & "' as a_ack,"
                    SIPADI = SIPADI & " 0 as a_bloke,"
                    SIPADI = SIPADI & " 0 as a_kesin;"
                    If SQL_KOS(SIPADI) Then
                        ' "G+" matches the 'G' line, and G_DEPO is the warehouse this document was
                        ' posted to.
                        BG.stok_miktar(NULN(TAB, 0, "a_cari_id"), NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger, "G+")
                        BG.depo_stok_miktar(G_DEPO, NULN(TAB, 0, "a_cari_id"), NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger, "G+") ' depoya göre stok hareket
                    End If
                End If
            End If
        End If

        ' Tag 1 branch mirrors the Tag 0 branch with directions swapped. Components enter G_DEPO
        ' on a type 51 document, then the output item leaves C_DEPO on a type 52 document.
        If Val(Label18.Tag) = 1 Then
            ' Here the entry id is taken first, since the entry document now carries the component
            ' lines.
            UG_51 = TSAY.MAX_FIS_SG(51, 1)
            CARI_ID = UG_51
            SIPADI = ""
            SIPADI = "INSERT INTO " & KUL.tper & "stkhmas"
            SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            SIPADI = SIPADI & " Select "
            SIPADI = SIPADI & " 'G' as a_gc,"
            SIPADI = SIPADI & " " & 51 & " as a_tur,"
            SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
            SIPADI = SIPADI & " 'UGF-" & CARI_ID & "' as a_kod,"
            SIPADI = SIPADI & " 'UGF-" & Replace(BELGE_NO, "'", "''") & "' as a_bno,"
            ' In this branch the descriptions carry the stock name and a fixed phrase, but not
            ' ACK.
            SIPADI = SIPADI & " '" & Replace(NULA(T_TAB, 0, "a_ciktistok"), "'", "''") & " Üretimden Giriş" & "' as a_ack,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
            SIPADI = SIPADI & " '' as a_cari_id,"
            SIPADI = SIPADI & " " & G_DEPO & " as a_ambar_id,"
            SIPADI = SIPADI & " 0 as a_isktop,"
            SIPADI = SIPADI & " 0 as a_kdvtop,"
            ' This starts at 0 and is filled by the UPDATE after the component loop, as in the
            ' other branch.
            SIPADI = SIPADI & " 0 as a_tuttop,"
            SIPADI = SIPADI & " " & KUL.KOD & " as a_cuser,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SIPADI = SIPADI & " " & KUL.KOD & " as a_muser,"
            SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SIPADI = SIPADI & " 0 as a_bloke,"
            SIPADI = SIPADI & " 0 as a_kesin;"
            ' A failed header insert here stops the branch before any line is written and before
            ' UC_52 is assigned.
            If SQL_KOS(SIPADI) Then
                SIPADI = ""
                SIPADI = "SELECT " & KUL.tper & "uagacmas.a_tur, " & KUL.tper & "uagacmas.a_id, " & KUL.tper & "uagacmas.a_kod, " & KUL.tper & "uagacmas.a_sipadi, " & KUL.tper & "uagacmas.a_adet, " & KUL.tper & "uagacmas.a_cari_id, "
                SIPADI = SIPADI & " " & KUL.tper & "uagacdet.a_stok_id , " & KUL.tper & "uagacdet.a_mik, " & KUL.tper & "uagacdet.a_brmfiy"
                SIPADI = SIPADI & " FROM " & KUL.tper & "uagacmas INNER JOIN"
                SIPADI = SIPADI & " " & KUL.tper & "uagacdet ON " & KUL.tper & "uagacmas.a_tur = " & KUL.tper & "uagacdet.a_tur AND "
                SIPADI = SIPADI & " " & KUL.tper & "uagacmas.a_id = " & KUL.tper & "uagacdet.a_id"
                SIPADI = SIPADI & " WHERE     (" & KUL.tper & "uagacmas.a_kod = N'" & Replace(TextBox6.Text, "'", "''") & "')"
                TAB = SQL_TABLO(SIPADI)
                ' The total is reset before the loop sums it again, using the same formula as the
                ' other branch.
                G_SIPTUT = 0
                For i As Integer = 0 To TAB.Rows.Count - 1
                    G_SIPTUT = G_SIPTUT + (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger) * NULD(TAB, i, "a_brmfiy")
                    SIPADI = ""
                    SIPADI = "INSERT INTO " & KUL.tper & "stkhdet"
                    SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    SIPADI = SIPADI & " Select "
                    ' Component lines are 'G' type 51 lines placed in G_DEPO, the reverse of the
                    ' Tag 0 branch.
                    SIPADI = SIPADI & " 'G' as a_gc,"
                    SIPADI = SIPADI & " " & 51 & " as a_tur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                    SIPADI = SIPADI & " " & 51 & " as a_fattur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_fatid,"
                    SIPADI = SIPADI & " " & i & " as a_sira,"
                    SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    SIPADI = SIPADI & " 0 as a_cari_id,"
                    SIPADI = SIPADI & " " & NULN(TAB, i, "a_stok_id") & " as a_stok_id,"
                    SIPADI = SIPADI & " " & G_DEPO & " as a_ambar_id,"
                    SIPADI = SIPADI & " " & NULD(TAB, i, "a_mik") * TNsayi10.D_Deger & " as a_mik,"
                    SIPADI = SIPADI & " " & NULD(TAB, i, "a_brmfiy") & " as a_brmfiy,"
                    SIPADI = SIPADI & " 0 as a_kdv,"
                    SIPADI = SIPADI & " 0 as a_kdvtut,"
                    SIPADI = SIPADI & " 0 as a_isk,"
                    SIPADI = SIPADI & " 0 as a_isktut,"
                    ' The line value is scaled quantity times unit price, the same product added
                    ' to G_SIPTUT above.
                    SIPADI = SIPADI & " " & (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger) * NULD(TAB, i, "a_brmfiy") & " as a_tutar,"
                    SIPADI = SIPADI & " '' as a_ack,"
                    SIPADI = SIPADI & " 0 as a_bloke,"
                    SIPADI = SIPADI & " 0 as a_kesin;"
                    ' The BG calls run only after a successful insert, with "G+" and G_DEPO
                    ' matching this line.
                    If SQL_KOS(SIPADI) Then
                        BG.stok_miktar(NULN(TAB, i, "a_stok_id"), (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger), "G+")
                        BG.depo_stok_miktar(G_DEPO, NULN(TAB, i, "a_stok_id"), (NULD(TAB, i, "a_mik") * TNsayi10.D_Deger), "G+") ' depoya göre stok hareket
                    End If
                Next
                ' Sets the entry header total to the summed component value. As in the other
                ' branch, its outcome is not acted on.
                SIPADI = "UPDATE " & KUL.tper & "stkhmas"
                SIPADI = SIPADI & " SET "
                SIPADI = SIPADI & " a_tuttop = " & G_SIPTUT & " "
                SIPADI = SIPADI & " WHERE "
                SIPADI = SIPADI & " a_tur = 51 AND "
                SIPADI = SIPADI & " a_id  = " & CARI_ID & " "
                If SQL_KOS(SIPADI) Then
                Else
                End If
                ' The consumption id is assigned to UC_52 only once this point is reached.
                UC_52 = TSAY.MAX_FIS_SC(52, 1)
                CARI_ID = UC_52
                SIPADI = ""
                SIPADI = "INSERT INTO " & KUL.tper & "stkhmas"
                SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
                SIPADI = SIPADI & " Select "
                SIPADI = SIPADI & " 'C' as a_gc,"
                SIPADI = SIPADI & " " & 52 & " as a_tur,"
                SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                SIPADI = SIPADI & " 'UCF-" & CARI_ID & "' as a_kod,"
                SIPADI = SIPADI & " 'UCF-" & Replace(BELGE_NO, "'", "''") & "' as a_bno,"
                SIPADI = SIPADI & " '" & Replace(NULA(T_TAB, 0, "a_ciktistok"), "'", "''") & " Üretim İçin Mal Sarfiyatı" & "' as a_ack,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                SIPADI = SIPADI & " '' as a_cari_id,"
                SIPADI = SIPADI & " " & C_DEPO & " as a_ambar_id,"
                SIPADI = SIPADI & " 0 as a_isktop,"
                SIPADI = SIPADI & " 0 as a_kdvtop,"
                ' The consumption header carries the same G_SIPTUT value as the entry header, so
                ' both documents total the same.
                SIPADI = SIPADI & " " & G_SIPTUT & " as a_tuttop,"
                SIPADI = SIPADI & " " & KUL.KOD & " as a_cuser,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
                SIPADI = SIPADI & " " & KUL.KOD & " as a_muser,"
                SIPADI = SIPADI & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                SIPADI = SIPADI & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
                SIPADI = SIPADI & " 0 as a_bloke,"
                SIPADI = SIPADI & " 0 as a_kesin;"
                If SQL_KOS(SIPADI) Then
                    SIPADI = ""
                    SIPADI = "INSERT INTO " & KUL.tper & "stkhdet"
                    SIPADI = SIPADI & " (a_gc, a_tur, a_id, a_fattur, a_fatid, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin) "
                    SIPADI = SIPADI & " Select "
                    SIPADI = SIPADI & " 'C' as a_gc,"
                    SIPADI = SIPADI & " " & 52 & " as a_tur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_id,"
                    SIPADI = SIPADI & " " & 52 & " as a_fattur,"
                    SIPADI = SIPADI & " " & CARI_ID & " as a_fatid,"
                    ' As in the other branch, the single output-item line is numbered 1.
                    SIPADI = SIPADI & " " & 1 & " as a_sira,"
                    SIPADI = SIPADI & " N'" & TTAR.TR2UK(TextBox5.Text) & "' as a_tarih,"
                    SIPADI = SIPADI & " 0 as a_cari_id,"
                    ' The output item is read from row 0's a_cari_id and leaves C_DEPO in the
                    ' quantity the Tag 0 branch would have entered.
                    SIPADI = SIPADI & " " & NULN(TAB, 0, "a_cari_id") & " as a_stok_id,"
                    SIPADI = SIPADI & " " & C_DEPO & " as a_ambar_id,"
                    SIPADI = SIPADI & " " & NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger & " as a_mik,"
                    ' The unit price is derived the same way as in the Tag 0 branch: total divided
                    ' by a_adet times D_Deger.
                    SIPADI = SIPADI & " " & G_SIPTUT / (NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger) & " as a_brmfiy,"
                    SIPADI = SIPADI & " 0 as a_kdv,"
                    SIPADI = SIPADI & " 0 as a_kdvtut,"
                    SIPADI = SIPADI & " 0 as a_isk,"
                    SIPADI = SIPADI & " 0 as a_isktut,"
                    SIPADI = SIPADI & " " & G_SIPTUT & " as a_tutar,"
                    SIPADI = SIPADI & " N'" & Replace(TextBox3.Text, "'", "''") & "' as a_ack,"
                    SIPADI = SIPADI & " 0 as a_bloke,"
                    SIPADI = SIPADI & " 0 as a_kesin;"
                    If SQL_KOS(SIPADI) Then
                        ' "C+" matches the 'C' line, and C_DEPO is the warehouse this consumption
                        ' was posted to.
                        BG.stok_miktar(NULN(TAB, 0, "a_cari_id"), NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger, "C+")
                        BG.depo_stok_miktar(C_DEPO, NULN(TAB, 0, "a_cari_id"), NULD(TAB, 0, "a_adet") * TNsayi10.D_Deger, "C+") ' depoya göre stok hareket
                    End If
                End If
            End If
        End If
    End Sub
End Class

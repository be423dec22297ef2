' Holds sales-invoice members that work on the form's shared state: XGrid1 rows, the document type
' in FTUR.Tag, the id in K_ID, the date in TextBox5 and the saved-or-new marker in KADON.Text.
' Line recalculation and the write-back of one grid row to stkcdet work per row, keyed by type, id
' and the row's sira. Before an invoice is deleted, irsaliye_coz releases the waybill lines it
' billed. Risk_Limiti_Hesapla works out a customer's remaining credit room from the cari card, and
' Mesaj_Yolla sends a limit warning to users. The detail, stock-sufficiency and extra-note dialogs
' receive the current document's type and id.
Imports eyaz
Imports eyaz.eyazdll4

' Members of the sales invoice that its other pieces call, as on the
' sibling document forms (FATURA_SAT_BAR, IRSALIYE_SAT, SIPARIS).
Partial Public Class FATURA_SAT

    ''' <summary>Recalculates one line; see Belge_Ortak.Fatura_Kalem_Hesapla.</summary>
    Public Sub T_KALEM_HESAPLA(ByVal SATIR As Integer, ByVal KDV_DH As String, ByVal CA As String)
        ' Only forwards the call, adding the form's BASAMAK to the arguments.
        Fatura_Kalem_Hesapla(XGrid1, SATIR, KDV_DH, CA, BASAMAK)
    End Sub

    ''' <summary>
    ''' Writes one grid row back to its stkcdet line (as IRSALIYE_SAT.T_kalem_guncelle does, with the
    ''' invoice's ÖİV). The line is found by form type, document id and the row's sira. A row of a
    ''' linked waybill (itur, ino) is left alone: its sira counts in that waybill.
    ''' </summary>
    Public Sub T_kalem_guncelle(ByVal Satirx As Integer)
        Dim S As String
        ' Rows whose itur is 0 or equal to the form's type are written. Any other nonzero itur
        ' marks a waybill row, and that row is skipped.
        If XGrid1.X_NULN(Satirx, "itur") <> 0 AndAlso XGrid1.X_NULN(Satirx, "itur") <> Val(FTUR.Tag) Then Exit Sub
        S = "UPDATE " & KUL.tper & "stkcdet SET"
        S &= " a_sirano = @SIRANO, a_tarih = @TARIH, a_cari_id = @CARI, a_stok_id = @STOK, a_ambar_id = @AMBAR,"
        S &= " a_mik = @MIK, a_brmfiy = @BRMFIY, a_kdv = @KDV, a_kdvtut = @KDVTUT,"
        S &= " a_isk = @ISK, a_isk1 = @ISK1, a_isk2 = @ISK2, a_isk3 = @ISK3, a_isk4 = @ISK4, a_isk5 = @ISK5, a_isktut = @ISKTUT,"
        S &= " a_tutar = @TUTAR, a_ack = @ACK, a_perid = @PERID, a_fatfiyat = @FATFIYAT, a_indirim = @INDIRIM,"
        S &= " a_gsisko = @GSISKO, a_gsiskt = @GSISKT, a_did = @DID, a_dtut = @DTUT, a_dkur = @DKUR,"
        S &= " a_sbrm = @SBRM, a_sbrmcrp = @SBRMCRP, a_sbrmmik = @SBRMMIK, a_sbrmfiy = @SBRMFIY,"
        ' The update always clears a_bloke and a_kesin, whatever the grid holds.
        S &= " a_otv = @OTV, a_otvtut = @OTVTUT, a_oivy = @OIVY, a_oivt = @OIVT, a_bloke = 0, a_kesin = 0"
        ' If no stkcdet line has this type, id and sira, the statement changes nothing and no line
        ' is inserted.
        S &= " WHERE a_tur = @TUR AND a_id = @ID AND a_sira = @SIRA"
        With XGrid1
            ' Customer and date come from the header (TextBox19.Tag, TextBox5), not from the row,
            ' so every updated line takes the header's current values.
            Global.SqlServer.Veritabani.Calistir(B_SQL, S,
                "@SIRANO", .X_NULN(Satirx, "sirano"), "@TARIH", Tarih_Prm(TextBox5.Text), "@CARI", Val(TextBox19.Tag),
                "@STOK", .X_NULN(Satirx, "sid"), "@AMBAR", .X_NULN(Satirx, "a_ambar_id"),
                "@MIK", .X_NULD(Satirx, "smik"), "@BRMFIY", .X_NULD(Satirx, "sfiyat"), "@KDV", .X_NULD(Satirx, "skdvo"), "@KDVTUT", .X_NULD(Satirx, "tut_kdv"),
                "@ISK", .X_NULD(Satirx, "sisko"), "@ISK1", .X_NULD(Satirx, "sisko1"), "@ISK2", .X_NULD(Satirx, "sisko2"),
                "@ISK3", .X_NULD(Satirx, "sisko3"), "@ISK4", .X_NULD(Satirx, "sisko4"), "@ISK5", .X_NULD(Satirx, "sisko5"), "@ISKTUT", .X_NULD(Satirx, "tut_isk"),
                "@TUTAR", .X_NULD(Satirx, "tut_top"), "@ACK", .X_NULA(Satirx, "sack"), "@PERID", .X_NULN(Satirx, "per_id"),
                "@FATFIYAT", .X_NULD(Satirx, "a_fatfiyat"), "@INDIRIM", .X_NULD(Satirx, "a_indirim"),
                "@GSISKO", .X_NULD(Satirx, "a_gsisko"), "@GSISKT", .X_NULD(Satirx, "a_gsiskt"),
                "@DID", .X_NULN(Satirx, "sdovtur"), "@DTUT", .X_NULD(Satirx, "sdovtut"), "@DKUR", .X_NULD(Satirx, "sdovkur"),
                "@SBRM", .X_NULA(Satirx, "sabirim"), "@SBRMCRP", .X_NULD(Satirx, "sbrmcarp"), "@SBRMMIK", .X_NULD(Satirx, "sbrmmik"), "@SBRMFIY", .X_NULD(Satirx, "sbrmfiy"),
                "@OTV", .X_NULD(Satirx, "otvy"), "@OTVTUT", .X_NULD(Satirx, "otvt"), "@OIVY", .X_NULD(Satirx, "oivy"), "@OIVT", .X_NULD(Satirx, "oivt"),
                "@TUR", Val(FTUR.Tag), "@ID", Val(K_ID.Text), "@SIRA", .X_NULN(Satirx, "sira"))
        End With
    End Sub

    ''' <summary>
    ''' Unties the waybills billed into invoice (tur, id) before it is deleted: their lines point at
    ''' their own document again (a_fattur = a_tur, a_fatid = a_id), as lines that no invoice holds do.
    ''' </summary>
    Public Sub irsaliye_coz(ByVal tur As Long, ByVal id As Long)
        ' The same release runs over all three detail tables. The a_tur <> @TUR test keeps the
        ' invoice's own lines pointing at the invoice, and only the other documents' lines go back
        ' to themselves.
        For Each tablo As String In New String() {"stkhdet", "stkcdet", "stkgdet"}
            Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & tablo & " SET a_fattur = a_tur, a_fatid = a_id WHERE a_fattur = @TUR AND a_fatid = @ID AND a_tur <> @TUR", "@TUR", tur, "@ID", id)
        Next
    End Sub

    ''' <summary>Quick action 01: the invoice's detail information (FATURA_DETBIL), as the waybill forms open it.</summary>
    Sub HIZ_DETAYBILGI()
        Dim F_B_Giris As New FATURA_DETBIL
        F_B_Giris.K_ID.Text = K_ID.Text
        F_B_Giris.FTUR.Text = FTUR.Text
        F_B_Giris.FTUR.Tag = FTUR.Tag
        F_B_Giris.K_TAR.Text = TextBox5.Text
        ' "C" marks the outgoing direction, as the return invoice does. The purchase invoice
        ' passes "G".
        F_B_Giris.K_GC.Text = "C"
        F_B_Giris.ShowDialog()
        TextBox9.Focus()
    End Sub

    ''' <summary>Quick action 15: stock sufficiency of the saved lines, as IRSALIYE_SAT asks it.</summary>
    Public Sub LStok_Yeterlilik()
        ' A new, unsaved document has no stored lines to check against stock.
        If KKON.Text = X_YENI_KAYIT Then
            SORU("Uyarı", "Kaydedilmemiş belgede Stok Yeterliliği Sorgulanamaz.", "T")
            Exit Sub
        End If
        Dim FORM As New Stok_Yeterlilik
        FORM.MODUL = "CIKIS"
        FORM.XTUR = Val(FTUR.Tag)
        FORM.XID = Val(K_ID.Text)
        FORM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Tells the users whose group type is 1 that this invoice passes the customer's risk limit
    ''' (as the order form's Mesaj_Yolla does).
    ''' </summary>
    Sub Mesaj_Yolla(RLIM As Double, BAKI As Double, BAKT As String)
        Dim A_MESAJ As String = ""
        Dim K_TABLO As DataTable
        A_MESAJ &= " Konu        : Risk Limiti Aşımı " & vbNewLine
        A_MESAJ &= " Fat.Tur     : " & FTUR.Text & vbNewLine
        A_MESAJ &= " Fat.Tar     : " & TextBox5.Text & vbNewLine
        A_MESAJ &= " Fat.İş.No   : " & TextBox7.Text & vbNewLine
        A_MESAJ &= " Fat.Bl.No   : " & TextBox8.Text & vbNewLine
        A_MESAJ &= " Cari Hesap  : " & TextBox19.Text & " // " & Label27.Text & vbNewLine
        A_MESAJ &= " Fat.Tutari  : " & Label5.Text & vbNewLine
        A_MESAJ &= " Cari Bakiye : " & BAKI & " (" & BAKT & ")" & vbNewLine
        A_MESAJ &= " Cari Limit  : " & RLIM & vbNewLine
        ' Every user in a group of type 1 gets the same text. If no such group exists, no message
        ' is sent.
        K_TABLO = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT tbl_user.a_id FROM tbl_user INNER JOIN tbl_user_grp ON tbl_user_grp.a_id = tbl_user.a_grpid WHERE tbl_user_grp.a_tur = 1")
        For r1 As Integer = 0 To K_TABLO.Rows.Count - 1
            Mesaj_Gonder(NULN(K_TABLO, r1, "a_id"), A_MESAJ)
        Next
    End Sub

    ''' <summary>
    ''' Returns the customer's remaining risk room, or 0 when a_risk is 0. Example: limit 10000,
    ''' portfolio 2000, balance 3000. With type "B" this gives 10000 − 2000 − 3000 = 5000. With type
    ''' "A" it gives 3000 + (10000 − 2000) = 11000.
    ''' </summary>
    Function Risk_Limiti_Hesapla(C_ID As Long) As Double
        Dim RISK As Double = 0
        Dim RISK_LIM As Double = 0
        Dim BAKIYE As Double = 0
        Dim R_SIP_TUTAR As Double = 0
        Dim Bakiye_tur As String = ""

        Dim Sorgu As String = ""
        Dim TBLL As New DataTable
        Dim TBL_CARI As New DataTable
        Dim Risk_LIMITI As Double = 0

        Sorgu = ""
        Sorgu = "SELECT a_id, a_kod, a_adi , a_risk, a_risklim, a_bakiye, a_bakiyetur "
        Sorgu = Sorgu + " FROM " + eyaz.KUL.tfrm + "cari"
        Sorgu = Sorgu + " WHERE a_id = " & C_ID & ""

        TBL_CARI = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
        RISK = eyaz.NULD(TBL_CARI, 0, "a_risk")
        If RISK <> 0 Then
            RISK_LIM = eyaz.NULD(TBL_CARI, 0, "a_risklim")
            BAKIYE = eyaz.NULD(TBL_CARI, 0, "a_bakiye")
            Bakiye_tur = eyaz.NULA(TBL_CARI, 0, "a_bakiyetur")

            ' Only when parameter 057 is set to "Hayır" are the customer's ÇG and SG bordro lines
            ' in "Portföyde" state summed and taken off the limit. Otherwise that sum is 0.
            If Parametre(-1, "057") = XL_Hayir Then
                Sorgu = "SELECT  SUM(Det.a_tutar) AS TOPLAM"
                Sorgu += " FROM "
                Sorgu += " " + eyaz.KUL.tfrm + "bordro AS Mas INNER JOIN"
                Sorgu += " " + eyaz.KUL.tfrm + "bordrodetay AS Det ON Mas.a_tur = Det.a_tur AND Mas.a_id = Det.a_masterid"
                Sorgu += " WHERE (Mas.a_tur = N'ÇG' OR Mas.a_tur = N'SG') AND (Mas.a_cariid = " & C_ID & ") AND (Det.a_durum = N'Portföyde')"
                TBLL = eyaz.SQL_TABLO(Sorgu, "T", False, False, False)
                R_SIP_TUTAR = eyaz.NULD(TBLL, 0, "TOPLAM")
            Else
                R_SIP_TUTAR = 0
            End If

            ' An empty balance type is treated like "B", so the balance is subtracted. A type
            ' other than "A", "B" or empty leaves the result at 0.
            If Bakiye_tur = "B" Or Bakiye_tur = "" Then
                Risk_LIMITI = RISK_LIM - R_SIP_TUTAR - BAKIYE
            End If
            If Bakiye_tur = "A" Then
                Risk_LIMITI = BAKIYE + (RISK_LIM - R_SIP_TUTAR)
            End If
        Else
            Risk_LIMITI = 0
        End If
        Return Risk_LIMITI
    End Function

    Sub HIZ_EKNOTLAR()
        ' Notes are stored against the saved document's id, so an unsaved one is refused.
        If KKON.Text = X_YENI_KAYIT Then SORU("Uyarı", "Kaydedilmemiş belgeye Eknot girilemez. Önce belgeyi kaydedin.", "T") : Exit Sub

        Dim K As New EK_NOTLAR
        K.TextBox7.Text = TextBox7.Text
        K.TextBox7.Tag = K_ID.Text
        K.FTUR.Text = FTUR.Text
        K.FTUR.Tag = FTUR.Tag

        ' The number, id and type are set on the dialog before not_oku runs and the dialog opens.
        K.not_oku()
        K.ShowDialog()
        TextBox9.Focus()
    End Sub

End Class

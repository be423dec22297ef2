Imports eyaz.eyazdll4

''' <summary>The cheque and note slips' status records (csislem), as the slip copy writes them.</summary>
Public Class CS_Brd

    ''' <summary>
    ''' Writes the status record of a card on a slip line: the slip (Mas_Id), its detail row
    ''' (Det_Id), the card (Kart_Id) and the transaction type (Istur_Id), whose status (csistur
    ''' a_durumid) becomes the card's present status; the card's due and issue dates go with it.
    ''' Yer_Tur / Yer_Id name the cash box ("K") or bank ("B") the source status was paid through,
    ''' whose cash document is not copied, so the record has none. Devir "E" marks a carried-over
    ''' status. Returns the new record's id.
    ''' </summary>
    Public Function Durum_Islem_Ekle(ByVal Mas_Id As Long, ByVal Det_Id As Long, ByVal Kart_Id As Long, ByVal Istur_Id As Long, ByVal Yer_Tur As String, ByVal Yer_Id As Long, ByVal Devir As String) As Long
        Dim Durum As Long = NULN(Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_durumid FROM " & KUL.tper & "csistur WHERE a_id = @ID", "@ID", Istur_Id), 0, "a_durumid")
        Dim Kart As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_vadetar, a_tanzimtar FROM " & KUL.tper & "cskart WHERE a_id = @ID", "@ID", Kart_Id)
        Dim Yeni As DataTable
        Yeni = Global.SqlServer.Veritabani.Tablo(B_SQL, "INSERT INTO " & KUL.tper & "csislem (a_key, a_masid, a_bdetid, a_kartid, a_isturid, a_durum, a_vadetar, a_tanzimtar, a_cuser, a_cdate, a_ack, a_ngc_tur, a_ngc_id)" &
            " VALUES (N'', @MAS, @DET, @KART, @ISTUR, @DURUM, @VADE, @TANZIM, @USER, @TARIH, @ACK, 0, 0) SELECT SCOPE_IDENTITY() AS DEGER",
            "@MAS", Mas_Id, "@DET", Det_Id, "@KART", Kart_Id, "@ISTUR", Istur_Id, "@DURUM", Durum,
            "@VADE", If(Kart.Rows.Count = 0, DBNull.Value, Kart.Rows(0)("a_vadetar")), "@TANZIM", If(Kart.Rows.Count = 0, DBNull.Value, Kart.Rows(0)("a_tanzimtar")),
            "@USER", CLng(Val(KUL.KOD)), "@TARIH", Date.Now, "@ACK", If(Devir = "E", "Devir", ""))
        Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tper & "cskart SET a_durum = @DURUM WHERE a_id = @ID", "@DURUM", Durum, "@ID", Kart_Id)
        Return NULN(Yeni, 0, "DEGER")
    End Function
End Class

' Two maintenance routines for the form, both working on the cash-movement table (prefix
' KUL.tper). CARI_HATA_BUL creates view VIEW11, which totals type 23 and 24 movements per account
' next to the account's stored balances, then reads that view into a report. BANKA_VISA_TAHSILAT
' fills in missing value dates for types 65 and 66. It then walks every type 65 row: it either
' copies the row as type 97 or deletes the type 66 rows linked to it.
Imports eyaz.eyazdll4

Partial Public Class A_BAKIM_H
    Inherits System.Windows.Forms.Form

    Public Sub CARI_HATA_BUL()
        Dim SQLSTR As String
        Dim TBL As New DataTable
        Dim TBL_OLUSTUR As New RAPOR_YARAT
        SQLSTR = ""
        ' The account table uses prefix KUL.tfrm and the movement table uses KUL.tper, so the view
        ' joins tables from two prefixes; RAPOR_YARAT.OLUSTUR receives both the statement and the
        ' view name.
        SQLSTR = "CREATE VIEW dbo.VIEW11"
        SQLSTR = SQLSTR + " AS"
        SQLSTR = SQLSTR + " SELECT TOP 100 PERCENT dbo." + KUL.tfrm + "cari.a_kod, dbo." + KUL.tfrm + "cari.a_adi, dbo." + KUL.tfrm + "cari.a_bbakiye As K_Borc, dbo." + KUL.tfrm + "cari.a_abakiye As K_Alacak, "
        ' Type 24 adds to Borc and type 23 adds to Alacak. For example, rows of type 24 for 100
        ' and type 23 for 40 give Borc 100 and Alacak 40.
        SQLSTR = SQLSTR + " SUM(CASE a_tur WHEN 23 THEN 0 WHEN 24 THEN a_mebla END) AS Borc, SUM(CASE a_tur WHEN 23 THEN a_mebla WHEN 24 THEN 0 END) AS Alacak "
        SQLSTR = SQLSTR + " FROM dbo." + KUL.tper + "nakitgc INNER JOIN"
        SQLSTR = SQLSTR + " dbo." + KUL.tfrm + "cari ON dbo." + KUL.tper + "nakitgc.a_cari_id = dbo." + KUL.tfrm + "cari.a_id"
        SQLSTR = SQLSTR + " WHERE (dbo." + KUL.tper + "nakitgc.a_tur = 24 OR"
        SQLSTR = SQLSTR + " dbo." + KUL.tper + "nakitgc.a_tur = 23)"
        SQLSTR = SQLSTR + " GROUP BY dbo." + KUL.tfrm + "cari.a_kod, dbo." + KUL.tfrm + "cari.a_adi, dbo." + KUL.tfrm + "cari.a_bbakiye, dbo." + KUL.tfrm + "cari.a_abakiye"
        TBL_OLUSTUR.OLUSTUR(SQLSTR, "VIEW11")
        SQLSTR = ""
        SQLSTR = SQLSTR + "SELECT a_kod, a_adi, Borc, Alacak, K_Borc, K_Alacak, "
        ' H_BAK is the balance computed from movements (60 in the example) and K_BAK comes from
        ' the stored columns, so placing them side by side shows accounts whose stored balance
        ' disagrees.
        SQLSTR = SQLSTR + " (Borc - Alacak) As H_BAK, (K_Borc - K_Alacak) As K_BAK"
        SQLSTR = SQLSTR + " FROM VIEW11"
        SQLSTR = SQLSTR + " Order By a_kod"
        TBL = SQL_TABLO(SQLSTR, "VERI", True, True, True)
        Dim RP As New FR_Goster
        RP.R_TUR = "DATA"
        RP.R_DOSYA = "r_cbakim.frx"
        RP.R_VERI = TBL
        RP.R_SQL = ""
        RP.MdiParent = F_ANA
        RP.Show()
        FARE(Me, 0)
        TextBox1.Focus()
    End Sub

    Public Sub BANKA_VISA_TAHSILAT()
        Dim SQLSTR As String = ""
        Dim TBL As New DataTable
        Dim I As Integer = 0

        ' Rows with a null a_vtarih take a_tarih as their value date; rows that already have a
        ' value date keep it.
        SQLSTR = "Update " + KUL.tper + "nakitgc"
        SQLSTR = SQLSTR + " SET a_vtarih = a_tarih"
        SQLSTR = SQLSTR + " WHERE (a_tur = 65) AND (a_vtarih IS NULL)"
        SQL_KOS(SQLSTR, False)

        SQLSTR = "Update " + KUL.tper + "nakitgc"
        SQLSTR = SQLSTR + " SET a_vtarih = a_tarih"
        SQLSTR = SQLSTR + " WHERE (a_tur = 66) AND (a_vtarih IS NULL)"
        SQL_KOS(SQLSTR, False)
        SQLSTR = ""
        SQLSTR = "SELECT a_tur, a_id, a_gc, a_banka_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_tektal, a_taksay, a_bloke"
        SQLSTR = SQLSTR + " FROM " + KUL.tper + "nakitgc"
        SQLSTR = SQLSTR + " WHERE (a_tur = 65) "
        TBL = SQL_TABLO(SQLSTR, "t", False, False, False)
        For I = 0 To TBL.Rows.Count - 1
            ' Unblocked rows get a copy inserted as type 97 with the same a_id, a_bloke set to 0
            ' and a_vtarih set to a_tarih.
            If NULN(TBL, I, "a_bloke") = 0 Then
                SQLSTR = ""
                SQLSTR = "INSERT INTO " + KUL.tper + "nakitgc "
                SQLSTR = SQLSTR + " ("
                SQLSTR = SQLSTR + "a_tur, a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, A_ACK, a_mebla, a_odenen, a_yer, a_yerid, a_yertur,"
                SQLSTR = SQLSTR + "a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_did, a_dtut, a_dkur, a_vtarih, a_masmer, a_masyer, a_tektal, a_taksay, a_sube_id"
                SQLSTR = SQLSTR + " )"
                SQLSTR = SQLSTR + " SELECT  97 As a_tur, a_id, a_gc, a_kasa_id, a_cari_id, a_banka_id, a_personel_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_odenen, a_yer, a_yerid, a_yertur, "
                SQLSTR = SQLSTR + " a_odyer, a_odid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, 0 As a_bloke, a_did, a_dtut, a_dkur, a_tarih As a_vtarih, a_masmer, a_masyer, a_tektal, a_taksay, a_sube_id"
                SQLSTR = SQLSTR + " FROM " + KUL.tper + "nakitgc "
                SQLSTR = SQLSTR + " WHERE (a_tur = 65) AND (a_id = " + CStr(NULN(TBL, I, "a_id")) + ")"
                SQL_KOS(SQLSTR, False)
            Else
                ' Blocked rows instead lose every type 66 row whose a_yertur is 65 and whose
                ' a_yerid points back to this row's a_id.
                SQLSTR = "DELETE "
                SQLSTR = SQLSTR + " FROM " + KUL.tper + "nakitgc "
                SQLSTR = SQLSTR + " WHERE (a_tur = 66) AND (a_yertur = 65) and (a_yerid = " + CStr(NULN(TBL, I, "a_id")) + ")"
                SQL_KOS(SQLSTR, False)
            End If
        Next
    End Sub
End Class

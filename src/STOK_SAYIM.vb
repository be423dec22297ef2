' Turns the quantity differences stored for one stock count into a stock correction voucher.
' Fis_Ekle reads the count's detail rows, joined to the stock table, and takes a new voucher
' number. It then inserts one header row, and one detail row for each eligible stock item. Each
' written quantity is passed to BG's two stock methods. Finally the summed amount is written back
' into the header. The count id, voucher date and warehouse are read from TextBox3, Ttextbox3 and
' HL_LISTE1.T_Kod.Tag, so these must hold values before the call.
Imports eyaz.eyazdll4

Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    ''' <summary>
    ''' Its T_Kod.Tag supplies the warehouse id, read through Val, for the header, every detail row
    ''' and the per-warehouse stock update.
    ''' </summary>
    Friend WithEvents HL_LISTE1 As HL_LISTE
    Friend WithEvents TextBox3 As TextBox
    ''' <summary>
    ''' Its inner TextBox1 text is the date written to the header and to every detail row.
    ''' </summary>
    Friend WithEvents Ttextbox3 As eyaz.TbTarih

    ''' <summary>
    ''' Returns the new voucher number, or -1 when the count has no matching rows. With a GC other
    ''' than "G" or "C", neither block runs, so the result is 0. In that case a header row with
    ''' a_tur 0 and a_id 0 is still inserted, and no detail rows follow, because the new DataTable
    ''' is empty.
    ''' </summary>
    Public Function Fis_Ekle(ByVal GC As String) As Long
        Dim SQT As String = ""
        Dim SQL As DataTable = New DataTable
        Dim miktar As Double = 0
        Dim miktar_top As Double = 0
        Dim tur As Long = 0
        Dim FISNO As Long = 0
        Dim k As Long = 0

        If GC = "G" Then

            tur = 8

            SQT = ""

            SQT = "SELECT "
            SQT = SQT & " SAY.a_id, "
            SQT = SQT & " SAY.a_sira, "
            SQT = SQT & " SAY.a_depo_id, "
            SQT = SQT & " SAY.a_stok_id, "
            SQT = SQT & " SAY.a_tarih, "
            SQT = SQT & " SAY.a_mevcut, "
            SQT = SQT & " SAY.a_sayilan, "
            SQT = SQT & " SAY.a_miktar, "
            SQT = SQT & " SAY.a_mikdur, "
            SQT = SQT & " SAY.a_fiyat, "
            SQT = SQT & " SAY.a_tutar, "
            SQT = SQT & " SAY.a_kesin, "
            SQT = SQT & " SAY.a_serilot, "
            SQT = SQT & " SAY.a_serilotmik, "
            SQT = SQT & " SAY.a_seriparti, "
            SQT = SQT & " SAY.a_seriack, "
            SQT = SQT & " STK.a_selo, "
            SQT = SQT & " STK.a_birim "
            SQT = SQT & " FROM "
            SQT = SQT & " " & KUL.tper & "stsaydet AS SAY INNER JOIN"
            SQT = SQT & " " & KUL.tfrm & "stok AS STK ON SAY.a_stok_id = STK.a_id"
            ' For "G" only rows with a positive a_miktar are read. Val turns a non-numeric count
            ' id into 0.
            SQT = SQT & " WHERE SAY.a_id = " & Val(TextBox3.Text) & " AND SAY.a_miktar > 0"
            SQT = SQT & " ORDER BY SAY.a_sira DESC"

            SQL = SQL_TABLO(SQT, "TABLO", False, False, False)
            ' This reads as (Rows.Count > 0) = False. The function leaves before any number is
            ' taken or anything is written.
            If SQL.Rows.Count > 0 = False Then
                Fis_Ekle = -1
                Exit Function
            End If
            FISNO = TSAY.MAX_FIS_SG(tur, 1)
            Fis_Ekle = FISNO
        End If

        If GC = "C" Then

            tur = 4

            SQT = "SELECT "
            SQT = SQT & " SAY.a_id, "
            SQT = SQT & " SAY.a_sira, "
            SQT = SQT & " SAY.a_depo_id, "
            SQT = SQT & " SAY.a_stok_id, "
            SQT = SQT & " SAY.a_tarih, "
            SQT = SQT & " SAY.a_mevcut, "
            SQT = SQT & " SAY.a_sayilan, "
            SQT = SQT & " SAY.a_miktar, "
            SQT = SQT & " SAY.a_mikdur, "
            SQT = SQT & " SAY.a_fiyat, "
            SQT = SQT & " SAY.a_tutar, "
            SQT = SQT & " SAY.a_kesin, "
            SQT = SQT & " SAY.a_serilot, "
            SQT = SQT & " SAY.a_serilotmik, "
            SQT = SQT & " SAY.a_seriparti, "
            SQT = SQT & " SAY.a_seriack, "

            SQT = SQT & " STK.a_selo, "
            SQT = SQT & " STK.a_birim "
            SQT = SQT & " FROM "
            SQT = SQT & " " & KUL.tper & "stsaydet AS SAY INNER JOIN"
            SQT = SQT & " " & KUL.tfrm & "stok AS STK ON SAY.a_stok_id = STK.a_id"
            ' The mirror of the "G" query: for "C" only rows with a negative a_miktar are read.
            SQT = SQT & " WHERE SAY.a_id = " & Val(TextBox3.Text) & " AND SAY.a_miktar < 0"
            SQT = SQT & " ORDER BY SAY.a_sira DESC"

            SQL = SQL_TABLO(SQT, "TABLO", False, False, False)

            If SQL.Rows.Count > 0 = False Then
                Fis_Ekle = -1
                Exit Function
            End If

            FISNO = TSAY.MAX_FIS_SC(tur, 1)

            Fis_Ekle = FISNO

        End If

        SQT = ""

        SQT = "INSERT INTO " & KUL.tper & "stkhmas"
        SQT = SQT & " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
        SQT = SQT & " Select "
        SQT = SQT & " N'" & GC & "' as a_gc,"
        SQT = SQT & " " & tur & " as a_tur,"
        SQT = SQT & " " & FISNO & " as a_id,"
        SQT = SQT & " N'" & FISNO & "' as a_kod,"
        ' For FISNO 57 this gives a_kod '57' and a_bno 'S-57'.
        SQT = SQT & " 'S-" & FISNO & "' as a_bno,"
        SQT = SQT & " 'Stok Sayım Düzeltme Fişi' as a_ack,"
        ' Single quotes are doubled so the date text cannot end the SQL string literal.
        SQT = SQT & " N'" & Replace(TTAR.TR2UK(Ttextbox3.TextBox1.Text), "'", "''") & "' as a_tarih,"
        SQT = SQT & " '' as a_cari_id,"
        SQT = SQT & " " & Val(HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
        SQT = SQT & " 0 as a_isktop,"
        SQT = SQT & " 0 as a_kdvtop,"
        SQT = SQT & " 0 as a_tuttop,"
        SQT = SQT & " " & KUL.KOD & " as a_cuser,"
        SQT = SQT & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
        SQT = SQT & " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
        SQT = SQT & " " & KUL.KOD & " as a_muser,"
        SQT = SQT & " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
        SQT = SQT & " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
        SQT = SQT & " 0 as a_bloke,"
        SQT = SQT & " 1 as a_kesin;"

        ' Detail rows and stock updates happen only if the header insert succeeds. Otherwise the
        ' function still returns FISNO, with no lines written.
        If SQL_KOS(SQT) = True Then

            miktar_top = 0

            For k = 0 To SQL.Rows.Count - 1

                ' Rows whose stock has a_selo 1 are skipped. Because a_sira comes from k+1, that
                ' line number is left unused.
                If NULN(SQL, k, "a_selo") = 1 Then Continue For

                If GC = "C" Then
                    ' A "C" difference of -3 becomes 3, so both voucher kinds store positive
                    ' quantities and GC carries the direction.
                    miktar = NULD(SQL, k, "a_miktar") * -1
                End If

                If GC = "G" Then
                    miktar = NULD(SQL, k, "a_miktar")
                End If

                SQT = ""
                SQT = "INSERT INTO " & KUL.tper & "stkhdet"
                SQT = SQT & " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                SQT = SQT & " Select "

                SQT = SQT & " N'" & GC & "' as a_gc,"
                SQT = SQT & " " & tur & " as a_tur,"
                SQT = SQT & " " & FISNO & " as a_id,"
                SQT = SQT & " " & k + 1 & " as a_sira,"
                SQT = SQT & " N'" & Replace(TTAR.TR2UK(Ttextbox3.TextBox1.Text), "'", "''") & "' as a_tarih,"
                SQT = SQT & " 0 as a_cari_id,"
                SQT = SQT & " " & NULN(SQL, k, "a_stok_id") & " as a_stok_id,"
                SQT = SQT & " " & Val(HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
                SQT = SQT & " " & miktar & " as a_mik,"
                SQT = SQT & " " & NULD(SQL, k, "a_fiyat") & " as a_brmfiy,"
                SQT = SQT & " 0 as a_kdv,"
                SQT = SQT & " 0 as a_kdvtut,"
                SQT = SQT & " 0 as a_isk,"
                SQT = SQT & " 0 as a_isktut,"
                ' The line amount is quantity times unit price, for example 3 × 12.5 = 37.5.
                SQT = SQT & " " & miktar * NULD(SQL, k, "a_fiyat") & "  as a_tutar,"
                SQT = SQT & " N'" & "' as a_ack,"
                SQT = SQT & " 0 as a_bloke,"
                SQT = SQT & " 0 as a_kesin,"
                SQT = SQT & " N'" & Replace(NULA(SQL, k, "a_birim"), "'", "''") & "' as a_sbrm,"
                ' With a factor of 1, the unit quantity and unit price repeat a_mik and a_brmfiy.
                SQT = SQT & " 1 as a_sbrmcrp,"
                SQT = SQT & " " & miktar & " as a_sbrmmik,"
                SQT = SQT & " " & NULD(SQL, k, "a_fiyat") & " as a_sbrmfiy"

                ' Stock updates and the running total follow only a successful line insert, so
                ' a_tuttop sums just the lines actually written.
                If SQL_KOS(SQT) = True Then

                    ' The direction code passed on is GC plus "+", that is "G+" or "C+".
                    BG.stok_miktar(NULN(SQL, k, "a_stok_id"), miktar, GC & "+")
                    BG.depo_stok_miktar(CLng(Val(HL_LISTE1.T_Kod.Tag)), NULN(SQL, k, "a_stok_id"), miktar, GC & "+")
                    miktar_top = miktar_top + (miktar * NULD(SQL, k, "a_fiyat"))

                End If

            Next

            SQT = ""
            SQT = "UPDATE " & KUL.tper & "stkhmas"
            ' This total replaces the 0 placed in a_tuttop by the header insert.
            SQT = SQT & " SET a_tuttop = " & miktar_top & ""
            SQT = SQT & " WHERE (a_gc = N'" & GC & "') AND (a_tur = " & tur & ") AND (a_id = " & FISNO & ")"

            ' The result of this update is not checked. The function returns FISNO either way.
            SQL_KOS(SQT, False)

        End If

    End Function

End Class

' Turns a saved stock count into a pair of correction vouchers, and also handles the count form's
' voucher deletion, approval-state toggling, warehouse list filling and closing. For lot-tracked
' items, Fis_Ekle_Seri_Lot builds an exit voucher that empties every lot still holding a positive
' balance in the chosen warehouse. It then builds an entry voucher that puts back the counted
' quantity, split by the lots recorded on the count line, updating stock totals and lot movements
' as it goes. Fis_Sil removes one such voucher by reversing its stock effects before deleting its
' lines and header. All SQL is built by string concatenation against tables prefixed with KUL.tper
' or KUL.tfrm, with the warehouse id read from HL_LISTE1.T_Kod.Tag and the voucher date from
' Ttextbox3.
Imports eyaz.eyazdll4

Partial Public Class STOK_SAYIM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These buttons and text boxes are the ones Onay_Durum locks or unlocks together; Button1 also
    ''' carries the approve/cancel caption.
    ''' </summary>
    Friend WithEvents B_CIK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Button9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As DevExpress.XtraEditors.SimpleButton
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As DevExpress.XtraEditors.SimpleButton

#Region "DEGISKENLER"
#End Region

#Region "METODLAR"
    ''' <summary>
    ''' The two ids are ByRef. When one is zero or less, a new header is created and its new id is
    ''' written back to the caller, so a later call with the same variables adds lines to the same
    ''' vouchers. Count lines are read for the count id typed in TextBox3.
    ''' </summary>
    Public Function Fis_Ekle_Seri_Lot(ByRef T8G_Id As Int64, ByRef T4C_Id As Int64) As Int64
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim TABLO2 As New DataTable
        Dim TABLO3 As New DataTable
        Dim GSTY As Double = 0 'Giren stoke yazılacatk miktar
        Dim CSTY As Double = 0 'Cıkan stoke yazılacatk miktar
        Dim H As Int64 = 0
        Dim H2 As Int64 = 0
        Dim H3 As Int64 = 0
        Dim H4 As Int64 = 0
        Dim H5 As Int64 = 0

        ' The entry header (type 8, direction G) is only created when no id was passed in. Its id
        ' comes from TSAY.MAX_FIS_SG(8, 1), and its totals start at 0 and are filled in at the end
        ' of the method.
        If T8G_Id <= 0 Then
            T8G_Id = TSAY.MAX_FIS_SG(8, 1)
            SQL = ""
            SQL = "INSERT INTO " & KUL.tper & "stkhmas"
            SQL += " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            SQL += " Select "
            SQL += " N'G' as a_gc,"
            SQL += " " & 8 & " as a_tur,"
            SQL += " " & T8G_Id & " as a_id,"
            SQL += " N'" & T8G_Id & "' as a_kod,"
            SQL += " 'S-" & T8G_Id & "' as a_bno,"
            SQL += " 'Stok Sayım Düzeltme Fişi' as a_ack,"
            SQL += " N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' as a_tarih,"
            SQL += " '' as a_cari_id,"
            SQL += " " & Val(HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
            SQL += " 0 as a_isktop,"
            SQL += " 0 as a_kdvtop,"
            SQL += " 0 as a_tuttop,"
            SQL += " " & KUL.KOD & " as a_cuser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL += " " & KUL.KOD & " as a_muser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SQL += " 0 as a_bloke,"
            SQL += " 1 as a_kesin;"
            If SQL_KOS(SQL) Then

            End If
        End If
        ' Same as the entry header, but for the exit voucher (type 4, direction C), with its id
        ' taken from TSAY.MAX_FIS_SC(4, 1).
        If T4C_Id <= 0 Then
            T4C_Id = TSAY.MAX_FIS_SC(4, 1)
            SQL = ""
            SQL = "INSERT INTO " & KUL.tper & "stkhmas"
            SQL += " (a_gc, a_tur, a_id, a_kod, a_bno, a_ack, a_tarih, a_cari_id, a_ambar_id, a_isktop, a_kdvtop, a_tuttop, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_bloke, a_kesin) "
            SQL += " Select "
            SQL += " N'C' as a_gc,"
            SQL += " " & 4 & " as a_tur,"
            SQL += " " & T4C_Id & " as a_id,"
            SQL += " N'" & T4C_Id & "' as a_kod,"
            SQL += " 'S-" & T4C_Id & "' as a_bno,"
            SQL += " 'Stok Sayım Düzeltme Fişi' as a_ack,"
            SQL += " N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' as a_tarih,"
            SQL += " '' as a_cari_id,"
            SQL += " " & Val(HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
            SQL += " 0 as a_isktop,"
            SQL += " 0 as a_kdvtop,"
            SQL += " 0 as a_tuttop,"
            SQL += " " & KUL.KOD & " as a_cuser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_ctime,"
            SQL += " " & KUL.KOD & " as a_muser,"
            SQL += " N'" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
            SQL += " N'" & Date.Now.ToShortTimeString & "' as a_mtime,"
            SQL += " 0 as a_bloke,"
            SQL += " 1 as a_kesin;"
            If SQL_KOS(SQL) Then

            End If
        End If

        ' Count lines are joined to the stock card to get the lot-tracking flag a_selo and the
        ' unit a_birim. Val turns a non-numeric count id into 0.
        SQL = "SELECT "
        SQL += " SAY.a_id, "
        SQL += " SAY.a_sira, "
        SQL += " SAY.a_depo_id, "
        SQL += " SAY.a_stok_id, "
        SQL += " SAY.a_tarih, "
        SQL += " SAY.a_mevcut, "
        SQL += " SAY.a_sayilan, "
        SQL += " SAY.a_miktar, "
        SQL += " SAY.a_mikdur, "
        SQL += " SAY.a_fiyat, "
        SQL += " SAY.a_tutar, "
        SQL += " SAY.a_kesin, "
        SQL += " SAY.a_serilot, "
        SQL += " SAY.a_serilotmik, "
        SQL += " SAY.a_seriparti, "
        SQL += " SAY.a_seriack, "
        SQL += " STK.a_selo, "
        SQL += " STK.a_birim "
        SQL += " FROM "
        SQL += " " & KUL.tper & "stsaydet AS SAY INNER JOIN"
        SQL += " " & KUL.tfrm & "stok AS STK ON SAY.a_stok_id = STK.a_id"
        SQL += " WHERE SAY.a_id = " & Val(Me.TextBox3.Text) & ""
        SQL += " ORDER BY SAY.a_sira DESC"
        TABLO = SQL_TABLO(SQL, "TABLO")

        ' Rows whose stock does not have a_selo = 1 produce no voucher lines at all in this
        ' method.
        For H = 0 To TABLO.Rows.Count - 1
            If NULN(TABLO, H, "a_selo") = 1 Then

                ' Existing lot balances for this stock in the chosen warehouse, one row per lot
                ' and parti pair, with total in as G and total out as C.
                SQL = "SELECT a_lotno, SUM(a_giren) AS G, SUM(a_cikan) AS C , a_partino as Parti "
                SQL += " FROM " & KUL.tfrm & "stokparti"
                SQL += " WHERE (a_stok_id = " & NULN(TABLO, H, "a_stok_id") & ") AND (a_depo_id = " & Val(Me.HL_LISTE1.T_Kod.Tag) & ")"
                SQL += " GROUP BY a_lotno , a_partino "

                TABLO2 = SQL_TABLO(SQL, "TABLO")

                For H2 = 0 To TABLO2.Rows.Count - 1

                    ' Only a positive balance is exited. For example, G = 10 and C = 4 gives 6
                    ' units taken out, while a lot at 0 or below is left alone.
                    If (NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C")) > 0 Then

                        ' The next line number is recomputed before every exit insert as the
                        ' voucher's maximum plus one. The same number is reused for the stokparti
                        ' row below, which ties the lot movement to this line.
                        SQL = "SELECT MAX(a_sira) AS Eb"
                        SQL += " FROM " & KUL.tper & "stkhdet"
                        SQL += " WHERE (a_tur = 4) AND (a_id = " & T4C_Id & ")"
                        TABLO3 = SQL_TABLO(SQL, "TABLO")
                        SQL = ""
                        SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                        SQL += " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                        SQL += " Select "
                        SQL += " N'C' as a_gc,"
                        SQL += " " & 4 & " as a_tur,"
                        SQL += " " & T4C_Id & " as a_id,"
                        SQL += " " & NULN(TABLO3, 0, "Eb") + 1 & " as a_sira,"
                        SQL += " N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' as a_tarih,"
                        SQL += " 0 as a_cari_id,"
                        SQL += " " & NULN(TABLO, H, "a_stok_id") & " as a_stok_id,"
                        SQL += " " & Val(Me.HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
                        SQL += " " & NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C") & " as a_mik,"
                        SQL += " " & NULD(TABLO, H, "a_fiyat") & " as a_brmfiy,"
                        SQL += " 0 as a_kdv,"
                        SQL += " 0 as a_kdvtut,"
                        SQL += " 0 as a_isk,"
                        SQL += " 0 as a_isktut,"
                        ' Line total is the lot balance times the count line's price; 6 units at
                        ' 2.5 gives 15.
                        SQL += " " & (NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C")) * NULD(TABLO, H, "a_fiyat") & "  as a_tutar,"
                        SQL += " N'" & "" & "' as a_ack,"
                        SQL += " 0 as a_bloke,"
                        SQL += " 0 as a_kesin,"
                        ' The unit name is quote-doubled. The conversion factor is 1, so the
                        ' secondary quantity and price equal the main ones.
                        SQL += " N'" & Replace(NULA(TABLO, H, "a_birim"), "'", "''") & "' as a_sbrm,"
                        SQL += " 1 as a_sbrmcrp,"
                        SQL += " " & NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C") & " as a_sbrmmik,"
                        SQL += " " & NULD(TABLO, H, "a_fiyat") & " as a_sbrmfiy"

                        If SQL_KOS(SQL) Then

                            'Stok miktar guncellerken depo ayrımını dikkate almıyor
                            BG.stok_miktar(NULN(TABLO, H, "a_stok_id"), NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C"), "C+")
                            ' Warehouse-level stock is reduced by the same balance with the "C+"
                            ' mode.
                            BG.depo_stok_miktar(Val(Me.HL_LISTE1.T_Kod.Tag), NULN(TABLO, H, "a_stok_id"), NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C"), "C+")

                            ' Lot exit row with giren 0 and cikan equal to the balance, which
                            ' brings this lot's net balance in the warehouse to zero.
                            SQL = ""
                            SQL = "INSERT INTO " & KUL.tfrm & "stokparti"
                            SQL += " (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_partino, a_giren, a_cikan, a_ack, a_depo_id, a_tarih)"
                            SQL += " VALUES  ("
                            SQL += " " & 4 & ", "
                            SQL += " " & T4C_Id & ", "
                            SQL += " " & NULN(TABLO3, 0, "Eb") + 1 & ", "
                            SQL += " " & NULN(TABLO, H, "a_stok_id") & ", "
                            SQL += " N'" & Replace(NULA(TABLO2, H2, "a_lotno"), "'", "''") & "', "
                            SQL += " N'" & Replace(NULA(TABLO2, H2, "Parti"), "'", "''") & "', "
                            SQL += " 0,"
                            SQL += " " & NULD(TABLO2, H2, "G") - NULD(TABLO2, H2, "C") & " ,"
                            SQL += " N'" & "" & "' "
                            SQL += " , " & Val(Me.HL_LISTE1.T_Kod.Tag) & " "
                            SQL += " ,N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' "
                            SQL += " )"
                            SQL_KOS(SQL, False)
                        End If
                    End If
                Next

                ' After all lots of this stock are emptied, a single entry line is added to the
                ' entry voucher for the counted amount.
                SQL = "SELECT MAX(a_sira) AS Eb"
                SQL += " FROM " & KUL.tper & "stkhdet"
                SQL += " WHERE (a_tur = 8) AND (a_id = " & T8G_Id & ")"
                TABLO3 = SQL_TABLO(SQL, "TABLO")
                SQL = ""
                SQL = "INSERT INTO " & KUL.tper & "stkhdet"
                SQL += " (a_gc, a_tur, a_id, a_sira, a_tarih, a_cari_id, a_stok_id, a_ambar_id, a_mik, a_brmfiy, a_kdv, a_kdvtut, a_isk, a_isktut, a_tutar, a_ack, a_bloke, a_kesin, a_sbrm, a_sbrmcrp, a_sbrmmik, a_sbrmfiy) "
                SQL += " Select "
                SQL += " N'G' as a_gc,"
                SQL += " " & 8 & " as a_tur,"
                SQL += " " & T8G_Id & " as a_id,"
                SQL += " " & NULN(TABLO3, 0, "Eb") + 1 & " as a_sira,"
                SQL += " N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' as a_tarih,"
                SQL += " 0 as a_cari_id,"
                SQL += " " & NULN(TABLO, H, "a_stok_id") & " as a_stok_id,"
                SQL += " " & Val(Me.HL_LISTE1.T_Kod.Tag) & " as a_ambar_id,"
                ' The entry quantity is the full counted amount a_sayilan, not a difference. With
                ' a prior lot balance of 6 and a count of 8, the exit of 6 plus the entry of 8
                ' nets +2, so stock ends at the counted figure.
                SQL += " " & NULD(TABLO, H, "a_sayilan") & " as a_mik,"
                SQL += " " & NULD(TABLO, H, "a_fiyat") & " as a_brmfiy,"
                SQL += " 0 as a_kdv,"
                SQL += " 0 as a_kdvtut,"
                SQL += " 0 as a_isk,"
                SQL += " 0 as a_isktut,"
                SQL += " " & NULD(TABLO, H, "a_sayilan") * NULD(TABLO, H, "a_fiyat") & "  as a_tutar,"
                SQL += " N'" & "" & "' as a_ack,"
                SQL += " 0 as a_bloke,"
                SQL += " 0 as a_kesin,"
                SQL += " N'" & Replace(NULA(TABLO, H, "a_birim"), "'", "''") & "' as a_sbrm,"
                SQL += " 1 as a_sbrmcrp,"
                SQL += " " & NULD(TABLO, H, "a_sayilan") & " as a_sbrmmik,"
                SQL += " " & NULD(TABLO, H, "a_fiyat") & " as a_sbrmfiy"
                ' Stock totals and lot rows for the entry side are written only when the entry
                ' line insert reports success.
                If SQL_KOS(SQL) Then

                    'Stok miktar guncellerken depo ayrımı dikkate almıyor
                    BG.stok_miktar(NULN(TABLO, H, "a_stok_id"), NULD(TABLO, H, "a_sayilan"), "G+")
                    BG.depo_stok_miktar(Val(Me.HL_LISTE1.T_Kod.Tag), NULN(TABLO, H, "a_stok_id"), NULD(TABLO, H, "a_sayilan"), "G+")

                    ' The four pipe-separated fields are parallel lists: the i-th lot goes with
                    ' the i-th parti, quantity and description. For example, lots "A|B" with
                    ' quantities "5|3" give lot A 5 and lot B 3.
                    Dim LOTS() As String = NULA(TABLO, H, "a_serilot").Split("|")
                    Dim PARTI() As String = NULA(TABLO, H, "a_seriparti").Split("|")
                    Dim MIKTARI() As String = NULA(TABLO, H, "a_serilotmik").Split("|")
                    Dim ACKLAMA() As String = NULA(TABLO, H, "a_seriack").Split("|")

                    For H2 = 0 To LOTS.Length - 1
                        ' Empty positions, such as the one after a trailing "|", produce no lot
                        ' row.
                        If LOTS(H2) <> "" Then
                            SQL = ""
                            SQL = "INSERT INTO " & KUL.tfrm & "stokparti"
                            SQL += " (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_partino, a_giren, a_cikan, a_ack, a_depo_id, a_tarih)"
                            SQL += " VALUES  ("
                            SQL += " " & 8 & ", "
                            SQL += " " & T8G_Id & ", "
                            ' Every lot row of this stock shares the entry line's sequence number.
                            SQL += " " & NULN(TABLO3, 0, "Eb") + 1 & ", "
                            SQL += " " & NULN(TABLO, H, "a_stok_id") & ", "
                            SQL += " N'" & Replace(LOTS(H2), "'", "''") & "', "
                            SQL += " N'" & Replace(PARTI(H2), "'", "''") & "', "
                            ' Val turns a non-numeric quantity text into 0.
                            SQL += " " & Val(MIKTARI(H2)) & " ,"
                            SQL += " 0,"
                            SQL += " N'" & Replace(ACKLAMA(H2), "'", "''") & "' "
                            SQL += " , " & Val(Me.HL_LISTE1.T_Kod.Tag) & " "
                            SQL += " ,N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text) & "' "
                            SQL += " )"
                            SQL_KOS(SQL, False)
                        End If
                    Next

                End If

            End If
        Next
        ' Header totals are recomputed from the detail line totals after all inserts. For a
        ' voucher with no lines, SUM over no rows gives NULL in SQL. These updates run through
        ' SQL_KOS_2005 with B_SQL.
        SQL = ""
        SQL = "Update " & KUL.tper & "stkhmas"
        SQL += " SET  a_tuttop = (SELECT SUM(a_tutar) AS Toplam FROM " & KUL.tper & "stkhdet WHERE (a_tur = 4) AND (a_id = " & T4C_Id & "))"
        SQL += " WHERE (a_id = " & T4C_Id & ") AND (a_tur = 4)"
        SQL_KOS_2005(B_SQL, SQL, False)

        SQL = ""
        SQL = "Update " & KUL.tper & "stkhmas"
        SQL += " SET  a_tuttop = (SELECT SUM(a_tutar) AS Toplam FROM " & KUL.tper & "stkhdet WHERE (a_tur = 8) AND (a_id = " & T8G_Id & "))"
        SQL += " WHERE (a_id = " & T8G_Id & ") AND (a_tur = 8)"
        SQL_KOS_2005(B_SQL, SQL, False)
    End Function

    ''' <summary>
    ''' GC "G" maps to type 8 and "C" to type 4. Any other GC leaves CTUR empty, so Val gives 0 and
    ''' the queries target type 0. Lines are read first because each one's stock effect must be
    ''' reversed before the rows are deleted.
    ''' </summary>
    Public Sub Fis_Sil(ByVal GC As String, ByVal ISLE As String)
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        Dim H As Int64 = 0
        Dim CTUR As String = ""
        If GC = "G" Then CTUR = "8"
        If GC = "C" Then CTUR = "4"

        SQL = ""
        SQL = "SELECT a_tur, a_id, a_stok_id, a_mik, a_sira, a_ambar_id"
        SQL += " FROM " & KUL.tper & "stkhdet "
        SQL += " WHERE a_gc = N'" & Replace(GC, "'", "''") & "' and a_tur = " & Val(CTUR) & " AND a_id = " & Val(ISLE) & ""
        TABLO = SQL_TABLO(SQL, "T")

        For H = 0 To TABLO.Rows.Count - 1
            ' For each line, its lot rows are removed via genel.Stok_Lot_Sil, keyed by type, id,
            ' sequence and stock. Totals are then reversed with GC & "-", for example "G-", using
            ' the warehouse stored on the line rather than the form's current one.
            genel.Stok_Lot_Sil(NULN(TABLO, H, "a_tur"), NULN(TABLO, H, "a_id"), NULN(TABLO, H, "a_sira"), NULN(TABLO, H, "a_stok_id"))
            BG.stok_miktar(NULN(TABLO, H, "a_stok_id"), NULD(TABLO, H, "a_mik"), GC & "-")
            BG.depo_stok_miktar(NULN(TABLO, H, "a_ambar_id"), NULN(TABLO, H, "a_stok_id"), NULD(TABLO, H, "a_mik"), GC & "-")
        Next
        ' Details are deleted only after the loop has read them, and before the header.
        SQL = "DELETE FROM " & KUL.tper & "stkhdet"
        SQL += " WHERE a_gc = N'" & Replace(GC, "'", "''") & "' and a_tur = " & Val(CTUR) & " AND a_id = " & Val(ISLE) & ""
        SQL_KOS(SQL, False)

        SQL = "DELETE FROM " & KUL.tper & "stkhmas"
        SQL += " WHERE a_gc = N'" & Replace(GC, "'", "''") & "' and  a_tur = " & Val(CTUR) & " AND a_id = " & Val(ISLE) & ""
        SQL_KOS(SQL, False)
    End Sub

    ''' <summary>
    ''' XL_ONAYLA locks the editing controls and sets Button1's caption to XL_ONAYIPTAL, so the next
    ''' press offers cancelling. XL_ONAYIPTAL does the reverse. Any other value changes nothing.
    ''' </summary>
    Public Sub Onay_Durum(ByVal DURUM As String)
        If DURUM = XL_ONAYLA Then
            Button1.Text = XL_ONAYIPTAL
            Button9.Enabled = False
            Button10.Enabled = False
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            TextBox8.Enabled = False
            Button6.Enabled = False
            Button7.Enabled = False
            Button14.Enabled = False
            Button15.Enabled = False
        ElseIf DURUM = XL_ONAYIPTAL Then
            Button1.Text = XL_ONAYLA
            Button9.Enabled = True
            Button10.Enabled = True
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            Button6.Enabled = True
            Button7.Enabled = True
            Button14.Enabled = True
            Button15.Enabled = True
        Else

        End If
    End Sub
    ''' <summary>
    ''' Fills the combo with every warehouse sorted by name, using the id as value and the name as
    ''' text. "0" and XL_Tumu are passed to LCD_doldur as an extra value and caption.
    ''' </summary>
    Public Sub depo_doldur(ByRef cb As ComboBox)
        Dim SQL As String = ""
        Dim TABLO As New DataTable
        SQL = ""
        SQL = "SELECT a_id AS id, a_adi AS adi"
        SQL += " FROM " & KUL.tfrm & "ambar"
        SQL += " ORDER BY a_adi"

        TABLO = SQL_TABLO(SQL, "T")
        LCD_doldur(TABLO, "id", "adi", cb, "0", XL_Tumu)
    End Sub
#End Region

#Region "OLAYLAR"


    ''' <summary>
    ''' The close button sets its Tag to "1", removes the form from genel.U_YONET under "Stok
    ''' Sayımı", and disposes the form.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1"
        genel.U_YONET.CIKART("Stok Sayımı")
        MyBase.Dispose()
    End Sub
    ''' <summary>
    ''' Closing the form by any other route also removes it from genel.U_YONET under the same name.
    ''' </summary>
    Private Sub STOK_SAYIM_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        genel.U_YONET.CIKART("Stok Sayımı")
    End Sub


#End Region

End Class

' Reads and writes a bank's credit totals, opening-transfer rows and two per-bank rate grids,
' using SQL strings built by concatenation and run through SQL_TABLO for reads and SQL_KOS for
' writes. kredi_bul sums a bank's credit amounts and the 'A' detail lines, then shows both sums
' and their difference in three labels. BANKA_ISLEM replaces a bank's two transfer rows in
' nakitgc, and each delete and each insert is followed by a BG.banka_guncelle call. The getir
' routines load DG2 or DG3 for a bank id, and the ekle and guncelle routines write those grids
' back using the id in K_ID.Text.
Imports eyaz.eyazdll4

Partial Public Class BANKA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Label14, Label15 and Label16 with the debt total, the paid total and the balance for
    ''' the bank whose id is in K_ID.Text.
    ''' </summary>
    Sub kredi_bul()
        Dim SQLCMD As String = ""
        Dim DT As DataTable = New DataTable
        Dim BORC As Double = 0
        Dim ALACAK As Double = 0
        Dim sld As Double = 0

        ' When ComboBox1 shows LX_BANKATICARI, all three labels are set to "0" and neither query
        ' runs.
        If ComboBox1.Text = LX_BANKATICARI Then
            Label14.Text = "0"
            Label15.Text = "0"
            Label16.Text = "0"
            Exit Sub
        End If

        SQLCMD = ""
        ' Sums a_kreditutari over every bnk_kredimas row of this bank; Val turns non-numeric K_ID
        ' text into 0.
        SQLCMD = "SELECT   SUM(a_kreditutari) AS BORC"
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "bnk_kredimas"
        SQLCMD = SQLCMD & " WHERE(a_bid = " & Val(K_ID.Text) & ")"
        DT = SQL_TABLO(SQLCMD, "T", False, False, False)
        BORC = NULD(DT, 0, "BORC")

        SQLCMD = ""
        ' Sums the detail amounts joined to this bank's credit headers on a_id, counting only
        ' lines whose a_ba is 'A'.
        SQLCMD = "SELECT SUM(" & KUL.tfrm & "bnk_kredidet.a_tutar) AS ALACAK"
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "bnk_kredimas INNER JOIN"
        SQLCMD = SQLCMD & " " & KUL.tfrm & "bnk_kredidet ON " & KUL.tfrm & "bnk_kredimas.a_id = " & KUL.tfrm & "bnk_kredidet.a_id"
        SQLCMD = SQLCMD & " WHERE (" & KUL.tfrm & "bnk_kredimas.a_bid = " & Val(K_ID.Text) & ") AND (" & KUL.tfrm & "bnk_kredidet.a_ba = N'A')"

        DT = SQL_TABLO(SQLCMD, "T", False, False, False)
        ALACAK = NULD(DT, 0, "ALACAK")

        ' Worked example: BORC 10000 and ALACAK 2500 give sld 7500, so Label16 shows the remaining
        ' balance.
        sld = BORC - ALACAK

        Label14.Text = Format(BORC, "##,###.#0")
        Label15.Text = Format(ALACAK, "##,###.#0")
        Label16.Text = Format(sld, "##,###.#0")


    End Sub

    ''' <summary>
    ''' Rewrites the opening-transfer rows for one bank: an a_tur 27 row with a_gc 'G' for Borc and
    ''' an a_tur 28 row with a_gc 'C' for Alacak. BDT/DBK and ADT/ABK supply a_did and the rate
    ''' stored in a_dkur for each side.
    ''' </summary>
    Sub BANKA_ISLEM(ByVal BANKA As Int64, ByVal Borc As Double, ByVal Alacak As Double, ByVal BDT As Integer, ByVal DBK As Double, ByVal ADT As Integer, ByVal ABK As Double)
        Dim SQLCMD As String = ""
        Dim DT As DataTable = New DataTable
        Dim YERID As Int64 = 0
        Dim MEBLA As Double = 0

        ' A zero rate becomes 1 so the later Borc / DBK and Alacak / ABK divisions cannot divide
        ' by zero; the 1 is also what gets stored in a_dkur.
        If DBK = 0 Then DBK = 1
        If ABK = 0 Then ABK = 1

        ' The negated bank id keys the transfer rows in both a_id and a_yerid. For example, BANKA
        ' 12 gives YERID -12, so each bank has its own pair of rows.
        YERID = BANKA * -1

        '*************BORC asamasi
        SQLCMD = ""
        ' The old amount is read before the delete so the B- call below can receive it.
        SQLCMD = "SELECT a_tur, a_id, a_banka_id, a_mebla"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " WHERE (a_tur = 27) AND (a_id = " & YERID & ") AND (a_banka_id = " & BANKA & ")"
        DT = SQL_TABLO(SQLCMD, "T", False, False, False)
        MEBLA = NULD(DT, 0, "a_mebla")

        SQLCMD = ""
        ' The previous 27 row is always removed, and the B- call then runs with the amount read
        ' above. This happens before the zero check, so a zero Borc clears the debit side and
        ' inserts nothing.
        SQLCMD = "DELETE FROM " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " WHERE  (a_tur = 27) AND (a_id = " & YERID & ") AND (a_banka_id = " & BANKA & ")"
        SQL_KOS(SQLCMD, False)
        BG.banka_guncelle(BANKA, MEBLA, "B-")

        ' A zero Borc jumps over the insert only; the credit side below still runs.
        If Borc = 0 Then GoTo CIKIS
        SQLCMD = ""
        SQLCMD = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_did, a_dtut, a_dkur )"
        SQLCMD = SQLCMD & " SELECT "
        SQLCMD = SQLCMD & " " & 27 & " AS a_tur, "
        SQLCMD = SQLCMD & " " & YERID & " AS a_id, "
        SQLCMD = SQLCMD & " 'G' AS a_gc, "
        SQLCMD = SQLCMD & " " & BANKA & " AS a_banka_id, "
        SQLCMD = SQLCMD & " 'B-DEVİR001' AS a_islemno, "
        SQLCMD = SQLCMD & " 'B-DEVİR001' AS a_belgeno, "
        SQLCMD = SQLCMD & "  " & 0 & "  AS a_ref_id, "
        ' The debit row takes its a_tarih from Ttextbox3 and the credit row takes its a_tarih from
        ' Ttextbox4. In both, single quotes are doubled so the text fits inside the N'...'
        ' literal.
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Ttextbox3.TextBox1.Text).ToString.Replace("'", "''") & "' AS a_tarih, "
        SQLCMD = SQLCMD & " 'Banka Devir İşlemi Giriş (Borç) ' AS a_ack, "
        SQLCMD = SQLCMD & " " & Borc & " AS a_mebla, "
        SQLCMD = SQLCMD & " 'BANKA-DEVİR' AS a_yer, "
        SQLCMD = SQLCMD & " " & 27 & " AS a_yertur, "
        SQLCMD = SQLCMD & " " & YERID & " AS a_yerid, "
        SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_cuser, "
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now().ToShortDateString).ToString & "' AS a_cdate, "
        SQLCMD = SQLCMD & " N'" & DateTime.Now().ToShortTimeString & "' AS a_ctime, "
        SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_muser, "
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now().ToShortDateString).ToString & "' AS a_mdate, "
        SQLCMD = SQLCMD & " N'" & DateTime.Now().ToShortTimeString & "' AS a_mtime, "
        SQLCMD = SQLCMD & " " & BDT & " AS a_did, "
        ' Worked example: Borc 1000 with DBK 25 stores a_dtut 40 and a_dkur 25.
        SQLCMD = SQLCMD & " " & Borc / DBK & " AS a_dtut, "
        SQLCMD = SQLCMD & " " & DBK & " AS a_dkur "


        ' The B+ call uses the new amount and runs only when SQL_KOS reports that the insert
        ' succeeded.
        If SQL_KOS(SQLCMD) Then BG.banka_guncelle(BANKA, Borc, "B+")

        '********************************************
        'CIKIS DEVIR ISLEMI ACILIYOR
        '********************************************
CIKIS:
        '*************Alacak asamasi
        SQLCMD = ""
        ' Same read, delete and A- sequence as the debit side, applied to the a_tur 28 row.
        SQLCMD = "SELECT a_tur, a_id, a_banka_id, a_mebla"
        SQLCMD = SQLCMD & " FROM " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " WHERE (a_tur = 28) AND (a_id = " & YERID & ") AND (a_banka_id = " & BANKA & ")"
        DT = SQL_TABLO(SQLCMD, "T", False, False, False)
        MEBLA = NULD(DT, 0, "a_mebla")

        SQLCMD = ""
        SQLCMD = "DELETE FROM " & KUL.tper & "nakitgc"
        SQLCMD = SQLCMD & " WHERE  (a_tur = 28) AND (a_id = " & YERID & ") AND (a_banka_id = " & BANKA & ")"
        SQL_KOS(SQLCMD, False)
        BG.banka_guncelle(BANKA, MEBLA, "A-")


        ' A zero Alacak ends the routine after the old credit row has been removed.
        If Alacak = 0 Then Exit Sub
        SQLCMD = ""
        SQLCMD = "INSERT INTO " & KUL.tper & "nakitgc ( a_tur, a_id, a_gc, a_banka_id, a_islemno, a_belgeno, a_ref_id, a_tarih, a_ack, a_mebla, a_yer, a_yertur, a_yerid, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_did, a_dtut, a_dkur)"
        SQLCMD = SQLCMD & " SELECT "
        SQLCMD = SQLCMD & " " & 28 & " AS a_tur, "
        SQLCMD = SQLCMD & " " & YERID & " AS a_id, "
        SQLCMD = SQLCMD & " 'C' AS a_gc, "
        SQLCMD = SQLCMD & " " & BANKA & " AS a_banka_id, "
        SQLCMD = SQLCMD & " 'B-DEVİR001' AS a_islemno, "
        SQLCMD = SQLCMD & " 'B-DEVİR001' AS a_belgeno, "
        SQLCMD = SQLCMD & "  " & 0 & "  AS a_ref_id, "
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(Ttextbox4.TextBox1.Text).ToString.Replace("'", "''") & "' AS a_tarih, "
        SQLCMD = SQLCMD & " 'Banka Devir İşlemi Çıkış (Alacak) ' AS a_ack, "
        SQLCMD = SQLCMD & " " & Alacak & " AS a_mebla, "
        SQLCMD = SQLCMD & " 'BANKA-DEVİR' AS a_yer, "
        SQLCMD = SQLCMD & " " & 28 & " AS a_yertur, "
        SQLCMD = SQLCMD & " " & YERID & " AS a_yerid, "
        SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_cuser, "
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now().ToShortDateString).ToString & "' AS a_cdate, "
        SQLCMD = SQLCMD & " N'" & DateTime.Now().ToShortTimeString & "' AS a_ctime, "
        SQLCMD = SQLCMD & " N'" & KUL.KOD & "' AS a_muser, "
        SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(DateTime.Now().ToShortDateString).ToString & "' AS a_mdate, "
        SQLCMD = SQLCMD & " N'" & DateTime.Now().ToShortTimeString & "' AS a_mtime, "
        SQLCMD = SQLCMD & " " & ADT & " AS a_did, "
        SQLCMD = SQLCMD & " " & Alacak / ABK & " AS a_dtut, "
        SQLCMD = SQLCMD & " " & ABK & " AS a_dkur "

        If SQL_KOS(SQLCMD) Then BG.banka_guncelle(BANKA, Alacak, "A+")
    End Sub

    ''' <summary>
    ''' Appends one bankageriodeme row per DG2 grid row for the bank in K_ID and does not delete
    ''' rows already stored for that bank. Use geriodeme_guncelle when the stored rows must end up
    ''' matching the grid.
    ''' </summary>
    Sub geriodeme_ekle()

        Dim SQLCMD As String = ""
        Dim i As Integer = 0
        ' Nothing is written unless both TextBox6 and TextBox8 have text.
        If TextBox6.Text = "" Or TextBox8.Text = "" Then Exit Sub

        ' An empty grid runs zero iterations. Each row is sent as its own statement, so an earlier
        ' row that succeeded stays inserted if a later one fails.
        For i = 0 To DG2.Rows.Count - 1
            SQLCMD = ""
            SQLCMD = "INSERT INTO " & KUL.tfrm & "bankageriodeme (a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun, a_cuser, a_cdate, a_ctime)"
            SQLCMD = SQLCMD & " select " & Val(K_ID.Text) & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_taksay") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_oran") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_kes") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_puan") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_gun") & ","
            SQLCMD = SQLCMD & "  " & KUL.KOD & ","
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(TTAR.TARIH) & "',"
            SQLCMD = SQLCMD & " N'" & TTAR.SAAT & "'"

            SQL_KOS(SQLCMD)
        Next
    End Sub

    ''' <summary>
    ''' Binds DG2 to the stored repayment rows of banka_id, ordered by a_taksay.
    ''' </summary>
    Sub geriodeme_getir(ByVal banka_id As Int64)
        ' When no record is loaded, the query uses -1453 as the id instead of the id passed in.
        If K_ID.Text = "" Then banka_id = -1453

        Dim SQLCMD As String = ""
        Dim DT As DataTable = New DataTable

        SQLCMD = ""
        SQLCMD = "SELECT a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun"
        SQLCMD = SQLCMD & " from " & KUL.tfrm & "bankageriodeme"
        SQLCMD = SQLCMD & " where a_bankaid = " & banka_id & ""
        SQLCMD = SQLCMD & " order by a_taksay"
        DT = SQL_TABLO(SQLCMD, "xyz", True, True, True)
        DG2.DataSource = DT
        ' When no rows are found, one new row is added to the grid so the grid still has a line to
        ' fill in.
        If DG2.Rows.Count = 0 Then
            DG2.GridView1.AddNewRow()
        End If

    End Sub

    ''' <summary>
    ''' Replaces a bank's repayment rows with the current DG2 contents: it deletes every row for the
    ''' K_ID bank, then inserts one row per grid row.
    ''' </summary>
    Sub geriodeme_guncelle()

        Dim SQLCMD As String = ""
        Dim i As Integer = 0
        If TextBox6.Text = "" Or TextBox8.Text = "" Then Exit Sub

        SQLCMD = ""
        ' Runs under the same TextBox6/TextBox8 guard as the inserts, so the delete never happens
        ' without the inserts that follow it. An empty grid leaves the bank with no rows.
        SQLCMD = "DELETE FROM " & KUL.tfrm & "bankageriodeme"
        SQLCMD = SQLCMD & " WHERE a_bankaid = " & Val(K_ID.Text) & ""
        SQL_KOS(SQLCMD, False)

        For i = 0 To DG2.Rows.Count - 1
            SQLCMD = ""
            SQLCMD = "INSERT INTO " & KUL.tfrm & "bankageriodeme (a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun, a_cuser, a_cdate, a_ctime)"
            SQLCMD = SQLCMD & " select " & Val(K_ID.Text) & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_taksay") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_oran") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_kes") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_puan") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG2, i, "a_gun") & ","
            SQLCMD = SQLCMD & "  " & KUL.KOD & ","
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(TTAR.TARIH) & "',"
            SQLCMD = SQLCMD & " N'" & TTAR.SAAT & "'"
            SQL_KOS(SQLCMD)
        Next
    End Sub

    ''' <summary>
    ''' Same append logic as geriodeme_ekle, but it reads from DG3 and writes to bankatakor.
    ''' </summary>
    Sub takitorani_ekle()

        Dim SQLCMD As String = ""
        Dim i As Integer = 0
        If TextBox6.Text = "" Or TextBox8.Text = "" Then Exit Sub

        For i = 0 To DG3.Rows.Count - 1
            SQLCMD = ""
            SQLCMD = "INSERT INTO " & KUL.tfrm & "bankatakor (a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun, a_cuser, a_cdate, a_ctime)"
            SQLCMD = SQLCMD & " select " & Val(K_ID.Text) & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_taksay") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_oran") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_kes") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_puan") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_gun") & ","
            SQLCMD = SQLCMD & "  " & KUL.KOD & ","
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(TTAR.TARIH) & "',"
            SQLCMD = SQLCMD & " N'" & TTAR.SAAT & "'"
            SQL_KOS(SQLCMD)
        Next
    End Sub

    ''' <summary>
    ''' Same loading logic as geriodeme_getir, but it reads from bankatakor into DG3, with the same
    ''' -1453 substitution and the same added empty row.
    ''' </summary>
    Sub taksitoranı_getir(ByVal banka_id As Int64)
        If K_ID.Text = "" Then banka_id = -1453

        Dim i As Integer = 0
        Dim SQLCMD As String = ""
        Dim DT As DataTable = New DataTable

        SQLCMD = ""
        SQLCMD = "SELECT a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun"
        SQLCMD = SQLCMD & " from " & KUL.tfrm & "bankatakor"
        SQLCMD = SQLCMD & " where a_bankaid = " & banka_id & ""
        SQLCMD = SQLCMD & " order by a_taksay"
        DT = SQL_TABLO(SQLCMD, "xyz", True, True, True)
        DG3.DataSource = DT
        If DG3.Rows.Count = 0 Then
            DG3.GridView1.AddNewRow()
        End If
    End Sub

    ''' <summary>
    ''' Delete-then-reinsert version for bankatakor, built from DG3 with the same TextBox guard as
    ''' geriodeme_guncelle.
    ''' </summary>
    Sub taksitoranı_guncelle()

        Dim SQLCMD As String = ""
        Dim i As Integer = 0
        If TextBox6.Text = "" Or TextBox8.Text = "" Then Exit Sub

        SQLCMD = ""
        SQLCMD = "DELETE FROM " & KUL.tfrm & "bankatakor"
        SQLCMD = SQLCMD & " WHERE a_bankaid = " & Val(K_ID.Text) & ""
        SQL_KOS(SQLCMD, False)

        For i = 0 To DG3.Rows.Count - 1
            SQLCMD = ""
            SQLCMD = "INSERT INTO " & KUL.tfrm & "bankatakor (a_bankaid, a_taksay, a_oran, a_kes, a_puan, a_gun, a_cuser, a_cdate, a_ctime)"
            SQLCMD = SQLCMD & " select " & Val(K_ID.Text) & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_taksay") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_oran") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_kes") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_puan") & ","
            SQLCMD = SQLCMD & "  " & NULD(DG3, i, "a_gun") & ","
            SQLCMD = SQLCMD & "  " & KUL.KOD & ","
            SQLCMD = SQLCMD & " N'" & TTAR.TR2UK(TTAR.TARIH) & "',"
            SQLCMD = SQLCMD & " N'" & TTAR.SAAT & "'"
            SQL_KOS(SQLCMD)
        Next
    End Sub

    ''' <summary>
    ''' On Enter (Chr(13)), focus moves to B_BUL, and setting Handled stops the key from being
    ''' processed further by the text box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If e.KeyChar = Chr(13) Then
            B_BUL.Focus()
            e.Handled = True
        End If

    End Sub

End Class

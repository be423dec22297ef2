' Lists portfolio cheques or notes of one type (AISLTUR) in a grid, filtered by due date, amount
' and an optional text search, and lets the user tick rows and total their amounts. On save, each
' ticked row is copied into the same detail table as a row of type ISLTUR under bordro M_ID, and a
' transaction is recorded against the cari C_ID. The source row is then locked so that bul no
' longer lists it. The calling form is held in CAGIRAN and is refreshed when this form closes. The
' caller must set the public fields before Load runs, because Load calls bul.
Imports eyaz.eyazdll4

Public Class CSBORDROPOR
    ''' <summary>
    ''' ISLTUR is the type written onto new rows, while AISLTUR is the type bul lists. M_ID and
    ''' M_KOD identify the receiving bordro, and C_ID is the cari whose account is posted. YERID and
    ''' YERTUR are filled per row after the transaction is added.
    ''' </summary>
    Public ISLTUR As String, AISLTUR As String, M_ID As Double, M_KOD As String, C_ID As Double, YERID As Double
    Public YERTUR As Double
    ''' <summary>
    ''' The calling form is late-bound, so at run time it must expose G_DOLDUR and toplam_bul. B_CIK
    ''' and B_KAYIT call both of them.
    ''' </summary>
    Public CAGIRAN As Object = New Object
    Public TABLO As String = ""
    ''' <summary>
    ''' Holds the same column list, in the same order, as the INSERT in B_KAYIT.
    ''' </summary>
    Public Const ALANLAR As String = "a_tur, a_masterid, a_id, a_portno, a_vadetar, a_tanzimtar, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil, a_tutar, a_banka, a_sube, a_hesap, a_tipi, a_puladet, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_durum"

    ''' <summary>
    ''' Sums a_tutar over the rows whose secim cell equals 1. For example, ticked rows of 100 and
    ''' 250.5 give 350.5. With nothing ticked the total is 0.
    ''' </summary>
    Public Sub toplam_bul()
        Dim s1 As Integer = 0
        Dim TUTAR As Double = 0
        For s1 = 0 To DGV1.Rows.Count - 1
            If DGV1.Item("secim", s1).Value = 1 Then TUTAR = TUTAR + DGV1.Item("a_tutar", s1).Value
        Next
        toplam.Text = TUTAR
    End Sub

    Private Sub CSBORDROPOR_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)
        ' KUL.tfrm is a prefix put in front of every table name. TABLO must be set before B_KAYIT
        ' and kilitle build their statements.
        TABLO = KUL.tfrm & "bordrodetay"

        ' Must run before bul. It fills the date and amount boxes, and bul would otherwise find
        ' the empty date mask, show a warning and return without loading the grid.
        Call form_ilkle()

        ' tar1 holds the transaction date. B_KAYIT uses it as a_tanzimtar and passes it on to the
        ' transaction and to the history entry.
        tar1.TextBox1.Text = TTAR.TARIH
        Lisan_Yukle("T-SET", Me)

        Call bul()
    End Sub

    Public Sub temizle()

    End Sub

    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        ' Refreshes the caller before this form is disposed.
        CAGIRAN.G_DOLDUR()
        Me.Dispose()
    End Sub

    Public Sub bul()
        Dim SqlCumle As String
        Dim TBL As New DataTable

        Dim ALAN1$ = ""
        Dim ASIM$ = "", AKOS1$ = ""

        ' "__.__.____" is the date box's empty mask. Either date left blank stops the query and
        ' moves focus to that box.
        If TbTarih1.TextBox1.Text = "__.__.____" Then
            SORU("Uyarı", "Lütfen Vade Başlangıç Tarihi Belirtiniz.", "T")
            TbTarih1.Focus()
            Exit Sub
        End If
        If TbTarih2.TextBox1.Text = "__.__.____" Then
            SORU("Uyarı", "Lütfen Vade Bitiş Tarihi Belirtiniz.", "T")
            TbTarih2.Focus()
            Exit Sub
        End If

        ' The alias secim starts every row at 0 so that it feeds the checkbox column. The constant
        ' column x feeds the last grid column. The aliases must match the DataPropertyName values
        ' set in form_ilkle.
        SqlCumle = " SELECT 0 AS secim, " & KUL.tfrm & "bordrodetay.a_portno, " & KUL.tfrm & "bordrodetay.a_serino, " & KUL.tfrm & "bordrodetay.a_vadetar, " & KUL.tfrm & "bordrodetay.a_tutar, " & KUL.tfrm & "bordrodetay.a_tur, "
        SqlCumle += " " & KUL.tfrm & "bordrodetay.a_id, " & KUL.tfrm & "bordrodetay.a_masterid, " & KUL.tfrm & "cari.a_kod, " & KUL.tfrm & "cari.a_adi, " & KUL.tfrm & "bordrodetay.a_borclu, " & KUL.tfrm & "bordrodetay.a_banka, " & KUL.tfrm & "bordrodetay.a_sube, "
        SqlCumle += " " & KUL.tfrm & "bordrodetay.a_hesap, " & KUL.tfrm & "bordrodetay.a_tipi, 1 AS x "
        SqlCumle += " FROM " & KUL.tfrm & "bordrodetay INNER JOIN"
        ' Detail rows are joined to their bordro on both a_tur and a_masterid, and the bordro's
        ' a_cariid gives the cari code and name.
        SqlCumle += " " & KUL.tfrm & "bordro ON " & KUL.tfrm & "bordrodetay.a_tur = " & KUL.tfrm & "bordro.a_tur AND " & KUL.tfrm & "bordrodetay.a_masterid = " & KUL.tfrm & "bordro.a_id INNER JOIN"
        SqlCumle += " " & KUL.tfrm & "cari ON " & KUL.tfrm & "bordro.a_cariid = " & KUL.tfrm & "cari.a_id"
        ' Only unlocked rows of type AISLTUR that are still in portfolio are listed. kilitle sets
        ' a_kilit to 1 and a_durum to 'Ciro', which removes a row from later results.
        SqlCumle += " WHERE (" & KUL.tfrm & "bordrodetay.a_tur = '" & AISLTUR & "') AND (" & KUL.tfrm & "bordrodetay.a_tipi='Portföy') AND (" & KUL.tfrm & "bordrodetay.a_kilit = 0) AND (" & KUL.tfrm & "bordrodetay.a_durum='Portföyde')"
        SqlCumle += " AND (" & KUL.tfrm & "bordrodetay.a_vadetar Between '" & TbTarih1.TarihUk & "' and  '" & TbTarih2.TarihUk & "')"
        SqlCumle += " AND (" & KUL.tfrm & "bordrodetay.a_tutar Between " & Tsayi1.D_Deger & " and  " & Tsayi2.D_Deger & ")"

        ' The text filter applies only when TextBox1 is non-empty. ComboBox2 chooses between a
        ' prefix match and an exact match. For example, "Benzer" with ABC gives Like 'ABC%', while
        ' "Eşit" gives = 'ABC'. ComboBox1 chooses the column, and its cases must match the texts
        ' added in form_ilkle.
        If TextBox1.Text <> "" Then
            Select Case ComboBox2.Text
                Case "Benzer"
                    ASIM$ = "Like"
                    AKOS1$ = "%"
                Case "Eşit"
                    ASIM$ = "="
                    AKOS1$ = ""
            End Select
            Select Case ComboBox1.Text
                Case "Cari Adı"
                    ALAN1$ = KUL.tfrm & "cari.a_adi"
                Case "Cari Kodu"
                    ALAN1$ = KUL.tfrm & "cari.a_kod"
                Case "Borçlu"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_borclu"
                Case "Portföy No"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_portno"
                Case "Seri No"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_serino"
                Case "Banka"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_banka"
                Case "Şube"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_sube"
                Case "Hesap"
                    ALAN1$ = KUL.tfrm & "bordrodetay.a_hesap"
            End Select
            ' Single quotes in the search text are doubled, so O'Neil is sent as O''Neil.
            SqlCumle += " AND (" & ALAN1$ & " " & ASIM$ & " '" & TextBox1.Text.Replace("'", "''") & AKOS1$ & "')"
        End If

        SqlCumle += " ORDER BY a_vadetar "

        ' Label9 shows how many rows the query returned.
        DGV1.DataSource = SQL_TABLO(SqlCumle, "V", False, True, False)
        Label9.Text = DGV1.Rows.Count


    End Sub

    Public Sub form_ilkle()

        Dim ARIAL8B As New Font("Arial", 8, FontStyle.Bold)

        ' Each column's data name must match an alias in bul. toplam_bul and B_KAYIT also read
        ' cells by these names, so renaming one means changing all three places.
        Dim IZGARA As New IZGARA2
        IZGARA.Kolon_Ekle(DGV1, "CH", 0, "Seçim", "secim", 50, "0", "", 0, False, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 1, "Portföy No", "a_portno", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 2, "Seri No", "a_serino", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 3, "Vade Tarihi", "a_vadetar", 80, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 4, "Tutar", "a_tutar", 100, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 5, "Türü", "a_tur", 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 6, "IdNosu", "a_id", 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 7, "MasterId", "a_masterid", 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 8, "Cari Kodu", "a_kod", 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 9, "Cari Adı", "a_adi", 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 10, "Borçlusu", "a_borclu", 200, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 11, "Banka", "a_banka", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 12, "Şube", "a_sube", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 13, "Hesap", "a_hesap", 50, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 14, "Tipi", "a_tipi", 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)
        IZGARA.Kolon_Ekle(DGV1, "T", 15, "x1", "x", 50, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, ARIAL8B)

        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Benzer")
        ComboBox2.Items.Add("Eşit")
        ComboBox2.SelectedIndex = 0

        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Cari Adı")
        ComboBox1.Items.Add("Cari Kodu")
        ComboBox1.Items.Add("Borçlu")
        ComboBox1.Items.Add("Portföy No")
        ComboBox1.Items.Add("Seri No")
        ComboBox1.Items.Add("Banka")
        ComboBox1.Items.Add("Şube")
        ComboBox1.Items.Add("Hesap")
        ComboBox1.SelectedIndex = 0

        ' The defaults span wide date and amount ranges, so the first bul lists every eligible
        ' row.
        TbTarih1.TextBox1.Text = "01.01.1900"
        TbTarih2.TextBox1.Text = "31.12.2050"
        Tsayi1.TextBox1.Text = "0"
        Tsayi2.TextBox1.Text = "9999999"
    End Sub

    ''' <summary>
    ''' Ticks every row and then recomputes the total. Button2 below does the reverse.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim s1 As Integer = 0
        For s1 = 0 To DGV1.Rows.Count - 1
            DGV1.Item("secim", s1).Value = 1
        Next
        toplam_bul()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim s1 As Integer = 0
        For s1 = 0 To DGV1.Rows.Count - 1
            DGV1.Item("secim", s1).Value = 0
        Next
        toplam_bul()
    End Sub

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim s As Integer = 0, SqlCumle$ = ""
        ' Parameter 008 chooses the wording of the transaction description. Val turns a blank or
        ' non-numeric value into 0, which selects the portfolio-number wording.
        Dim TRACK1 As Integer = Val(Trim(Parametre(-1, "008")))
        For s = 0 To DGV1.Rows.Count - 1
            ' Each ticked row goes through a chain of steps: insert the copy, add the transaction,
            ' link the copy to it, post the balances, and lock the source row. Each step runs only
            ' if the previous one returned True. If a step fails, the remaining steps for that row
            ' are skipped and the loop moves on to the next row.
            If DGV1.Item("secim", s).Value = 1 Then
                SqlCumle$ = ""
                ' The copy keeps the source a_id but takes ISLTUR and M_ID as its type and master.
                ' The UPDATE below uses that same key to find the copy again.
                SqlCumle$ = "INSERT INTO " & TABLO & "(a_tur, a_masterid, a_id, a_portno, a_vadetar, a_tanzimtar, a_ilsube, a_odyeri, a_serino, a_borclu, a_kefil, a_tutar, a_banka, a_sube, a_hesap, a_tipi, a_puladet, a_cuser, a_cdate, a_ctime, a_muser, a_mdate, a_mtime, a_durum)"
                SqlCumle$ &= " Select '" & ISLTUR & "' as a_tur,"
                SqlCumle$ &= " " & M_ID & " as a_masterid,"
                SqlCumle$ &= " " & DGV1.Item("a_id", s).Value & " as a_id,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_portno", s).Value).Replace("'", "''") & "' as a_portno,"
                ' Dates read from the grid and from tar1 pass through TTAR.TR2UK before they are
                ' placed in the statement, the same as the creation and modification dates.
                SqlCumle$ &= " '" & TTAR.TR2UK(DGV1.Item("a_vadetar", s).Value) & "' as a_vadetar,"
                SqlCumle$ &= " '" & TTAR.TR2UK(tar1.TextBox1.Text) & "' as a_tanzimtar,"
                SqlCumle$ &= " ' ' as a_ilsube,"
                SqlCumle$ &= " ' ' as a_odyeri,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_serino", s).Value).Replace("'", "''") & "' as a_serino,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_borclu", s).Value).Replace("'", "''") & "' as a_borclu,"
                SqlCumle$ &= " ' ' as a_kefil,"
                ' Val turns an empty amount cell into 0.
                SqlCumle$ &= " " & Val(DGV1.Item("a_tutar", s).Value) & " as a_tutar,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_banka", s).Value).Replace("'", "''") & "' as a_banka,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_sube", s).Value).Replace("'", "''") & "' as a_sube,"
                SqlCumle$ &= " '" & ("" & DGV1.Item("a_hesap", s).Value).Replace("'", "''") & "' as a_hesap,"
                SqlCumle$ &= " 'Ciro Edildi' as a_tipi,"
                SqlCumle$ &= " ' ' as a_puladet,"
                SqlCumle$ &= " '" & KUL.KOD & "' as a_cuser,"
                SqlCumle$ &= " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_cdate,"
                SqlCumle$ &= " '" & Date.Now.ToShortTimeString & "' as a_ctime,"
                SqlCumle$ &= " '" & KUL.KOD & "' as a_muser,"
                SqlCumle$ &= " '" & TTAR.TR2UK(Date.Now.ToShortDateString) & "' as a_mdate,"
                SqlCumle$ &= " '" & Date.Now.ToShortTimeString & "' as a_mtime, "
                SqlCumle$ &= " 'Ciro' as a_durum"
                If SQL_KOS(SqlCumle$) Then
                    Dim TERS As New TERS_ISLEM
                    TERS.T03_T_ID = C_ID
                    TERS.T05_BELGE_NO = DGV1.Item("a_portno", s).Value
                    TERS.T06_REF_ID = C_ID
                    TERS.T07_TARIH = tar1.TextBox1.Text
                    ' Only ISLTUR "ÇÇC" uses the cheque wording and the ÇEK ÇIKIŞI location. Every
                    ' other type is described as a note.
                    If ISLTUR = "ÇÇC" Then
                        If TRACK1 = 0 Then TERS.T08_ACK = "" & DGV1.Item("a_portno", s).Value & " Portföy Nolu " & M_KOD & "Bordro Nolu Çek Çıkışı(Cari) "
                        If TRACK1 = 1 Then TERS.T08_ACK = "Çek Çıkışı / Seri: " & DGV1.Item("a_serino", s).Value & " / Banka: " & DGV1.Item("a_banka", s).Value & " / Şube: " & DGV1.Item("a_sube", s).Value
                        TERS.T10_YER = "ÇEK ÇIKIŞI"
                    Else
                        If TRACK1 = 0 Then TERS.T08_ACK = "" & DGV1.Item("a_portno", s).Value & " Portföy Nolu " & M_KOD & "Bordro Nolu Senet Çıkışı(Cari) "
                        If TRACK1 = 1 Then TERS.T08_ACK = "Senet Çıkışı / Seri: " & DGV1.Item("a_serino", s).Value & " / Banka: " & DGV1.Item("a_banka", s).Value & " / Şube: " & DGV1.Item("a_sube", s).Value
                        TERS.T10_YER = "SENET ÇIKIŞI"
                    End If
                    TERS.T09_MEBLA = Val(V_SIL(Val(DGV1.Item("a_tutar", s).Value)))
                    TERS.T14_VTARIH = DGV1.Item("a_vadetar", s).Value
                    ' The value 24 is passed to CARI_EKLE and is also stored in a_yertur, so that
                    ' the copied row records the kind and id of the transaction it produced.
                    If TERS.CARI_EKLE(24) Then
                        YERID = TERS.T00_TERS_ID
                        YERTUR = 24
                        SqlCumle$ = ""
                        SqlCumle$ = "UPDATE " & TABLO & " SET a_yertur = " & Val(YERTUR) & ","
                        SqlCumle$ &= "  a_yerid = " & Val(YERID) & ""
                        ' This statement targets the copy just inserted, not the source row. The
                        ' source row has type AISLTUR and its own master, and kilitle handles it.
                        SqlCumle$ &= " WHERE a_id=" & DGV1.Item("a_id", s).Value & " and a_tur='" & ISLTUR & "' and a_masterid=" & M_ID & ""
                        If SQL_KOS(SqlCumle$) Then

                            Call BG.cari_guncelle(C_ID, Val(DGV1.Item("a_tutar", s).Value), "B+")
                            Call BG.bordro_guncelle(ISLTUR, M_ID, Val(DGV1.Item("a_tutar", s).Value), "+")
                            ' a_tur and a_masterid are read from the grid row, so kilitle locks
                            ' the source row rather than the copy.
                            Call kilitle(DGV1.Item("a_tur", s).Value, Val(DGV1.Item("a_masterid", s).Value), Val(DGV1.Item("a_id", s).Value))
                        End If

                    End If
                End If

            End If
        Next
        Call temizle()
        ' After the loop the caller reloads and recomputes its total, and this form then closes.
        ' This happens even if no rows were ticked.
        CAGIRAN.G_DOLDUR()
        CAGIRAN.toplam_bul()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Marks one detail row as locked and endorsed, then adds a history entry for it. The entry's
    ''' description is built from the code and name of the cari C_ID. If the UPDATE fails, no
    ''' history entry is written.
    ''' </summary>
    Public Sub kilitle(ByVal tur As String, ByVal mid As Long, ByVal id As Long)
        Dim sqlcumle As String
        Dim TBL As New DataTable

        sqlcumle = ""
        sqlcumle = "UPDATE " & TABLO & " SET a_kilit = 1, a_durum = 'Ciro'"
        sqlcumle = sqlcumle & " WHERE a_tur= '" & tur & "' AND a_masterid=" & mid & " AND a_id=" & id & ""
        If SQL_KOS(sqlcumle) Then
            sqlcumle = ""
            sqlcumle = "SELECT a_id, a_kod, a_adi"
            sqlcumle &= " FROM " & KUL.tfrm & "cari"
            sqlcumle &= " WHERE a_id = " & C_ID & ""
            ' The returned table feeds only the description text in CEK_S.C_ACIKLAMA.
            TBL = SQL_TABLO(sqlcumle, "T", False, False, False)

            Dim CEK_S As New Cek_Seyir
            CEK_S.C_TUR = tur
            CEK_S.C_MASTERID = mid
            CEK_S.C_ID = id
            CEK_S.C_DURUM = "Ciro Edildi"
            CEK_S.C_TARIH = tar1.TextBox1.Text
            CEK_S.C_ACIKLAMA = "Çek " & NULA(TBL, 0, "a_kod") & " / " & NULA(TBL, 0, "a_adi") & " / Ciro Edildi"
            CEK_S.EKLE_cek_seyir()
        End If

    End Sub

    ''' <summary>
    ''' Several grid events recompute the total, so that it follows checkbox edits whichever event
    ''' sees the committed cell value.
    ''' </summary>
    Private Sub DGV1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellClick
        Call toplam_bul()
    End Sub

    Private Sub DGV1_CurrentCellChanged(sender As Object, e As EventArgs) Handles DGV1.CurrentCellChanged
        Call toplam_bul()
    End Sub

    Private Sub DGV1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGV1.CellContentClick
        Call toplam_bul()
    End Sub

    Private Sub DGV1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DGV1.DataError
        ' Handling the event and cancelling it keeps the grid from showing its default error
        ' dialog for values it cannot convert.
        e.Cancel = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call bul()
    End Sub

    Private Sub DGV1_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV1.MouseUp
        Call toplam_bul()
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Character code 13 is Enter, which runs the search. Leaving Handled False lets the key
        ' continue to the text box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = False
            Call bul()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class

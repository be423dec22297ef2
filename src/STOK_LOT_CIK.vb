' Lets the user split one document line's stock quantity across lots (lot and batch numbers) being
' issued from a warehouse, and stores that split in the stokparti table. The caller fills the
' public LOT_ fields before the form loads. On load, DGV1 is filled with per-lot balances in the
' issuing warehouse, and DGV2 with the lots already saved for this line. Double-clicking DGV1
' copies a lot into DGV2, and Kaydet writes DGV2 back by deleting and re-inserting rows; for
' document type 49 it also writes a mirrored incoming type-50 row into LOT_Depo_Gir. B_CIK checks
' lot receipts and balances, then hides the form instead of closing it.
Imports System.Math
Imports System.Object
Imports DevExpress.XtraGrid.Views.Base
Imports eyaz.eyazdll4

Public Class STOK_LOT_CIK
    ''' <summary>
    ''' LOT_Fis_Tur, LOT_Fis_Id, LOT_Fis_Sira and LOT_Stok_Id together form the key that every
    ''' stokparti read, delete and insert in this form uses for the current line's lot rows.
    ''' </summary>
    Public LOT_Stok_Id As Long
    Public LOT_Stok_Kodu As String
    Public LOT_Stok_Adi As String
    ''' <summary>
    ''' Required total for the line; Yukle shows it in L_MIK, and Kaydet and the DGV1 double-click
    ''' compare against that label text.
    ''' </summary>
    Public LOT_Stok_Miktar As Double
    Public LOT_Fis_Tur As Long
    Public LOT_Fis_Id As Long
    Public LOT_Fis_Sira As Long
    ''' <summary>
    ''' LOT_Depo_Cik is written on the outgoing rows and filters the DGV1 balances; LOT_Depo_Gir is
    ''' used only on the mirrored type-50 rows.
    ''' </summary>
    Public LOT_Depo_Cik As Long
    Public LOT_Depo_Gir As Long
    Public LOT_Cari As Long
    Public LOT_Tarih As String
    Public H_Hucre As DataGridViewCell
    ''' <summary>
    ''' When False, the form works on the grid only: Kaydet validates but writes nothing, B_SIL only
    ''' removes grid rows, and B_CIK does not reload from the database.
    ''' </summary>
    Public LotKaydet As Boolean = True

    ''' <summary>
    ''' Validates DGV2, then replaces this line's stokparti rows with the grid contents; Durum 1
    ''' reports success and reloads, while 0 (used by B_SIL) saves silently.
    ''' </summary>
    Private Sub Kaydet(Durum As Long)
        Dim SQL As String = ""
        Dim IXS As Integer = 0

        Dim Miktar As Double = 0
        Dim KayitMiktar As Double = 0

        Dim SonMiktar As Double = 0

        '--------------------------------------------------------------------------
        'Satır Sayısını Bul ve Miktar Girilen Satır Sayısı Al Parti Miktardan Farlı 
        'Hata Gösterir
        '--------------------------------------------------------------------------
        SonMiktar = 0
        ' The sum covers every DGV2 row, including rows with an empty lot number.
        For IXS = 0 To DGV2.Rows.Count - 1
            Miktar = NULD(DGV2, IXS, "a_cikan")
            SonMiktar = SonMiktar + Miktar
        Next

        '--------------------------------------------------------------------------
        'Lot Miktarı Çıkan Miktardan farklı ise hata ver
        '--------------------------------------------------------------------------
        If Not CDec(SonMiktar) = CDec(Val(L_MIK.Text)) Then
            ' Both sides are compared as Decimal, so grid rows of 2.5 and 1.5 match an L_MIK of 4,
            ' while a total of 3 stops the save here before anything is deleted.
            SORU("Uyarı", "Lot miktarı çıkan miktardan farklı", "T")
            DGV2.Focus()
            Exit Sub
        End If

        '--------------------------------------------------------------------------
        'Lot numarası boş değil ve miktar sıfır olan var mı ?
        '--------------------------------------------------------------------------
        For IXS = 0 To DGV2.Rows.Count - 1
            ' Only rows that carry a lot number must have a positive quantity; rows without a lot
            ' number are skipped here and are never inserted.
            If Not NULA(DGV2, IXS, "a_lotno") = "" Then
                If NULD(DGV2, IXS, "a_cikan") <= 0 Then
                    MKUTU("Miktarı (0) olan Lot kayıtlarınız vardır.", "T", "Uyarı")
                    Exit Sub
                End If
            End If
        Next

        ' With LotKaydet False, passing both checks counts as complete and the database is left
        ' untouched.
        If LotKaydet = False Then
            SORU("Bilgi", "Kayıt Tamamlandı", "T")
            Exit Sub
        End If

        SQL = ""
        ' Delete-then-insert means any lot removed from the grid also disappears from the table
        ' once this runs.
        SQL = "DELETE FROM " & KUL.tfrm & "stokparti"
        SQL = SQL & " WHERE "
        SQL = SQL & " (a_tur = " & LOT_Fis_Tur & ") AND "
        SQL = SQL & " (a_id = " & LOT_Fis_Id & ") AND "
        SQL = SQL & " (a_sira = " & LOT_Fis_Sira & ") AND "
        SQL = SQL & " (a_stok_id = " & LOT_Stok_Id & ")"
        SQL_KOS(SQL, False)

        ' Type-49 lines own paired type-50 rows with the same id and row number, so these are
        ' cleared too, or the re-insert below would duplicate them.
        If LOT_Fis_Tur = 49 Then
            SQL = ""
            SQL = "DELETE FROM " & KUL.tfrm & "stokparti"
            SQL = SQL & " WHERE "
            SQL = SQL & " (a_tur = " & 50 & ") AND "
            SQL = SQL & " (a_id = " & LOT_Fis_Id & ") AND "
            SQL = SQL & " (a_sira = " & LOT_Fis_Sira & ") AND "
            SQL = SQL & " (a_stok_id = " & LOT_Stok_Id & ")"
            SQL_KOS(SQL, False)
        End If

        Miktar = 0
        ' One outgoing row per lot: a_giren is 0 and a_cikan holds the grid quantity in the
        ' issuing warehouse.
        For IXS = 0 To DGV2.Rows.Count - 1
            If Not NULA(DGV2, IXS, "a_lotno") = "" Then
                Miktar = NULD(DGV2, IXS, "a_cikan")

                SQL = ""
                SQL = "INSERT INTO " & KUL.tfrm & "stokparti"
                SQL = SQL & " (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_partino, a_ack, a_giren, a_cikan, a_sonkultar, a_depo_id)"
                SQL = SQL & " VALUES  ("
                SQL = SQL & " " & LOT_Fis_Tur & ", "
                SQL = SQL & " " & LOT_Fis_Id & ", "
                SQL = SQL & " " & LOT_Fis_Sira & ", "
                SQL = SQL & " " & LOT_Stok_Id & ", "
                SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "', "
                SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_partino")) & "', "
                SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_ack")) & "', "
                SQL = SQL & " " & 0 & ", "
                SQL = SQL & " " & Miktar & ", "
                SQL = SQL & " N'" & TTAR.TR2UK(NULA(DGV2, IXS, "a_sonkultar")) & "',"
                SQL = SQL & " " & LOT_Depo_Cik & " "
                SQL = SQL & " )"
                SQL_KOS(SQL, False)

                ' The mirror row swaps the columns (a_giren = Miktar, a_cikan = 0) and uses
                ' LOT_Depo_Gir, so the same lot quantity enters the receiving warehouse.
                If LOT_Fis_Tur = 49 Then
                    SQL = ""
                    SQL = "INSERT INTO " & KUL.tfrm & "stokparti"
                    SQL = SQL & " (a_tur, a_id, a_sira, a_stok_id, a_lotno, a_partino, a_ack, a_giren, a_cikan, a_sonkultar, a_depo_id)"
                    SQL = SQL & " VALUES  ("
                    SQL = SQL & " " & 50L & ", "
                    SQL = SQL & " " & LOT_Fis_Id & ", "
                    SQL = SQL & " " & LOT_Fis_Sira & ", "
                    SQL = SQL & " " & LOT_Stok_Id & ", "
                    SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "', "
                    SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_partino")) & "', "
                    SQL = SQL & " N'" & SQL_Metin(NULA(DGV2, IXS, "a_ack")) & "', "
                    SQL = SQL & " " & Miktar & ", "
                    SQL = SQL & " " & 0 & ", "
                    SQL = SQL & " N'" & TTAR.TR2UK(NULA(DGV2, IXS, "a_sonkultar")) & "',"
                    SQL = SQL & " " & LOT_Depo_Gir & " "
                    SQL = SQL & " )"
                    SQL_KOS(SQL, False)

                End If

            End If
        Next

        ' Reloading after a visible save refreshes DGV2 and L_TMIK from what was actually stored.
        If Durum = 1 Then
            SORU("Bilgi", "Kayıt Tamamlandı", "T")
            Yukle()
            DGV2.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Shows the line header in the labels, loads this line's saved lot rows into DGV2 and totals
    ''' their a_cikan into L_TMIK.
    ''' </summary>
    Public Sub Yukle()
        Dim SQL As String = ""
        Dim IXS As Integer
        Dim Miktar As Double = 0

        Dim T As New DataTable

        L_KOD.Text = LOT_Stok_Kodu
        L_AD.Text = LOT_Stok_Adi
        L_MIK.Text = LOT_Stok_Miktar

        SQL = ""
        SQL = "SELECT a_partino, a_lotno, a_cikan, a_ack, a_sonkultar"
        SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
        SQL = SQL & " WHERE "
        SQL = SQL & " (a_tur = " & LOT_Fis_Tur & ") AND "
        SQL = SQL & " (a_id = " & LOT_Fis_Id & ") AND "
        SQL = SQL & " (a_sira = " & LOT_Fis_Sira & ") AND "
        SQL = SQL & " (a_stok_id = " & LOT_Stok_Id & ") "
        T = SQL_TABLO(SQL, "Lot", True, True, True)
        ' An empty result still gets one blank row, so DGV2 always has a row to type into or for
        ' the DGV1 double-click to fill.
        If T.Rows.Count = 0 Then T.Rows.Add()
        'DGV
        DGV2.DataSource = T

        Miktar = 0
        For IXS = 0 To T.Rows.Count - 1
            Miktar = Miktar + NULD(T, IXS, "a_cikan")
        Next

        ' Unlike ToplamHesapla, this writes the raw number without the thousands format.
        L_TMIK.Text = Miktar

    End Sub

    ''' <summary>
    ''' Both grids' columns must be defined before Yukle and DGV1_Yukle bind their DataTables, since
    ''' the columns map to fields such as a_lotno and a_cikan.
    ''' </summary>
    Private Sub STOK_LOT_CIK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim FNT As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        Dim Izg As New IZGARA2
        'Contro 1 Kolon Ekle
        DGV1.X_Kolon_Ekle("T", 0, "Parti Numarası", "a_partino", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 1, "Lot Nosu", "a_lotno", 150, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 2, "Gir.Top.", "a_giren", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 3, "Çık.Top.", "a_cikan", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 4, "Kalan", "a_kalan", 80, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV1.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 100, 10, "0", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FNT)
        DGV1.X_Tasarim_Yukle()

        'Contro 2 Kolon Ekle
        DGV2.X_Kolon_Ekle("T", 0, " ", "bos", 5, 5, "0", "", 4, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV2.X_Kolon_Ekle("T", 1, "Parti Numarası", "a_partino", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV2.X_Kolon_Ekle("T", 2, "Lot Nosu", "a_lotno", 150, 50, "", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV2.X_Kolon_Ekle("HM", 3, "Çıkan Miktar", "a_cikan", 80, 10, "0", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        DGV2.X_Kolon_Ekle("T", 4, "Açıklama", "a_ack", 100, 10, "0", "", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.NotSortable, FNT)
        DGV2.X_Kolon_Ekle("TAR", 5, "Son Kul.Tar.", "a_sonkultar", 80, 10, "__.__.____", "dd.MM.yyyy", 0, False, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, FNT)
        ' The "S" column is the last in DGV2; DGV2_XGrid_KeyDown uses Enter on it to move to the
        ' next row.
        DGV2.X_Kolon_Ekle("T", 6, "S", "S", 40, 40, "", "", 0, True, True, Color.Red, Color.White, DataGridViewColumnSortMode.NotSortable, FNT)
        DGV2.X_Tasarim_Yukle()

        ' Yukle runs first so L_MIK is set before DGV1_Yukle, and before any double-click reads
        ' it.
        Yukle()
        DGV1_Yukle()

        Lisan_Yukle("T-SET", Me)

    End Sub

    ''' <summary>
    ''' Lists each lot's balance for the stock in the issuing warehouse, summed over all documents
    ''' and types; DGV1 is the source for the double-click.
    ''' </summary>
    Private Sub DGV1_Yukle()
        'DGV1 - Dönem Stok
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim IXS As Integer = 0

        SQL = ""
        SQL = "SELECT a_partino, a_lotno, SUM(a_giren) AS a_giren, SUM(a_cikan) AS a_cikan, SUM(a_giren) - SUM(a_cikan) AS a_kalan, a_ack"
        SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
        SQL = SQL & " WHERE a_stok_id = " & LOT_Stok_Id & "" & ""
        SQL = SQL & " AND a_depo_id = " & LOT_Depo_Cik & " "
        ' Because a_ack is in the grouping, one lot with two different descriptions appears as two
        ' separate rows with split totals.
        SQL = SQL & " GROUP BY a_partino , a_lotno, a_ack"
        T = SQL_TABLO(SQL, "T", True, True, True)

        ' Wherever NULD reads a sum as 0, the cell gets a literal 0, and a_kalan is recomputed
        ' from the two values read.
        For IXS = 0 To T.Rows.Count - 1
            If NULD(T, IXS, "a_giren") = 0 Then T.Rows(IXS).Item("a_giren") = 0
            If NULD(T, IXS, "a_cikan") = 0 Then T.Rows(IXS).Item("a_cikan") = 0
            T.Rows(IXS).Item("a_kalan") = NULD(T, IXS, "a_giren") - NULD(T, IXS, "a_cikan")
        Next
        DGV1.DataSource = T

    End Sub

    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Kaydet(1)
    End Sub

    ''' <summary>
    ''' Deletes the selected lots from this line. With LotKaydet True, Kaydet(0) first persists the
    ''' current grid, so the row-by-row delete below matches stored rows.
    ''' </summary>
    Private Sub B_SIL_Click(sender As Object, e As EventArgs) Handles B_SIL.Click
        If LotKaydet = False Then
            'NOT :Seçilen Satır Silinir
            DGV2.GridView1.DeleteSelectedRows()
            Exit Sub
        End If

        'İşlem Önce Hafızaya Yazılyor Sonra Bir Kez Kaydet Satır Eklenecek VS.
        'Daha Sonra İstediği Lot Silinir
        'Tüm Lot Kayıtları Hafıza Kontrol Edilir Kayıt Durumu Sorulur Ona Göre 
        'Kayıt Yapılır
        'FORM Kapatılmadığı İçin Değerler Kayıt İçin Kontrol Edilir.

        'NOT :Ara Hafızaya Kaydet
        'Kayıt Durumunu Sormadan Kaydeder.
        Kaydet(0)

        Dim SQL As String = ""
        Dim IXS As Integer = 0

        For IXS = 0 To DGV2.Rows.Count - 1
            If DGV2.X_IsRowSelected(IXS) = True Then
                If Not NULA(DGV2, IXS, "a_lotno") = "" Then

                    SQL = ""
                    SQL = "DELETE FROM " & KUL.tfrm & "stokparti"
                    SQL = SQL & " WHERE "
                    ' For type 49 this builds "a_tur IN (49, 50)" so the paired incoming row goes
                    ' too; for any other type the list holds only LOT_Fis_Tur.
                    SQL = SQL & " (a_tur IN (" & LOT_Fis_Tur & If(LOT_Fis_Tur = 49, ", 50", "") & ")) AND "
                    SQL = SQL & " (a_id = " & LOT_Fis_Id & ") AND "
                    SQL = SQL & " (a_sira = " & LOT_Fis_Sira & ") AND "
                    SQL = SQL & " (a_stok_id = " & LOT_Stok_Id & ") AND "
                    SQL = SQL & " (a_lotno = N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "')"
                    SQL_KOS(SQL, False)

                End If
            End If
        Next

        ' Reload order matters: DGV2 is reloaded from the table, DGV1 shows updated balances, and
        ' the total label is reformatted.
        Yukle()
        DGV1_Yukle()
        ToplamHesapla()

    End Sub

    ''' <summary>
    ''' Confirms the chosen lots before handing control back. The form is hidden rather than closed
    ''' so the caller can still read its state.
    ''' </summary>
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        Dim SQL As String = ""
        Dim T As New DataTable
        Dim IXS As Integer = 0
        Dim A1 As Boolean = False
        Dim GirenMiktar As Double = 0
        Dim CikanMiktar As Double = 0
        Dim KalaMiktar As Double = 0

        ' Reloading means the checks run against saved rows rather than unsaved grid edits.
        If LotKaydet = True Then Yukle()

        '-----------------------------------------------------------------------------
        'HATA 1 - LOT NUMARASI VAR MI 
        '-----------------------------------------------------------------------------
        A1 = False
        ' First check: each lot in DGV2 must have some receipt for this stock, in any warehouse or
        ' document.
        For IXS = 0 To DGV2.Rows.Count - 1
            If Not NULA(DGV2, IXS, "a_lotno") = "" Then
                SQL = ""
                SQL = "SELECT SUM(ISNULL(a_giren,0)) AS TOPLAM"
                SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
                SQL = SQL & " WHERE (a_stok_id = " & LOT_Stok_Id & ") AND (a_lotno = N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "')"
                T = SQL_TABLO(SQL, "T", False, False, False)
                ' Each failing row is selected in turn, but ClearSelection runs first each time,
                ' so only the last failing row stays selected.
                If Not NULN(T, 0, "TOPLAM") > 0 Then
                    'Hata Mesajı
                    Me.DGV2.GridView1.ClearSelection()
                    Me.DGV2.X_Secili_Satir = IXS
                    DGV2.Focus()
                    Me.DGV2.GridView1.SelectRow(IXS)
                    A1 = True
                End If
            End If
        Next IXS

        If A1 = True Then
            SORU("Hata", "Seçilen Lotların girişi yok. Çıkış Yapılamaz.", "T")
            DGV2.Focus()
            Exit Sub
        End If

        '-----------------------------------------------------------------------------
        'HATA 2 - LOT NUMARASI ELİMİZDE ANCAK ÇIKIŞA YETMEZSE VAR MI
        '-----------------------------------------------------------------------------
        A1 = False
        ' Second check: receipts minus issues for the lot, across all warehouses. This line's own
        ' saved issue is already counted, so receipts of 10 against issues of 12 give -2 and fail.
        For IXS = 0 To DGV2.Rows.Count - 1
            If Not NULA(DGV2, IXS, "a_lotno") = "" Then
                'Giriş Miktarı
                SQL = ""
                SQL = "SELECT SUM(a_giren) AS TOPLAM"
                SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
                SQL = SQL & " WHERE (a_stok_id = " & LOT_Stok_Id & ") AND (a_lotno = N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "')"
                T = SQL_TABLO(SQL, "T", False, False, False)
                GirenMiktar = NULD(T, 0, "TOPLAM")
                'Çıkış Miktarı
                SQL = ""
                SQL = "SELECT SUM(a_cikan) AS TOPLAM"
                SQL = SQL & " FROM " & KUL.tfrm & "stokparti"
                SQL = SQL & " WHERE (a_stok_id = " & LOT_Stok_Id & ") AND (a_lotno = N'" & SQL_Metin(NULA(DGV2, IXS, "a_lotno")) & "')"
                T = SQL_TABLO(SQL, "T", False, False, False)
                CikanMiktar = NULD(T, 0, "TOPLAM")
                'Kalan Miktar
                KalaMiktar = GirenMiktar - CikanMiktar

                If KalaMiktar < 0 Then
                    'Hata Mesajı
                    Me.DGV2.GridView1.ClearSelection()
                    Me.DGV2.X_Secili_Satir = IXS
                    DGV2.Focus()
                    Me.DGV2.GridView1.SelectRow(IXS)
                    A1 = True
                End If

            End If
        Next IXS

        If A1 = True Then
            SORU("Hata", "Seçilen Lotların Elimizdeki miktarı çıkış için uygun değil.", "T")
            DGV2.Focus()
            Exit Sub
        End If

        ' Reached only when neither check flagged a row.
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Copies the selected DGV1 lot into DGV2, with its quantity capped so the line total does not
    ''' exceed L_MIK.
    ''' </summary>
    Private Sub DGV1_DoubleClick(sender As Object, e As EventArgs) Handles DGV1.XGrid_DoubleClick
        Dim IXS As Integer = 0
        Dim Miktar As Double = 0

        If NULN(DGV1, DGV1.X_Secili_Satir, "a_kalan") > 0 Then

            ' The quantity is the smaller of the lot's balance and what is still unassigned: with
            ' L_MIK 10 and L_TMIK 4, a balance of 8 gives 6 and a balance of 3 gives 3.
            If NULN(DGV1, DGV1.X_Secili_Satir, "a_kalan") <= V_SIL(L_MIK.Text) - V_SIL(L_TMIK.Text) Then
                Miktar = NULN(DGV1, DGV1.X_Secili_Satir, "a_kalan")
            Else
                Miktar = V_SIL(L_MIK.Text) - V_SIL(L_TMIK.Text)
            End If

            'Aynı Lot Varmı
            For IXS = 0 To DGV2.Rows.Count - 1
                If NULA(DGV2, IXS, "a_lotno") = NULA(DGV1, DGV1.X_Secili_Satir, "a_lotno") Then
                    Exit Sub
                End If
            Next

            ' When the line is already fully assigned, Miktar is 0 or less and nothing is added.
            If Miktar > 0 Then
                ' The blank placeholder row from Yukle is filled in place; otherwise a new row is
                ' appended and filled.
                If NULA(DGV2, DGV2.Rows.Count - 1, "a_lotno") = "" Then
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_partino", NULA(DGV1, DGV1.X_Secili_Satir, "a_partino"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_lotno", NULA(DGV1, DGV1.X_Secili_Satir, "a_lotno"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_partino", NULA(DGV1, DGV1.X_Secili_Satir, "a_partino"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_cikan", Miktar)
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_ack", NULA(DGV1, DGV1.X_Secili_Satir, "a_ack"))
                Else
                    DGV2.GridView1.AddNewRow()
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_partino", NULA(DGV1, DGV1.X_Secili_Satir, "a_partino"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_lotno", NULA(DGV1, DGV1.X_Secili_Satir, "a_lotno"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_partino", NULA(DGV1, DGV1.X_Secili_Satir, "a_partino"))
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_cikan", Miktar)
                    DGV2.GridView1.SetRowCellValue(DGV2.Rows.Count - 1, "a_ack", NULA(DGV1, DGV1.X_Secili_Satir, "a_ack"))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every cell edit in DGV2 refreshes the assigned total in L_TMIK.
    ''' </summary>
    Private Sub DGV2_XGrid_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles DGV2.XGrid_CellValueChanged
        ToplamHesapla()
    End Sub

    ''' <summary>
    ''' Sums a_cikan over all DGV2 rows. Miktar starts at 0 as a Double default, and the format adds
    ''' group separators and two decimals.
    ''' </summary>
    Private Sub ToplamHesapla()
        Dim IXS As Integer
        Dim Miktar As Double
        For IXS = 0 To DGV2.Rows.Count - 1
            Miktar = Miktar + NULN(DGV2, IXS, "a_cikan")
        Next
        L_TMIK.Text = Format(Miktar, "##,###.#0")
    End Sub

    Private Sub DGV1_Load(sender As Object, e As EventArgs) Handles DGV1.Load

    End Sub

    ''' <summary>
    ''' Grid-level key handling: Insert adds a row only when the last row has a lot number, and
    ''' otherwise returns focus to that last row's lot column.
    ''' </summary>
    Private Sub DGV2_XGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.XGrid_KeyDown
        '-------------------------------------------------------
        '|| xGrid KeyDown Enter Tuşuna Basınca Sonraki Satırı Görsün
        '-------------------------------------------------------
        Dim FocusedColumnName As String = DGV2.GridView1.FocusedColumn.Name

        '---------------------------
        'Insert ile Yeni Satır Ekler
        '---------------------------
        If e.KeyCode = Keys.Insert Then
            'Son Satırın Item Kodu Boşsa Ekleme Yap.
            If Not DGV2.X_NULA(DGV2.RowCount - 1, "a_lotno") = "" Then
                ' Insert tuşuna basılınca satır ekler
                DGV2.GridView1.AddNewRow()
                DGV2.GridView1.FocusedRowHandle = DGV2.GridView1.RowCount
                DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
            Else
                DGV2.GridView1.ClearSelection()
                DGV2.X_Secili_Satir = DGV2.GridView1.RowCount - 1
                DGV2.Focus()
                DGV2.GridView1.SelectRow(DGV2.GridView1.RowCount - 1)
                DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
            End If
        End If

        ' Enter on the "S" column moves to the next row's lot column, appends a row at the end, or
        ' stays on the current row if its lot number is empty.
        If e.KeyCode = Keys.Enter Then
            If FocusedColumnName = "S" Then
                If Not DGV2.X_NULA(DGV2.CurrentCell.RowIndex, "a_lotno") = "" Then
                    If Not DGV2.GridView1.RowCount - 1 = DGV2.CurrentCell.RowIndex Then
                        DGV2.GridView1.ClearSelection()
                        DGV2.Focus()
                        DGV2.GridView1.SelectRow(DGV2.CurrentCell.RowIndex + 1)
                        DGV2.X_Secili_Satir = DGV2.CurrentCell.RowIndex + 1
                        DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
                    Else
                        DGV2.GridView1.AddNewRow()
                        DGV2.GridView1.FocusedRowHandle = DGV2.GridView1.RowCount
                        DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
                    End If
                Else
                    DGV2.GridView1.ClearSelection()
                    DGV2.Focus()
                    DGV2.GridView1.SelectRow(DGV2.CurrentCell.RowIndex)
                    DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same Insert rule as DGV2_XGrid_KeyDown, but for key presses raised while a cell
    ''' editor is active.
    ''' </summary>
    Private Sub DGV2_XGrid_Text_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.XGrid_Text_KeyDown
        '---------------------------
        'Insert ile Yeni Satır Ekler
        '---------------------------
        If e.KeyCode = Keys.Insert Then
            'Son Satırın Item Kodu Boşsa Ekleme Yap.
            If Not DGV2.X_NULA(DGV2.RowCount - 1, "a_lotno") = "" Then
                ' Insert tuşuna basılınca satır ekler
                DGV2.GridView1.AddNewRow()
                DGV2.GridView1.FocusedRowHandle = DGV2.GridView1.RowCount
                DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
            Else
                DGV2.GridView1.ClearSelection()
                DGV2.X_Secili_Satir = DGV2.GridView1.RowCount - 1
                DGV2.Focus()
                DGV2.GridView1.SelectRow(DGV2.GridView1.RowCount - 1)
                DGV2.GridView1.FocusedColumn = DGV2.GridView1.Columns("a_lotno")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside the N'...' literals, for example a'b
    ''' becomes a''b.
    ''' </summary>
    Private Function SQL_Metin(Deger As String) As String
        Return Replace(Deger, "'", "''")
    End Function

End Class

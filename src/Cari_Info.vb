' Shows one account's cash movement statement in the DGV1 grid, with a running balance on every
' row. The form hides itself instead of closing, so the same instance and its grid columns stay
' alive between uses. Bul_Cari_Id is the entry point: it builds the grid columns on first use,
' queries the movements of types 23 and 24 for the given account id, copies them into a typed
' table while adding up the balance, and binds that table to the grid.
Imports eyaz

Public Class Cari_Info

    ''' <summary>
    ''' Cancelling the close and hiding the form keeps this instance alive, so later calls to
    ''' Bul_Cari_Id can show it again and reuse the columns that were already built.
    ''' </summary>
    Private Sub Cari_Info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Visible = False
        e.Cancel = True
    End Sub


    Private Sub Cari_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' C_Id filters the rows. C_Kod and C_Adi are only copied onto every row as literal text, so
    ''' they can differ from the account that C_Id names without any error.
    ''' </summary>
    Public Sub Bul_Cari_Id(ByVal C_Id As Long, ByVal C_Kod As String, ByVal C_Adi As String)
        Dim Sorgu As String
        Dim Tablo = New DataTable
        Dim I As Long
        Dim Borcum As Double
        Dim Alacagim As Double
        Dim Cari_Bakiye As Double = 0.0
        Dim Bakiyem As Double = 0.0
        Dim Personel_String As String = ""

        Dim TRH As Date = Nothing
        Dim Tablo2 As DataTable
        ' Columns are built only while the grid has none, so repeated calls do not add them twice.
        ' X_Tasarim_Yukle runs once, after all seventeen columns exist.
        If DGV1.GridView1.Columns.Count <= 0 Then
            Dim Font As Font = New Font("Arial", 8, FontStyle.Regular)
            DGV1.X_Kolon_Ekle("T", 0, "İşlem Yeri", "Islem_Yeri", 70, 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 1, "İşlem Türü", "Islem_Turu", 70, 70, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 2, "Tarih", "Tarih", 80, 80, "", "dd.MM.yyyy", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 3, "Belge No", "Belge_No", 60, 60, "0", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 4, "Tutar", "Tutar", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 5, "Açiklama", "Aciklama", 180, 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 6, "Borç", "Borc", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 7, "Alacak", "Alacak", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 8, "Bakiye", "Bakiye", 80, 80, "0", "##,###.#0", 4, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 9, "Tür", "Tur", 30, 30, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 10, "a_tur", "a_tur", 80, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 11, "a_id", "a_id", 80, 80, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 12, "Cari Kodu", "Cari_Kodu", 180, 180, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 13, "Cari Adı", "Cari_Adi", 180, 180, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 14, "Yer_Tur", "a_yertur", 180, 180, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 15, "Yer_Id", "a_yerid", 180, 180, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Kolon_Ekle("T", 16, "Ref_Id", "a_ref_id", 180, 180, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, Font)
            DGV1.X_Tasarim_Yukle()
        End If

        ' The direction flag a_gc decides where the amount goes: 'G' puts it in Borc and 'C' puts
        ' it in Alacak. Any other flag value leaves both columns NULL.
        Sorgu = "SELECT TOP 100 PERCENT "
        Sorgu += " " + KUL.TPER + "nakitgc.a_yer As Islem_Yeri, "
        Sorgu += " " + KUL.TPER + "maxid.a_adi As Islem_Turu ,"
        Sorgu += " " + KUL.TPER + "nakitgc.a_tarih As Tarih, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_belgeno As Belge_No, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_mebla As Tutar, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_ack As Aciklama, "
        Sorgu += "   Borc = CASE " + KUL.TPER + "nakitgc.a_gc WHEN 'C' THEN 0 WHEN 'G' THEN " + KUL.TPER + "nakitgc.a_mebla END, "
        Sorgu += " Alacak = CASE " + KUL.TPER + "nakitgc.a_gc WHEN 'C' THEN " + KUL.TPER + "nakitgc.a_mebla WHEN 'G' THEN 0 END ,"
        Sorgu += " " + KUL.TPER + "nakitgc.a_tur, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_id, "
        ' Single quotes in the code and the name are doubled so that the values stay valid N''
        ' string literals inside the query text.
        Sorgu += " N'" + Replace(C_Kod, "'", "''") + "' As Cari_Kodu, "
        Sorgu += " N'" + Replace(C_Adi, "'", "''") + "' As Cari_Adi, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_yertur, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_yerid, "
        Sorgu += " " + KUL.TPER + "nakitgc.a_ref_id "
        Sorgu += " FROM " + KUL.TPER + "nakitgc LEFT OUTER JOIN "
        Sorgu += " " + KUL.TPER + "maxid ON " + KUL.TPER + "nakitgc.a_yertur = " + KUL.TPER + "maxid.a_id"
        ' C_Id is a Long converted with CStr, so only digits and a possible minus sign reach the
        ' SQL. The ORDER BY on date and then id fixes the row order, and the running balance below
        ' depends on that order.
        Sorgu += " WHERE (" + KUL.TPER + "nakitgc.a_tur = 23 OR " + KUL.TPER + "nakitgc.a_tur = 24) AND (" + KUL.TPER + "nakitgc.a_cari_id = " + CStr(C_Id) + ") "
        Sorgu += " ORDER BY " + KUL.TPER + "nakitgc.a_tarih, " + KUL.TPER + "nakitgc.a_id "

        Tablo = New DataTable

        Tablo = SQL_TABLO(Sorgu, "HAR", False, False, False)
        ' Tablo2 gets typed columns whose names match the field names given to the grid columns
        ' above, so binding fills them by name.
        Tablo2 = New DataTable("EXTRE")
        Tablo2.Columns.Add("Islem_Yeri", GetType(String))
        Tablo2.Columns.Add("Islem_Turu", GetType(String))
        Tablo2.Columns.Add("Tarih", GetType(Date))
        Tablo2.Columns.Add("Belge_No", GetType(String))
        Tablo2.Columns.Add("Tutar", GetType(Double))
        Tablo2.Columns.Add("Aciklama", GetType(String))
        Tablo2.Columns.Add("Borc", GetType(Double))
        Tablo2.Columns.Add("Alacak", GetType(Double))
        Tablo2.Columns.Add("Bakiye", GetType(Double))
        Tablo2.Columns.Add("Tur", GetType(String))
        Tablo2.Columns.Add("a_tur", GetType(Integer))
        Tablo2.Columns.Add("a_id", GetType(Integer))
        Tablo2.Columns.Add("Cari_Kodu", GetType(String))
        Tablo2.Columns.Add("Cari_Adi", GetType(String))
        Tablo2.Columns.Add("a_yertur", GetType(Integer))
        Tablo2.Columns.Add("a_yerid", GetType(Integer))
        Tablo2.Columns.Add("a_ref_id", GetType(Integer))
        ' This default is a short date string, but the loop always overwrites Tarih on every row,
        ' so the default only applies to rows added elsewhere.
        Tablo2.Columns("Tarih").DefaultValue = Date.Now.ToShortDateString
        Cari_Bakiye = 0.0
        ' Tablo2 starts empty and gets one row per source row, so Tablo2.Rows(I) is always the row
        ' that was just added for source row I.
        For I = 0 To Tablo.Rows.Count - 1
            Tablo2.Rows.Add()
            Tablo2.Rows(CInt(I))("Islem_Yeri") = NULA(Tablo, I, "Islem_Yeri")
            Tablo2.Rows(CInt(I))("Islem_Turu") = NULA(Tablo, I, "Islem_Turu")
            TRH = CDate(NULA(Tablo, I, "Tarih"))
            Tablo2.Rows(CInt(I))("Tarih") = TRH
            Tablo2.Rows(CInt(I))("Belge_No") = NULA(Tablo, I, "Belge_No")
            Tablo2.Rows(CInt(I))("Tutar") = NULD(Tablo, I, "Tutar")
            Tablo2.Rows(CInt(I))("Aciklama") = NULA(Tablo, I, "Aciklama")
            Tablo2.Rows(CInt(I))("Alacak") = NULD(Tablo, I, "Alacak")
            Tablo2.Rows(CInt(I))("Borc") = NULD(Tablo, I, "Borc")
            ' In both sign checks, the two branches do the same thing. The net effect is
            ' Cari_Bakiye += Borc − Alacak, and a zero or NULL amount leaves the balance
            ' unchanged.
            Borcum = NULD(Tablo, I, "Borc")
            Alacagim = NULD(Tablo, I, "Alacak")

            If (Borcum > 0) Then
                Cari_Bakiye += Borcum
            ElseIf Borcum < 0 Then
                Cari_Bakiye += Borcum
            End If
            If (Alacagim > 0) Then
                Cari_Bakiye -= Alacagim
            ElseIf Alacagim < 0 Then
                Cari_Bakiye -= Alacagim
            End If
            ' A negative running total is shown as its absolute value marked "(A)"; zero or
            ' positive is marked "(B)". Example: Borc 100 gives 100 (B); a following Alacak 150
            ' takes the total to −50, shown as 50 (A).
            If (Cari_Bakiye < 0) Then
                Tablo2.Rows(CInt(I))("Tur") = "(A)"
                Bakiyem = Cari_Bakiye * -1
            Else
                Tablo2.Rows(CInt(I))("Tur") = "(B)"
                Bakiyem = Cari_Bakiye
            End If


            Tablo2.Rows(CInt(I))("Bakiye") = Bakiyem
            ' a_tur, a_id, a_yertur, a_yerid and a_ref_id are carried over as numbers into hidden
            ' grid columns, so each row can still be traced back to its source record.
            Tablo2.Rows(CInt(I))("a_tur") = NULN(Tablo, I, "a_tur")
            Tablo2.Rows(CInt(I))("a_id") = NULN(Tablo, I, "a_id")
            Tablo2.Rows(CInt(I))("Cari_Kodu") = NULA(Tablo, I, "Cari_Kodu")
            Tablo2.Rows(CInt(I))("Cari_Adi") = NULA(Tablo, I, "Cari_Adi")
            Tablo2.Rows(CInt(I))("a_yertur") = NULN(Tablo, I, "a_yertur")
            Tablo2.Rows(CInt(I))("a_yerid") = NULN(Tablo, I, "a_yerid")
            Tablo2.Rows(CInt(I))("a_ref_id") = NULN(Tablo, I, "a_ref_id")
        Next I
        ' The grid is rebound to a new table on every call, which replaces the previous account's
        ' rows completely.
        DGV1.DataSource = Tablo2
    End Sub

End Class

' Lists time-clock punches from eyaz_gircik, matched to personnel through a_pdks, for a date
' range, an hour range and optionally one selected person, and builds a per-day attendance
' summary. Load sets the default filters, defines the grid columns and the DTR schema, and
' rebuilds every punch's a_saat from its separate date and time fields. Button2 then fills three
' grids with raw, earliest and latest punches and refills DTR through Personel_Saat_Bul, which
' reads the group's shift plan to work out late, early and overtime minutes. The report buttons
' run the same three queries with the filter texts added as literal columns, or pass DTR as it
' stands, to FR_Goster. The order of the DTR columns must match the order of every Rows.Add
' argument list.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports eyaz.eyazdll4

Public Class PDKS_IO
    ''' <summary>
    ''' Per-day summary table: Load defines its twelve columns, Button2 clears it and
    ''' Personel_Saat_Bul appends to it, DGV1 displays it and Button7 prints it. It keeps whatever
    ''' the last Button2 run produced and is empty until then.
    ''' </summary>
    Public DTR As New DataTable
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Tag = "1"
        Me.Dispose()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim SQL As String = ""
        Dim DRK As New DataTable
        Dim DRK1 As New DataTable
        Dim DRK2 As New DataTable
        Dim DRK3 As New DataTable
        Dim IDD As Long = 0
        Dim DRK6 As New DataTable
        Dim X As Long = 0
        Dim Toplam As Long = 0
        ' Paired with FARE(Me, 0) at the end of the handler; if a query throws, the closing call
        ' is not reached.
        FARE(Me, 1)
        ' The Tag of the lookup's code box holds the selected personnel a_id. Val gives 0 when
        ' nothing is selected, and 0 means every person.
        IDD = Val(HL_LISTE1.T_Kod.Tag)
        SQL = ""
        SQL = "SELECT  eyaz_gircik.a_tarih, eyaz_gircik.a_yon, eyaz_gircik.a_xsaat, eyaz_gircik.a_xdakika, eyaz_gircik.a_xsaniye, " + KUL.tfrm + "personel.a_id, " + KUL.tfrm + "personel.a_kod, " + KUL.tfrm + "personel.a_adi"
        SQL = SQL + " FROM  " + KUL.tfrm + "eyaz_gircik as eyaz_gircik INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "personel ON eyaz_gircik.a_user = " + KUL.tfrm + "personel.a_pdks"
        SQL = SQL + " WHERE (eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
        ' Both ends are inclusive on the stored hour field, so the default range of 0 to 24 set in
        ' Load lets every hour through.
        SQL = SQL + " AND (eyaz_gircik.a_xsaat BETWEEN " & Val(Tsayi1.TextBox1.Text) & " AND " & Val(Tsayi2.TextBox1.Text) & ") "
        If IDD <> 0 Then
            SQL = SQL + " AND (" + KUL.tfrm & "personel.a_id = " & IDD & ")"
        End If
        SQL = SQL & " ORDER BY eyaz_gircik.a_tarih, eyaz_gircik.a_xsaat, " + KUL.tfrm & "personel.a_id"
        ' Raw punches for DG1, ordered by date, hour and person.
        DRK = SQL_TABLO(SQL, "TABLO", False, False, False)

        DG1.DataSource = DRK
        SQL = "SELECT"
        SQL += " eyaz_gircik.a_tarih, "
        SQL += " " + KUL.tfrm & "personel.a_id, "
        SQL += " " + KUL.tfrm & "personel.a_kod, "
        SQL += " " + KUL.tfrm & "personel.a_adi, "
        ' ODBC escape functions split the earliest a_saat of each person and day into hour, minute
        ' and second. This depends on a_saat having been filled by the UPDATE in Load.
        SQL += " { fn HOUR(MIN(eyaz_gircik.a_saat)) } AS a_xsaat, "
        SQL += " { fn MINUTE(MIN(eyaz_gircik.a_saat))} AS a_xdakika, "
        SQL += " { fn SECOND(MIN(eyaz_gircik.a_saat))} AS a_xsaniye, "
        SQL += " MIN(eyaz_gircik.a_saat) AS a_saat"
        SQL = SQL + " FROM  " + KUL.tfrm + "personel "
        SQL = SQL + " INNER JOIN " + KUL.tfrm + "eyaz_gircik as eyaz_gircik ON " + KUL.tfrm + "personel.a_pdks = eyaz_gircik.a_user"
        SQL = SQL + " GROUP BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_id, " + KUL.tfrm & "personel.a_kod, " + KUL.tfrm & "personel.a_adi"
        SQL += " HAVING "
        ' The date filter sits in HAVING because it applies to a grouped column. The hour range
        ' from Tsayi1 and Tsayi2 is not applied to this grid or to the latest-punch grid.
        SQL = SQL + " eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' and N'" & Ttextbox2.TarihUk & "'"
        If IDD <> 0 Then
            SQL = SQL + " and " + KUL.tfrm & "personel.a_id = " & IDD & ""
        End If
        SQL = SQL + " ORDER BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_kod"

        DRK1 = SQL_TABLO(SQL, "TABLO", False, False, False)
        DG2.DataSource = DRK1

        SQL = "SELECT"
        SQL += " eyaz_gircik.a_tarih, "
        SQL += " " + KUL.tfrm & "personel.a_id, "
        SQL += " " + KUL.tfrm & "personel.a_kod, "
        SQL += " " + KUL.tfrm & "personel.a_adi, "
        ' Same grouping as the DG2 query, but MAX picks each person's last punch of the day.
        SQL += " { fn HOUR(MAX(eyaz_gircik.a_saat)) } AS a_xsaat, "
        SQL += " { fn MINUTE(MAX(eyaz_gircik.a_saat))} AS a_xdakika, "
        SQL += " { fn SECOND(MAX(eyaz_gircik.a_saat))} AS a_xsaniye, "
        SQL += " MAX(eyaz_gircik.a_saat) AS a_saat"
        SQL = SQL + " FROM  " + KUL.tfrm + "personel "
        SQL = SQL + " INNER JOIN  " + KUL.tfrm + "eyaz_gircik as eyaz_gircik ON " + KUL.tfrm + "personel.a_pdks = eyaz_gircik.a_user"
        SQL = SQL + " GROUP BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_id, " + KUL.tfrm & "personel.a_kod, " + KUL.tfrm & "personel.a_adi"
        SQL += " HAVING "
        SQL = SQL + " eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' and N'" & Ttextbox2.TarihUk & "'"
        If IDD <> 0 Then
            SQL = SQL + " and " + KUL.tfrm & "personel.a_id = " & IDD & ""
        End If
        SQL = SQL + " ORDER BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_kod"

        DRK2 = SQL_TABLO(SQL, "TABLO", False, False, False)
        DG3.DataSource = DRK2
        ' The summary is rebuilt from scratch on every run, so rows from an earlier filter do not
        ' remain.
        DTR.Rows.Clear()
        ' With no person selected, every personnel row whose a_statu equals XL_Aktif is processed,
        ' one Personel_Saat_Bul call each, in the order the query returns them.
        If IDD = 0 Then

            SQL = ""
            SQL = "SELECT a_id"
            SQL = SQL + " FROM " + KUL.tfrm & "personel"
            SQL = SQL + " WHERE a_statu='" & XL_Aktif & "'"
            DRK = SQL_TABLO(SQL, "T", False, False, False)
            For X = 0 To DRK.Rows.Count - 1
                Personel_Saat_Bul(NULN(DRK, X, "a_id"))
            Next
        Else
            Personel_Saat_Bul(IDD)
        End If
        DGV1.DataSource = DTR

        FARE(Me, 0)
    End Sub

    Private Sub PDKS_IO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String = ""
        ' Both dates default to the value TTAR.TARIH returns, and the hours default to 0 and 24,
        ' so the first listing covers that one date without any hour restriction.
        Ttextbox1.TextBox1.Text = TTAR.TARIH()
        Ttextbox2.TextBox1.Text = TTAR.TARIH()
        Tsayi1.TextBox1.Text = "0"
        Tsayi2.TextBox1.Text = "24"


        HL_LISTE1.T_BASLIK.Text = Sozlukde_Bul("Personel Kodu", L_LISAN)
        HL_LISTE1.T_BASLIK.Tag = "PERSONEL_Y"
        HL_LISTE1.T_ENT_GIT = Button2
        Dim sFont As New Font("Arial", 8, FontStyle.Bold)
        ' The field names given to X_Kolon_Ekle must match the column aliases returned by
        ' Button2's queries, or the grid columns stay empty.
        DG1.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 80, "", "dd.MM.yyyy dddd", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 1, "Yön", "a_yon", 100, 220, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 2, "Saat", "a_xsaat", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 3, "Dakika", "a_xdakika", 100, 220, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 4, "Saniye", "a_xsaniye", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 5, "Per_Id", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 6, "Per.Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Kolon_Ekle("T", 7, "Personel Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG1.X_Tasarim_Yukle()

        DG2.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 80, "", "dd.MM.yyyy dddd", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 1, "Per_Id", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 2, "Per.Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 3, "Personel Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 4, "Saat", "a_xsaat", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 5, "Dakika", "a_xdakika", 100, 220, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Kolon_Ekle("T", 6, "Saniye", "a_xsaniye", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG2.X_Tasarim_Yukle()

        DG3.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 80, "", "dd.MM.yyyy dddd", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 1, "Per_Id", "a_id", 100, 100, "", "", 0, True, False, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 2, "Per.Kodu", "a_kod", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 3, "Personel Adı", "a_adi", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 4, "Saat", "a_xsaat", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 5, "Dakika", "a_xdakika", 100, 220, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Kolon_Ekle("T", 6, "Saniye", "a_xsaniye", 100, 100, "", "", 0, True, True, Color.WhiteSmoke, Color.Black, DataGridViewColumnSortMode.Automatic, sFont)
        DG3.X_Tasarim_Yukle()
        ' These DGV1 field names bind to the DTR columns created further down in this handler.
        DGV1.X_Kolon_Ekle("T", 0, "Tarih", "a_tarih", 100, 10, "", "dd.MM.yyyy dddd", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 1, "Per.Kod", "a_kod", 100, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 2, "Per.Adı", "a_adi", 200, 200, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 3, "Giriş", "a_giris", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 4, "Çıkış", "a_cikis", 100, 10, "", "HH:mm:ss", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 5, "Geç Gelme", "a_gec", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 6, "Erken Çıkma", "a_erken", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 7, "Mesai", "a_mesai", 100, 20, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)

        DGV1.X_Kolon_Ekle("T", 5, "Toplam DK", "a_dk", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 6, "Geç Gelme DK", "a_gec_dk", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 7, "Erken Çıkma DK", "a_erken_dk", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Kolon_Ekle("T", 8, "Mesai DK", "a_mesai_dk", 100, 20, "", "", 0, True, False, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, sFont)
        DGV1.X_Tasarim_Yukle()

        SQL = ""
        SQL = "UPDATE " + KUL.tfrm & "eyaz_gircik "
        SQL = SQL & " SET "
        ' Builds a text of the form month.day.year hour:minute:second with no zero padding. For
        ' example a_xay 3, a_xgun 7, a_xsaat 8, a_xdakika 5 and a_xsaniye 9 give "3.7.<year>
        ' 8:5:9", and the server converts this text into a_saat. There is no WHERE clause, so
        ' every row is rewritten each time the form loads.
        SQL = SQL & " a_saat = RTRIM(CAST(a_xay AS char(2))) + '.' + RTRIM(CAST(a_xgun AS char(2))) + '.' + RTRIM(CAST(a_xyil AS char(4))) + ' ' + RTRIM(CAST(a_xsaat AS char(2))) + ':' + RTRIM(CAST(a_xdakika AS char(2))) + ':' + RTRIM(CAST(a_xsaniye AS char(2)))"

        ' The success flag from SQL_KOS is not acted on; loading continues whether or not the
        ' update ran.
        If SQL_KOS(B_SQL, SQL, False) = True Then
        End If
        Me.Location = New Point(0, 0)
        ' The columns are added in the positional order that the Rows.Add calls in
        ' Personel_Saat_Bul rely on: date, code, name, entry, exit, three time texts and four
        ' minute counts.
        DTR.Columns.Add("a_tarih", GetType(Date))
        DTR.Columns.Add("a_kod", GetType(String))
        DTR.Columns.Add("a_adi", GetType(String))
        DTR.Columns.Add("a_giris", GetType(Date))
        DTR.Columns.Add("a_cikis", GetType(Date))
        DTR.Columns.Add("a_gec", GetType(String))
        DTR.Columns.Add("a_erken", GetType(String))
        DTR.Columns.Add("a_mesai", GetType(String))
        DTR.Columns.Add("a_dk", GetType(Double))
        DTR.Columns.Add("a_gec_dk", GetType(Double))
        DTR.Columns.Add("a_erken_dk", GetType(Double))
        DTR.Columns.Add("a_mesai_dk", GetType(Double))
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Dim DR As DataTable
        DR = New DataTable
        Dim SQL As String = ""

        SQL = SQL & "SELECT eyaz_gircik.a_tarih, eyaz_gircik.a_yon, eyaz_gircik.a_xsaat, eyaz_gircik.a_xdakika, eyaz_gircik.a_xsaniye, " + KUL.tfrm + "personel.a_id, " + KUL.tfrm + "personel.a_kod, " + KUL.tfrm + "personel.a_adi"
        ' Company name and filter texts are returned as constant columns so the report can print
        ' them in its header. Single quotes are doubled so the text stays inside the N'' literal.
        SQL = SQL & " , N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma"
        SQL = SQL & " , N'" & Replace(Ttextbox1.TextBox1.Text, "'", "''") & "' As B_Tar"
        SQL = SQL & " , N'" & Replace(Ttextbox2.TextBox1.Text, "'", "''") & "' As S_Tar"
        SQL = SQL & " , N'" & Replace(Tsayi1.TextBox1.Text, "'", "''") & "' As B_Saat"
        SQL = SQL & " , N'" & Replace(Tsayi2.TextBox1.Text, "'", "''") & "' As S_Saat"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Kod.Text, "'", "''") & "' As kPer_kod"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Adi.Text, "'", "''") & "' As kPer_Adi"
        SQL = SQL + " FROM  " + KUL.tfrm + "eyaz_gircik as eyaz_gircik INNER JOIN"
        SQL = SQL + " " + KUL.tfrm + "personel ON eyaz_gircik.a_user = " + KUL.tfrm + "personel.a_pdks"
        SQL = SQL + " WHERE (eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' AND N'" & Ttextbox2.TarihUk & "') "
        SQL = SQL + " AND (eyaz_gircik.a_xsaat BETWEEN " & Val(Tsayi1.TextBox1.Text) & " AND " & Val(Tsayi2.TextBox1.Text) & ") "
        ' Uses the same selected-person rule as Button2, where a Tag of 0 means all personnel.
        If Val(HL_LISTE1.T_Kod.Tag) <> 0 Then SQL = SQL + " AND (" + KUL.tfrm & "personel.a_id = " & Val(HL_LISTE1.T_Kod.Tag) & ")"

        SQL = SQL & " ORDER BY eyaz_gircik.a_tarih, eyaz_gircik.a_xsaat, " + KUL.tfrm & "personel.a_id"

        ' The result is handed to the report viewer rather than to a grid, and the viewer is
        ' opened as an MDI child of F_ANA.
        DR = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_pdksfull.frx"
        FR.R_VERI = DR
        FR.R_SQL = ""

        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        Ttextbox1.Focus()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DR As DataTable
        DR = New DataTable
        Dim SQL As String = ""

        SQL += "SELECT "
        SQL += " eyaz_gircik.a_tarih, "
        SQL += " " + KUL.tfrm & "personel.a_id, "
        SQL += " " + KUL.tfrm & "personel.a_kod, "
        SQL += " " + KUL.tfrm & "personel.a_adi, "
        SQL += " { fn HOUR(MIN(eyaz_gircik.a_saat)) } AS a_xsaat, "
        SQL += " { fn MINUTE(MIN(eyaz_gircik.a_saat))} AS a_xdakika, "
        SQL += " { fn SECOND(MIN(eyaz_gircik.a_saat))} AS a_xsaniye, "
        SQL += " MIN(eyaz_gircik.a_saat) AS a_saat "
        SQL = SQL & " , N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma"
        SQL = SQL & " , N'" & Replace(Ttextbox1.TextBox1.Text, "'", "''") & "' As B_Tar"
        SQL = SQL & " , N'" & Replace(Ttextbox2.TextBox1.Text, "'", "''") & "' As S_Tar"
        SQL = SQL & " , N'" & Replace(Tsayi1.TextBox1.Text, "'", "''") & "' As B_Saat"
        SQL = SQL & " , N'" & Replace(Tsayi2.TextBox1.Text, "'", "''") & "' As S_Saat"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Kod.Text, "'", "''") & "' As kPer_kod"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Adi.Text, "'", "''") & "' As kPer_Adi"
        SQL = SQL + " FROM  " + KUL.tfrm + "personel "
        SQL = SQL + " INNER JOIN " + KUL.tfrm + "eyaz_gircik AS eyaz_gircik ON " + KUL.tfrm + "personel.a_pdks = eyaz_gircik.a_user"
        SQL = SQL + " GROUP BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_id, " + KUL.tfrm & "personel.a_kod, " + KUL.tfrm & "personel.a_adi"
        SQL += " HAVING "
        SQL = SQL + " eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' and N'" & Ttextbox2.TarihUk & "'"
        ' Earliest-punch report: the query matches Button2's DG2 query, plus the header columns.
        If Val(HL_LISTE1.T_Kod.Tag) <> 0 Then SQL = SQL + " and " + KUL.tfrm & "personel.a_id = " & Val(HL_LISTE1.T_Kod.Tag) & ""
        SQL = SQL + " ORDER BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_kod"
        DR = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_pdksgir.frx"
        FR.R_VERI = DR
        FR.R_SQL = ""

        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        Ttextbox1.Focus()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim DR As DataTable
        DR = New DataTable
        Dim SQL As String = ""

        SQL += "SELECT "
        SQL += " eyaz_gircik.a_tarih, "
        SQL += " " + KUL.tfrm & "personel.a_id, "
        SQL += " " + KUL.tfrm & "personel.a_kod, "
        SQL += " " + KUL.tfrm & "personel.a_adi, "
        SQL += " { fn HOUR(MAX(eyaz_gircik.a_saat)) } AS a_xsaat, "
        SQL += " { fn MINUTE(MAX(eyaz_gircik.a_saat))} AS a_xdakika, "
        SQL += " { fn SECOND(MAX(eyaz_gircik.a_saat))} AS a_xsaniye, "
        SQL += " MAX(eyaz_gircik.a_saat) AS a_saat "
        SQL = SQL & " , N'" & Replace(KUL.FIRAD, "'", "''") & "' As Firma"
        SQL = SQL & " , N'" & Replace(Ttextbox1.TextBox1.Text, "'", "''") & "' As B_Tar"
        SQL = SQL & " , N'" & Replace(Ttextbox2.TextBox1.Text, "'", "''") & "' As S_Tar"
        SQL = SQL & " , N'" & Replace(Tsayi1.TextBox1.Text, "'", "''") & "' As B_Saat"
        SQL = SQL & " , N'" & Replace(Tsayi2.TextBox1.Text, "'", "''") & "' As S_Saat"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Kod.Text, "'", "''") & "' As kPer_kod"
        SQL = SQL & " , N'" & Replace(HL_LISTE1.T_Adi.Text, "'", "''") & "' As kPer_Adi"
        SQL = SQL + " FROM  " + KUL.tfrm + "personel "
        SQL = SQL + " INNER JOIN " + KUL.tfrm + "eyaz_gircik as eyaz_gircik ON " + KUL.tfrm + "personel.a_pdks = eyaz_gircik.a_user"
        SQL = SQL + " GROUP BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_id, " + KUL.tfrm & "personel.a_kod, " + KUL.tfrm & "personel.a_adi"
        SQL += " HAVING "
        SQL = SQL + " eyaz_gircik.a_tarih BETWEEN N'" & Ttextbox1.TarihUk & "' and N'" & Ttextbox2.TarihUk & "'"
        ' Latest-punch report: the query matches Button2's DG3 query, plus the header columns.
        If Val(HL_LISTE1.T_Kod.Tag) <> 0 Then SQL = SQL + " and " + KUL.tfrm & "personel.a_id = " & Val(HL_LISTE1.T_Kod.Tag) & ""
        SQL = SQL + " ORDER BY eyaz_gircik.a_tarih, " + KUL.tfrm & "personel.a_kod"
        DR = SQL_TABLO(SQL, "VERI", True, True, True)
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_pdkscik.frx"
        FR.R_VERI = DR
        FR.R_SQL = ""

        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
        Ttextbox1.Focus()
    End Sub

    ''' <summary>
    ''' Appends one DTR row per calendar day in the selected range for one personnel a_id. The
    ''' person's group selects a shift from PuantajPlan for each day. First and last punches inside
    ''' that day's window become the entry and exit times, and these are compared with the shift
    ''' times to give late, early and overtime values.
    ''' </summary>
    Private Sub Personel_Saat_Bul(ByVal IDD As Int32)
        Dim SQL As String
        Dim xTarih As Date = Nothing
        Dim txTarih As Date = Nothing
        Dim sxTarih As Date = Nothing
        Dim tXX As Int32
        Dim Sayacs As Int32
        Dim tTAr, sTAr As String
        Dim RTA As New DataTable
        Dim VRD As New DataTable
        Dim VRY As New DataTable
        Dim GRI As New DataTable
        Dim IKI As New DataTable
        Dim baasTRY, bitsTRY As Date
        Dim ToplamDakika As Double = 0
        Dim GecToplamDakika As Double = 0
        SQL = ""
        SQL = "SELECT a_adi,a_kod, a_grup,a_pdks"
        SQL = SQL + " FROM " + KUL.tfrm & "personel"
        SQL = SQL + " WHERE a_id=" & IDD

        RTA = SQL_TABLO(SQL, "T", False, False, False)
        ' A person with no a_pdks value cannot be matched to punches, so they get no rows at all
        ' and are missing from the summary.
        If NULA(RTA, 0, "a_pdks") = "" Then
            Exit Sub
        End If
        ' The date box text is converted to Date under the current culture.
        txTarih = Ttextbox1.TextBox1.Text
        sxTarih = Ttextbox2.TextBox1.Text

        ' This is the number of days between the two dates, and the loops run from 0 to it
        ' inclusive. If both dates are the same day, tXX is 0 and exactly one row is added.
        tXX = DateDiff(DateInterval.Day, txTarih, sxTarih)
        SQL = ""
        SQL = "SELECT a_saat   "
        SQL = SQL + " FROM " + KUL.tfrm & "eyaz_gircik"
        SQL = SQL + " WHERE a_user='" & NULA(RTA, 0, "a_pdks") & "'"
        SQL = SQL + " AND a_tarih BETWEEN '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox1.TextBox1.Text) & "'"
        SQL = SQL + " AND '" & eyaz.eyazdll4.TTAR.TR2UK(Ttextbox2.TextBox1.Text) & "'"
        IKI = SQL_TABLO(SQL, "T", False, False, False)
        ' With no punch anywhere in the range, every day gets a placeholder row. Its entry and
        ' exit are set to midnight, the time texts to "00:00:00" and the minute counts to zero,
        ' and no shift lookup is made.
        If IKI.Rows.Count = 0 Then

            For Sayacs = 0 To tXX
                xTarih = DateAdd(DateInterval.Day, Sayacs, txTarih)
                DTR.Rows.Add(xTarih, NULA(RTA, 0, "a_kod"), NULA(RTA, 0, "a_adi"), CDate("01.01.2000 00:00:00"), CDate("01.01.2000 00:00:00"), "00:00:00", "00:00:00", "00:00:00", 0, 0, 0, 0)
            Next
        Else
            ' These statements recompute the same start date and day count as above.
            txTarih = Ttextbox1.TextBox1.Text
            sxTarih = Ttextbox2.TextBox1.Text
            tXX = DateDiff(DateInterval.Day, txTarih, sxTarih)
            For Sayacs = 0 To tXX
                xTarih = DateAdd(DateInterval.Day, Sayacs, txTarih)
                tTAr = xTarih
                ' The next calendar day bounds the punch window that starts on this day.
                sTAr = DateAdd(DateInterval.Day, 1, xTarih)
                SQL = ""
                SQL = "SELECT a_vid"
                SQL = SQL + " FROM " + KUL.tfrm & "PuantajPlan"
                SQL = SQL + " WHERE a_gid=" & NULA(RTA, 0, "a_grup") & " AND a_tarih='" & eyaz.eyazdll4.TTAR.TR2UK(tTAr) & "'"
                VRD = SQL_TABLO(SQL, "T", False, False, False)
                ' When the plan's a_vid, read through NULN, is 0, the day has no shift, and a
                ' placeholder row is written even if punches exist.
                If NULN(VRD, 0, "a_vid") = 0 Then
                    DTR.Rows.Add(xTarih, NULA(RTA, 0, "a_kod"), NULA(RTA, 0, "a_adi"), CDate("01.01.2000 00:00:00"), CDate("01.01.2000 00:00:00"), "00:00:00", "00:00:00", "00:00:00", 0, 0, 0, 0)
                Else

                    SQL = ""
                    SQL = "select a_gdonum,a_BasSaat,a_BitSaat, a_GecBasSaat,a_ErBitSaat"
                    SQL = SQL + " FROM " + KUL.tfrm & "PuantajVardiya"
                    SQL = SQL + " WHERE a_id=" & NULD(VRD, 0, "a_vid")
                    VRY = SQL_TABLO(SQL, "T", False, False, False)
                    Dim GRS, BASTR, GEcBAS, ERKBIT, BITS As String
                    Dim BSK As Double
                    Dim GECTOP As String
                    Dim ERK As Double
                    Dim ERTOP As String
                    Dim AA As Double
                    Dim BB As String

                    GRS = ""
                    GECTOP = ""
                    ERTOP = ""
                    BB = ""

                    ' The a_vid values -1 and -2 use a fixed 06:00:00 day boundary instead of
                    ' a_gdonum from PuantajVardiya.
                    If NULN(VRD, 0, "a_vid") = -1 Or NULN(VRD, 0, "a_vid") = -2 Then
                        GRS = "06:00:00"
                    Else
                        ' Mid from position 11 keeps only the time part of a value held as a
                        ' ten-character date, a space and a time, so "dd.MM.yyyy 08:00:00" becomes
                        ' "08:00:00". The other shift fields below are cut the same way.
                        GRS = Mid(NULA(VRY, 0, "a_gdonum"), 11, Len(NULA(VRY, 0, "a_gdonum")))
                        GRS = Trim(GRS)
                    End If
                    GEcBAS = Mid(NULA(VRY, 0, "a_GecBasSaat"), 11, Len(NULA(VRY, 0, "a_GecBasSaat")))
                    GEcBAS = Trim(GEcBAS)

                    ERKBIT = Mid(NULA(VRY, 0, "a_ErBitSaat"), 11, Len(NULA(VRY, 0, "a_ErBitSaat")))
                    ERKBIT = Trim(ERKBIT)
                    BITS = Mid(NULA(VRY, 0, "a_BitSaat"), 11, Len(NULA(VRY, 0, "a_BitSaat")))
                    BITS = Trim(BITS)
                    BASTR = Mid(NULA(VRY, 0, "a_BasSaat"), 11, Len(NULA(VRY, 0, "a_BasSaat")))
                    BASTR = Trim(BASTR)
                    SQL = ""
                    SQL = "SELECT a_saat   "
                    SQL = SQL + " FROM " + KUL.tfrm & "eyaz_gircik"
                    SQL = SQL + " WHERE a_user='" & NULA(RTA, 0, "a_pdks") & "'"
                    ' The window runs from this day at the boundary time to the next day at the
                    ' same time. With a boundary of 06:00:00, punches after midnight but before
                    ' 06:00 count toward the previous day.
                    SQL = SQL + " AND a_saat BETWEEN '" & eyaz.eyazdll4.TTAR.TR2UK(tTAr) & " " & GRS & "'"
                    SQL = SQL + " AND '" & eyaz.eyazdll4.TTAR.TR2UK(sTAr) & " " & GRS & "'"
                    SQL = SQL + " ORDER BY a_saat"
                    GRI = SQL_TABLO(SQL, "T", False, False, False)

                    ' Because the query orders by a_saat, the first row is the entry and the last
                    ' row is the exit. A single punch makes both the same, which gives a span of
                    ' 0.
                    If GRI.Rows.Count > 0 Then
                        baasTRY = NULA(GRI, 0, "a_saat")
                        bitsTRY = NULA(GRI, GRI.Rows.Count - 1, "a_saat")
                    Else
                        ' Without punches both times become the same fixed value, so the span is 0
                        ' and the row goes to the short-span branch below.
                        baasTRY = CDate("01.01.1900 00:00:00")
                        bitsTRY = CDate("01.01.1900 00:00:00")
                    End If


                    If NULN(VRD, 0, "a_vid") = -1 Or NULN(VRD, 0, "a_vid") = -2 Then
                        ' For the special plans, AA holds the actual worked span and is shown as
                        ' the Mesai text. ToplamDakika is replaced by the group's a_saat times 60,
                        ' so 8 gives 480. Late and early values are always zero here.
                        ToplamDakika = DateDiff(DateInterval.Minute, baasTRY, bitsTRY)
                        AA = ToplamDakika
                        ToplamDakika = Val(VT_BILGI(KUL.tfrm & "PuantajGrup", "a_id", "a_saat", NULD(RTA, 0, "a_grup"))) * 60
                        GECTOP = "00:00:00"
                        ERTOP = "00:00:00"
                        BSK = 0
                        ERK = 0
                        BB = SaatHesapla(AA)
                    Else
                        ToplamDakika = DateDiff(DateInterval.Minute, baasTRY, bitsTRY)
                        tTAr = baasTRY.Day & "." & baasTRY.Month & "." & baasTRY.Year
                        ' Lateness counts only beyond the grace limit. With a start of 08:00 and a
                        ' limit of 08:15, an entry at 08:20 gives 20 > 15, so BSK is 20 and the
                        ' text is "00:20:00". An entry at 08:10 gives 10, which is not over 15, so
                        ' BSK is 0. The minutes are measured from the shift start, not from the
                        ' limit.
                        If DateDiff(DateInterval.Minute, CDate(tTAr & " " & BASTR), baasTRY) > DateDiff(DateInterval.Minute, CDate(tTAr & " " & BASTR), CDate(tTAr & " " & GEcBAS)) Then
                            BSK = DateDiff(DateInterval.Minute, CDate(tTAr & " " & BASTR), baasTRY)
                            GECTOP = SaatHesapla(BSK)
                        Else
                            BSK = 0
                            GECTOP = "00:00:00"
                        End If

                        tTAr = bitsTRY.Day & "." & bitsTRY.Month & "." & bitsTRY.Year
                        ' This mirrors the lateness check for leaving early. With an end of 17:00
                        ' and an early limit of 16:45, an exit at 16:30 gives 30 > 15, so ERK is
                        ' 30. An exit at 16:50 gives 10, so ERK is 0. The shift times are placed
                        ' on the exit's own date.
                        If DateDiff(DateInterval.Minute, bitsTRY, CDate(tTAr & " " & BITS)) > DateDiff(DateInterval.Minute, CDate(tTAr & " " & ERKBIT), CDate(tTAr & " " & BITS)) Then
                            ERK = DateDiff(DateInterval.Minute, bitsTRY, CDate(tTAr & " " & BITS))
                            ERTOP = SaatHesapla(ERK)
                        Else
                            ERK = 0
                            ERTOP = "00:00:00"
                        End If

                        ' Overtime is the minutes from the shift end to the exit. An exit at 18:10
                        ' against an end of 17:00 gives 70 and "01:10:00". An exit before the end
                        ' gives a negative value, which is cleared below.
                        AA = DateDiff(DateInterval.Minute, CDate(tTAr & " " & BITS), bitsTRY)
                        BB = SaatHesapla(AA)


                    End If
                    ' Negative overtime from an early exit is recorded as zero.
                    If AA < 0 Then
                        AA = 0
                        BB = "00:00:00"
                    End If

                    ' A span of 5 minutes or less, including a single punch or no punches, is
                    ' treated as having no exit.
                    If ToplamDakika > 5 Then
                        If NULN(VRD, 0, "a_vid") <> -1 And NULN(VRD, 0, "a_vid") <> -2 Then
                            ' For normal shifts the overtime is taken out of the span. Entry at
                            ' 08:00 and exit at 18:10 give 610 minutes; with AA of 70 the stored
                            ' total becomes 540. The special plans keep the group-based total.
                            ToplamDakika = ToplamDakika - AA
                        End If

                        DTR.Rows.Add(xTarih, NULA(RTA, 0, "a_kod"), NULA(RTA, 0, "a_adi"), baasTRY, bitsTRY, GECTOP, ERTOP, BB, ToplamDakika, BSK, ERK, AA)
                    Else
                        ' Short-span row: the entry and the late minutes are kept, and every other
                        ' value is set to zero or the midnight placeholder.
                        DTR.Rows.Add(xTarih, NULA(RTA, 0, "a_kod"), NULA(RTA, 0, "a_adi"), baasTRY, CDate("01.01.2000 00:00:00"), "00:00:00", "00:00:00", "00:00:00", 0, BSK, 0, 0)
                    End If

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Formats a count of minutes as "HH:MM:00". 45 gives "00:45:00", 70 gives "01:10:00" and 605
    ''' gives "10:05:00". Hours of 100 or more print with three digits. The Double values passed in
    ''' are converted implicitly to Int32.
    ''' </summary>
    Private Function SaatHesapla(ByVal Gelen As Int32) As String
        SaatHesapla = ""
        Dim Faremiz As String = ""
        Dim Faremiz2 As String = ""
        Dim DakikaSayisi As Int32 = 0
        DakikaSayisi = Gelen
        If DakikaSayisi < 60 Then
            If DakikaSayisi < 10 Then
                Faremiz2 = "0" & DakikaSayisi
            Else
                Faremiz2 = DakikaSayisi
            End If
            SaatHesapla = "00:" & Faremiz2 & ":00"
            Exit Function
        End If
        ' Integer division gives whole hours, and the remainder becomes the minutes: 125 gives 2
        ' hours and 5 minutes.
        Dim XSaat As Int32 = DakikaSayisi \ 60
        Dim XDakika = DakikaSayisi - (XSaat * 60)


        If XSaat < 10 Then
            Faremiz = "0" & XSaat
        Else
            Faremiz = XSaat
        End If

        If XDakika < 10 Then
            Faremiz2 = "0" & XDakika
        Else
            Faremiz2 = XDakika
        End If
        SaatHesapla = Faremiz & ":" & Faremiz2 & ":00"
    End Function
    ''' <summary>
    ''' Prints DTR exactly as the last Button2 run left it. The report is empty if no list has been
    ''' built yet.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim FR As New FR_Goster
        FR.R_TUR = "DATA"
        FR.R_DOSYA = "r_pdkssaat.frx"
        FR.R_VERI = DTR
        FR.R_SQL = ""
        FR.MdiParent = F_ANA
        FR.Show()
        FARE(Me, 0)
    End Sub
    ''' <summary>
    ''' Colors each summary row from the displayed entry and exit texts. The midnight placeholder
    ''' shows as "00:00:00" under the HH:mm:ss format.
    ''' </summary>
    Private Sub DGV1_XGrid_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles DGV1.XGrid_RowCellStyle
        Dim gView As GridView = CType(sender, GridView)
        Dim S1, S2, S3, S4, S5 As String
        S1 = gView.GetRowCellDisplayText(e.RowHandle, gView.Columns("a_giris"))
        S2 = gView.GetRowCellDisplayText(e.RowHandle, gView.Columns("a_cikis"))
        S3 = gView.GetRowCellDisplayText(e.RowHandle, gView.Columns("a_erken"))
        S4 = gView.GetRowCellDisplayText(e.RowHandle, gView.Columns("a_gec"))
        S5 = gView.GetRowCellDisplayText(e.RowHandle, gView.Columns("a_mesai"))
        ' Red marks a day with neither entry nor exit. Blue marks a day where exactly one of the
        ' two is missing. All other rows keep their default look.
        If S1 = "00:00:00" And S2 = "00:00:00" Then
            e.Appearance.ForeColor = Color.White
            e.Appearance.BackColor = Color.Red
        ElseIf S1 <> "00:00:00" And S2 = "00:00:00" Then
            e.Appearance.ForeColor = Color.White
            e.Appearance.BackColor = Color.Blue
        ElseIf S1 = "00:00:00" And S2 <> "00:00:00" Then
            e.Appearance.ForeColor = Color.White
            e.Appearance.BackColor = Color.Blue
        End If

    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        ' Opens the PDKS_VERI form modally; this form waits until it closes.
        Dim X As New PDKS_VERI
        X.ShowDialog()
    End Sub
End Class

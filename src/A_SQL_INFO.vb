' Builds a diagnostics table of SQL Server global variables (the @@ values) and shows it in the
' form's grid. On load, the grid's four columns are defined, and then SimpleButton1 is clicked
' from code, so the same routine fills the grid at start and again on each later click. That
' routine runs one single-value SELECT per variable through SQL_TABLO and reads the result with
' NULA. For each variable it appends a row holding a sort key, the variable name, a Turkish
' description and the value. The finished 23-row table is bound to XGrid1 only after every row has
' been added.
Imports eyaz.eyazdll4

Public Class A_SQL_INFO
    ''' <summary>
    ''' Disposing the form releases it and its controls, so this instance cannot be shown again
    ''' afterwards.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Every block below follows the same pattern: query, new row, four fields, add. To add a
    ''' variable, copy a block, give it the next sort key and keep the result alias Deger, because
    ''' the value is read back by that name.
    ''' </summary>
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Dim SORGU As String = ""
        Dim TABLO As New DataTable
        Dim ANATABLO As New DataTable
        ' Columns.Add with only a name creates String columns, so every value, numbers included,
        ' is stored and sorted as text.
        ANATABLO.Columns.Add("a_sira")
        ANATABLO.Columns.Add("a_komut")
        ANATABLO.Columns.Add("a_ozellik")
        ANATABLO.Columns.Add("a_deger")
        ' Each query aliases its single result column as Deger. The NULA calls look up exactly
        ' that name, so changing the alias in one query without changing the matching call breaks
        ' that row.
        TABLO = SQL_TABLO("SELECT @@CONNECTIONS As Deger", "T")
        Dim SATIR As DataRow
        SATIR = ANATABLO.NewRow
        ' Sort keys are zero-padded two-digit strings because the column is text: "02" sorts
        ' before "10", whereas an unpadded "2" would sort after "10".
        SATIR("a_sira") = "01"
        SATIR("a_komut") = "@@CONNECTIONS"
        SATIR("a_ozellik") = "Login İşlemlerinin Sayısı"
        ' NULA receives the result table, row index 0 and the column name Deger. A SELECT of a
        ' single global variable returns one row, so index 0 is that row.
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        ' The same TABLO variable is reassigned for each query; only the value copied into SATIR
        ' survives into ANATABLO.
        TABLO = SQL_TABLO("SELECT @@MAX_CONNECTIONS As Deger", "T")
        ' NewRow must be called again for every entry, because a DataRow already added to ANATABLO
        ' cannot be added a second time.
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "02"
        SATIR("a_komut") = "@@MAX_CONNECTIONS"
        SATIR("a_ozellik") = "Aynı anda Sql Server a açılabilecek maximum bağlantı sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@CPU_BUSY As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "03"
        SATIR("a_komut") = "@@CPU_BUSY"
        SATIR("a_ozellik") = "SQL Server in en son başladığı zamandan itibaren işlemcinin SQL Server ile meşgul olduğu toplam zaman"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@ERROR As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "04"
        SATIR("a_komut") = "@@ERROR"
        SATIR("a_ozellik") = "En son çalıştırılan komut un hata verip vermediği bilgisi"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@IDENTITY As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "05"
        SATIR("a_komut") = "@@IDENTITY"
        SATIR("a_ozellik") = "Sistemde bulunan tablolara en son eklenen identity alanin değeri."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@IDLE As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "06"
        SATIR("a_komut") = "@@IDLE"
        SATIR("a_ozellik") = "SQL Server in IDLE(bekleme) durumunda bulunma süresi."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@IO_BUSY As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "07"
        SATIR("a_komut") = "@@IO_BUSY"
        SATIR("a_ozellik") = "SQL Server IO işlemlerini için harcadığı toplam süre."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@LANGID As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "08"
        SATIR("a_komut") = "@@LANGID"
        SATIR("a_ozellik") = "SQL Server da kullanılan yerel dili kodu."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@LANGUAGE As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "09"
        SATIR("a_komut") = "@@LANGUAGE"
        SATIR("a_ozellik") = "Server da kullanılan yerel dilin ismi"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@MAXCHARLEN As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "10"
        SATIR("a_komut") = "@@MAXCHARLEN"
        SATIR("a_ozellik") = "Server ın karakter seti ile bir karakterin kaplayabileceği maksimum alan."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        ' The packet counters here and in the next two blocks are cumulative server-wide totals,
        ' so their values keep growing between refreshes.
        TABLO = SQL_TABLO("SELECT @@PACK_RECEIVED As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "11"
        SATIR("a_komut") = "@@PACK_RECEIVED"
        SATIR("a_ozellik") = "SQL server a gelen paketlerin toplam sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@PACK_SENT As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "12"
        SATIR("a_komut") = "@@PACK_SENT"
        SATIR("a_ozellik") = "SQL Server dan gönderilen veri paketlerinin toplam sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@PACKET_ERRORS As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "13"
        SATIR("a_komut") = "@@PACKET_ERRORS"
        SATIR("a_ozellik") = "SQL Server da veri transferi sırasında oluşan hataların sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@ROWCOUNT As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "14"
        SATIR("a_komut") = "@@ROWCOUNT"
        SATIR("a_ozellik") = "En son komut tarafından değerlendirilen satır sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        ' Text-valued variables such as this one and @@LANGUAGE land in the same string column as
        ' the numeric counters.
        TABLO = SQL_TABLO("SELECT @@SERVERNAME As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "15"
        SATIR("a_komut") = "@@SERVERNAME"
        SATIR("a_ozellik") = "SQL Server in instance ismi"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@SPID As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "16"
        SATIR("a_komut") = "@@SPID"
        SATIR("a_ozellik") = "O anda çalıştırılan Server işleminin Server Process ID si."
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TEXTSIZE As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "17"
        SATIR("a_komut") = "@@TEXTSIZE"
        SATIR("a_ozellik") = "Select ifadesinde bulunan text alanların byte cinsinden maksimum boyutu"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TIMETICKS As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "18"
        SATIR("a_komut") = "@@TIMETICKS"
        SATIR("a_ozellik") = "SQL Server da zamani ölçmek için kullanılan Tick birimi"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TOTAL_ERRORS As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "19"
        SATIR("a_komut") = "@@TOTAL_ERRORS"
        SATIR("a_ozellik") = "SQL Server da okuma yazma işlemleri sırasında oluşan toplam hata sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TOTAL_READ As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "20"
        SATIR("a_komut") = "@@TOTAL_READ"
        SATIR("a_ozellik") = "SQL server da yapılan toplam disk okuma sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TOTAL_WRITE As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "21"
        SATIR("a_komut") = "@@TOTAL_WRITE"
        SATIR("a_ozellik") = "SQL server da yapılan toplam disk yazma sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        TABLO = SQL_TABLO("SELECT @@TRANCOUNT As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "22"
        SATIR("a_komut") = "@@TRANCOUNT"
        SATIR("a_ozellik") = "içiçe çalıştırılantransaction ların sayısı"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)

        ' This is the last entry, so a variable appended after it would take sort key 24.
        TABLO = SQL_TABLO("SELECT @@VERSION As Deger", "T")
        SATIR = ANATABLO.NewRow
        SATIR("a_sira") = "23"
        SATIR("a_komut") = "@@VERSION"
        SATIR("a_ozellik") = "SQL Server in versiyonu ve sürüm tarihi"
        SATIR("a_deger") = NULA(TABLO, 0, "Deger")
        ANATABLO.Rows.Add(SATIR)


        ' Binding happens once, after all rows are in. On a later click this assignment replaces
        ' the previously shown table with a freshly built one.
        XGrid1.DataSource = ANATABLO

    End Sub

    ''' <summary>
    ''' Column definitions must exist before the fill routine runs, which is why the click is
    ''' triggered at the end of this handler.
    ''' </summary>
    Private Sub A_SQL_INFO_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Font1 As New Font("Arial", 8, FontStyle.Bold)
        ' All four calls share the same styling arguments and differ only in position, header,
        ' bound field and the two width values, from 30/50 for the sort key up to 250/500 for
        ' description and value. The bound field names must match the ANATABLO column names
        ' created in SimpleButton1_Click.
        XGrid1.X_Kolon_Ekle("T", 0, "Sıra", "a_sira", 30, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 1, "Komut", "a_komut", 50, 50, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 2, "Özellik", "a_ozellik", 250, 500, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font1)
        XGrid1.X_Kolon_Ekle("T", 3, "Değer", "a_deger", 250, 500, "", "", 0, True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Font1)
        ' PerformClick runs SimpleButton1_Click through the button, so the grid is populated as
        ' soon as the form opens and the button keeps serving as a manual refresh.
        SimpleButton1.PerformClick()
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

    End Sub
End Class

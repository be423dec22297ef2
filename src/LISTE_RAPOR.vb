Imports eyaz.eyazdll4

''' <summary>
''' A report that lists the rows of one query in a grid: the report's own query (Sorgu) takes its
''' criteria, the date range of the window among them, and Listele shows what it returns in the
''' columns that the report lays out (Kolonlar). The stock, transfer, invoice and personnel
''' reports of the menus are such lists.
''' </summary>
Public Class LISTE_RAPOR
    Protected BASLIK As String = ""
    ''' <summary>False hides the date range for a report that has none.</summary>
    Protected TARIHLI As Boolean = True
    ''' <summary>True lists the rows as soon as the window opens.</summary>
    Protected ACILISTA_LISTELE As Boolean = False
    ''' <summary>True shows the search box (Aranan) that the report's query reads.</summary>
    Protected ARAMALI As Boolean = False
    ''' <summary>The report file (.frx) that Yazdır hands the listed rows to; empty hides Yazdır.</summary>
    Protected RAPOR_DOSYA As String = ""

    ''' <summary>The report's query; its values go into Prm as name/value pairs.</summary>
    Protected Overridable Function Sorgu(ByVal Prm As List(Of Object)) As String
        Return ""
    End Function

    ''' <summary>The report's columns (DGV1.X_Kolon_Ekle).</summary>
    Protected Overridable Sub Kolonlar()
    End Sub

    Private Sub LISTE_RAPOR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each report keeps its captions and grid layout under its own name.
        Me.Name = Me.GetType.Name
        Me.Text = " " & BASLIK
        Label4.Text = BASLIK
        Label1.Visible = TARIHLI : TbTarih1.Visible = TARIHLI : TbTarih2.Visible = TARIHLI
        Label2.Visible = ARAMALI : TextBox1.Visible = ARAMALI
        B_YAZ.Visible = RAPOR_DOSYA <> ""
        If TbTarih1.TarihTr = "" Then TbTarih1.Deger_Ata(New Date(Now.Year, 1, 1))
        If TbTarih2.TarihTr = "" Then TbTarih2.Deger_Ata(Now.Date)
        Kolonlar()
        DGV1.X_Tasarim_Yukle()
        Lisan_Yukle("T-SET", Me)
        If ACILISTA_LISTELE Then Listele()
    End Sub

    ''' <summary>A read-only column of the list; a format (Bicim) sets a number or date column.</summary>
    Protected Sub Kolon(ByVal Sira As Integer, ByVal Baslik As String, ByVal Alan As String, ByVal Genislik As Integer, Optional ByVal Bicim As String = "")
        Dim Yzt As New System.Drawing.Font("Arial", 8, FontStyle.Bold)
        DGV1.X_Kolon_Ekle(If(Bicim.Contains("yy"), "TAR", "T"), Sira, Baslik, Alan, Genislik, 50, "", Bicim, If(Bicim = "" OrElse Bicim.Contains("yy"), 0, 4), True, True, Color.WhiteSmoke, Color.DimGray, DataGridViewColumnSortMode.Automatic, Yzt)
    End Sub

    ''' <summary>The first day of the range, from its start.</summary>
    Protected Function Ilk_Tarih() As Date
        Dim T As Date
        If Not Date.TryParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, T) Then T = New Date(1900, 1, 1)
        Return T
    End Function

    ''' <summary>The day after the range: rows dated before it fall inside.</summary>
    Protected Function Son_Tarih() As Date
        Dim T As Date
        If Not Date.TryParseExact(TbTarih2.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, T) Then T = New Date(2999, 12, 31)
        Return T.AddDays(1)
    End Function

    ''' <summary>Runs the report's query and shows its rows; the rows are also returned.</summary>
    Public Function Listele() As DataTable
        Dim Prm As New List(Of Object)
        Dim SQL As String = Sorgu(Prm)
        Dim DT As New DataTable
        If SQL = "" Then Return DT
        Try
            DT = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, Prm.ToArray)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        DGV1.DataSource = DT
        Return DT
    End Function

    ''' <summary>The text of the search box, trimmed.</summary>
    Protected Function Aranan() As String
        Return Trim(TextBox1.Text)
    End Function

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Listele()
        End If
    End Sub

    ''' <summary>Hands the listed rows to the report (VERI of RAPOR_DOSYA).</summary>
    Private Sub B_YAZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_YAZ.Click
        Dim FRM As New FR_Goster
        FRM.R_TUR = "DATA"
        FRM.R_DOSYA = RAPOR_DOSYA
        FRM.R_VERI = TryCast(DGV1.DataSource, DataTable)
        If FRM.R_VERI Is Nothing Then FRM.R_VERI = Listele()
        FRM.R_SQL = ""
        If Me.MdiParent IsNot Nothing Then FRM.MdiParent = Me.MdiParent
        FRM.Show()
    End Sub

    Private Sub B_LISTE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_LISTE.Click
        Listele()
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>A window that the main menu counted as open (U_YONET.EKLE) is taken off under its title.</summary>
    Private Sub LISTE_RAPOR_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART(BASLIK)
    End Sub
End Class

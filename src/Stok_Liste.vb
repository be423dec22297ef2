' Builds a stock grid whose first five columns are fixed and whose remaining columns come one per
' row of the ambar table query. It then applies the saved grid design and language settings. The
' export button walks the same columns in the same order to write an HTML table to a file and open
' it in Internet Explorer. The cell-style handler paints every cell of a row red when a_kalan is
' below a_mik. Column index 5 is the boundary the loading code and the export code both depend on.
Imports System
Imports System.Data.SqlClient
Imports eyaz.eyazdll4.KUL
Imports eyaz.eyazdll4
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Public Class Stok_Liste

    ''' <summary>
    ''' Ends the form by disposing it; nothing from the grid is saved first.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Me.Dispose()

    End Sub

    Private Sub Stok_Liste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim I As Integer = 0
        Dim K As Integer = 0
        Dim Dtx As New DataTable
        Dim Sorgu As String = ""
        Dim Fn As Font = New Font("Arial", 8, FontStyle.Bold)

        ' Fixed columns take indexes 0 to 4, which is why the dynamic columns and both export
        ' loops start at 5.
        XGrid1.X_Kolon_Ekle("T", 0, "Stok_Id", "sid", 20, 5, "0", "", 4, True, False, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)
        XGrid1.X_Kolon_Ekle("T", 1, "Stok Kodu", "a_kod", 100, 20, "0", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)
        XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_adi", 150, 200, "0", "", 0, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)
        XGrid1.X_Kolon_Ekle("T", 3, "Evrak Miktar", "a_mik", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)
        XGrid1.X_Kolon_Ekle("T", 4, "Stok Miktar", "a_kalan", 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)

        ' Each returned row becomes one extra column: its a_adi is the caption and "a_" plus its
        ' a_id is the field name, so a row with a_id 3 gives field a_3.
        Sorgu = "Select a_id, a_adi "
        Sorgu = Sorgu & " From " & tfrm & "ambar"
        Dtx = SQL_TABLO(Sorgu, "a", False, False, False)

        ' K carries on after the fixed columns, so three returned rows add columns 5, 6 and 7, and
        ' no rows leaves only the fixed five.
        K = 5
        For I = 0 To Dtx.Rows.Count - 1
            XGrid1.X_Kolon_Ekle("T", K, NULA(Dtx, I, "a_adi"), "a_" & NULN(Dtx, I, "a_id"), 100, 20, "0", "", 4, True, True, Color.WhiteSmoke, Color.Blue, DataGridViewColumnSortMode.Automatic, Fn)
            K = K + 1
        Next

        ' Called only after every fixed and per-row column has been added.
        XGrid1.X_Tasarim_Yukle()

        Lisan_Yukle("T-SET", Me)

    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        Dim I As Integer = 0
        Dim K As Integer = 0
        Dim Yzi As String = ""

        ' If the file cannot be opened, the message is shown and nothing is written.
        Try
            FileOpen(1, "C:\RAPOR1.HTML", OpenMode.Output)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        PrintLine(1, "<html>")
        PrintLine(1, "<title>")
        PrintLine(1, "Evrak İçeriğine Göre Stok Durumları")
        PrintLine(1, "</title>")
        PrintLine(1, "<body>")
        PrintLine(1, "<br>")
        PrintLine(1, "<br>")
        PrintLine(1, "Evrak İçeriğine Göre Stok Durumları")
        PrintLine(1, "<br>")
        PrintLine(1, "<HR>")
        PrintLine(1, "<br>")
        PrintLine(1, "<br>")

        ' The header starts with two empty rows and then four captions; column 0 (sid) is never
        ' exported.
        Yzi = ""
        Yzi = Yzi & " <table border='1' cellpadding='0' cellspacing='0'>"
        Yzi = Yzi & "   <tr>"
        Yzi = Yzi & "   </tr>"
        Yzi = Yzi & "   <tr>"
        Yzi = Yzi & "   </tr>"
        Yzi = Yzi & "   <tr>"
        Yzi = Yzi & "     <td><div align='left'> <strong> Stok Kodu </strong> </div></td>"
        Yzi = Yzi & "     <td><div align='left'> <strong> Stok Adı  </strong> </div></td>"
        Yzi = Yzi & "     <td><div align='left'> <strong> Evrak Miktar </strong> </div></td>"
        Yzi = Yzi & "     <td><div align='left'> <strong> Stok Miktar  </strong> </div></td>"
        ' These bounds match the data loop below, so each caption sits above its own values.
        For K = 5 To XGrid1.ColumnCount - 1
            Yzi = Yzi & "     <td><div align='left'> <strong> " & XGrid1.GridView1.Columns(K).Caption & " </strong> </div></td>"
        Next
        Yzi = Yzi & "   </tr>"
        PrintLine(1, Yzi)

        ' One HTML row per grid row, with values inserted as they come from the grid.
        For I = 0 To XGrid1.Rows.Count - 1

            Yzi = ""
            Yzi = Yzi & "   <tr>"
            Yzi = Yzi & "     <td><div align='right'> <strong> " & NULA(XGrid1, I, "a_kod") & " </strong> </div></td>"
            Yzi = Yzi & "     <td><div align='left'> <strong> " & NULA(XGrid1, I, "a_adi") & " </strong> </div></td>"
            Yzi = Yzi & "     <td><div align='right'> <strong> " & NULD(XGrid1, I, "a_mik") & " </strong> </div></td>"
            Yzi = Yzi & "     <td><div align='left'> <strong> " & NULD(XGrid1, I, "a_kalan") & " </strong> </div></td>"

            For K = 5 To XGrid1.ColumnCount - 1
                ' Each dynamic column is read by its Name, in the same order as the captions
                ' written above.
                Yzi = Yzi & "     <td><div align='left'> <strong> " & NULD(XGrid1, I, XGrid1.GridView1.Columns(K).Name) & " </strong> </div></td>"
            Next

            Yzi = Yzi & "   </tr>"
            PrintLine(1, Yzi)

        Next

        Yzi = " </table>"
        PrintLine(1, Yzi)

        PrintLine(1, "<BR>")
        PrintLine(1, "<BR>")
        ' This is the number of data rows written by the loop above.
        PrintLine(1, "Rapordaki Kayıt Sayısı : " & XGrid1.Rows.Count)
        PrintLine(1, "<HR>")
        PrintLine(1, "<BR>")
        PrintLine(1, "<BR>")

        PrintLine(1, "</body>")
        PrintLine(1, "</html>")

        ' The file is closed before the browser is started, so the written content is flushed to
        ' disk first.
        FileClose(1)

        ' A failed launch only shows the message; the report file remains on disk.
        Try
            System.Diagnostics.Process.Start("IExplore.exe", "C:\RAPOR1.HTML")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' The test uses only values from the current row, so every cell in that row gets the same
    ''' colours; for example, a_kalan 4 against a_mik 10 gives black text on red.
    ''' </summary>
    Private Sub XGrid1_XGrid_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles XGrid1.XGrid_RowCellStyle

        Dim View As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)

        Dim Renk1 As Color = Color.Red
        Dim Renk2 As Color = Color.Black

        ' Strictly less: a row whose stock equals the document quantity keeps the normal
        ' blue-on-WhiteSmoke look, so 10 in stock against 10 on the document is not red.
        If XGrid1.X_NULD(e.RowHandle, "a_kalan") < XGrid1.X_NULD(e.RowHandle, "a_mik") Then
            e.Appearance.ForeColor = Renk2
            e.Appearance.BackColor = Renk1
        Else
            e.Appearance.ForeColor = Color.Blue
            e.Appearance.BackColor = Color.WhiteSmoke
        End If

    End Sub


End Class

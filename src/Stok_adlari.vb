' Edits one stock item's name in each language: loading lists every language from tbl_diller and
' fills a grid with that item's name per language, and saving replaces those names with the grid's
' contents. The item is identified by the numeric value of TextBox1.Tag, which the load and save
' queries both use, so it must be set before the form loads.
Imports System.Data
Imports eyaz.eyazdll4

Public Class Stok_adlari

  Public DTA As New DataTable

  Private Sub Stok_adlari_Load(sender As Object, e As EventArgs) Handles Me.Load
    Dim S As String = ""
    Dim DT As New DataTable : Dim DT1 As New DataTable
    Dim X As Long = 0

    Dim F As New Font("Arial", 10, FontStyle.Bold)
    XGrid1.X_Kolon_Ekle("T", 0, "Dil_Id", "a_id", 20, 10, "", "", 0, True, False, System.Drawing.Color.White, System.Drawing.Color.Black, DataGridViewColumnSortMode.Automatic, F)
    XGrid1.X_Kolon_Ekle("T", 1, "Lisan Adı", "a_adi", 200, 50, "", "", 0, True, True, System.Drawing.Color.White, System.Drawing.Color.Black, DataGridViewColumnSortMode.Automatic, F)
    XGrid1.X_Kolon_Ekle("T", 2, "Stok Adı", "a_stok", 400, 100, "", "", 0, False, True, System.Drawing.Color.White, System.Drawing.Color.Black, DataGridViewColumnSortMode.Automatic, F)
    XGrid1.X_Tasarim_Yukle()

    S = ""
    ' The empty a_stok column gives each language row an editable slot that the loop below fills.
    S = "SELECT  a_id, a_adi, '' As a_stok "
    S = S + " FROM tbl_diller"
    S = S + " ORDER BY a_id"
    DT = SQL_TABLO(S, "T", True, True, True)

    For X = 0 To DT.Rows.Count - 1
      S = ""
      S = "SELECT  a_adi"
      S = S + " FROM " + KUL.tfrm + "stok_adlari"
      ' One query runs per language; the first matching a_adi becomes that row's stock name.
      S = S + " WHERE (a_dil_id = " & NULN(DT, X, "a_id") & ") AND (a_stk_id = " & Val(TextBox1.Tag) & ")"
      DT1 = SQL_TABLO(S, "T", False, False, False)
      DT.Rows(X)("a_stok") = NULA(DT1, 0, "a_adi")
    Next
    Me.XGrid1.DataSource = DT
  End Sub

  Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
    MyBase.Dispose()
  End Sub

  Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
    Dim S As String = ""
    Dim DT As New DataTable
    Dim X As Long = 0

    S = ""
    ' Saving deletes every existing name for the item and then reinserts one row per grid row,
    ' including rows whose name is blank.
    S = "DELETE "
    S = S + " FROM " + KUL.tfrm + "stok_adlari"
    S = S + " WHERE (a_stk_id = " & Val(TextBox1.Tag) & ")"
    SQL_KOS(S, False)

    For X = 0 To XGrid1.RowCount - 1
      S = ""
      S = "INSERT INTO " + KUL.tfrm + "stok_adlari (a_dil_id, a_stk_id, a_adi)"
      S = S + " VALUES "
      S = S + " ( "
      S = S + " " & XGrid1.X_NULN(X, "a_id") & " "   '@a_dil_id 
      S = S + " , " & Val(TextBox1.Tag) & " "   '@a_stk_id 
      ' Apostrophes become spaces so the text cannot end the N'…' literal early; the N prefix
      ' keeps Unicode text.
      S = S + " , N'" + XGrid1.X_NULA(X, "a_stok").Replace("'", " ") + "' "   '@a_adi
      S = S + " ) "
      SQL_KOS(S, False)
    Next
    MKUTU("Kayıt Tamamlandı.", "T", "Bilgi")
  End Sub

End Class

' Lists the current stock item's documents in a grid, lets the user pick a stock through a dialog
' and then runs the stock search, and rescales a service package's prices. The document query and
' the package update both key on the stock id parsed from K_ID. The package update runs only when
' ComboBox1 shows XL_PAKET.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Drawing.Text
Imports DevExpress.XtraGrid.Views.Grid
Imports eyaz.eyazdll4
Imports ELisansController
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.Web
Imports DevExpress.PivotGrid.OLAP.Mdx
Imports FastReport

Partial Public Class STOK
    Inherits System.Windows.Forms.Form

#Region "DOKUMAN"
    Private Sub Dosya_Getir()
        Dim SQLCMD As String
        Dim DT As New DataTable()
        SQLCMD = "" : SQLCMD = "SELECT a_id , a_ack, a_tip, a_tur "
        SQLCMD = SQLCMD & " FROM " & KUL.tfrm & "stok_dokuman"
        ' Val turns non-numeric or empty K_ID text into 0, so the query then filters on stock id
        ' 0.
        SQLCMD = SQLCMD & " WHERE a_stok_id=" & Val(K_ID.Text)
        DT = eyaz.eyazdll4.SQL_TABLO(SQLCMD, "T", False, False, False)
        XGrid8.DataSource = DT
    End Sub
#End Region
    Private Sub B_ARA_Click(sender As Object, e As EventArgs) Handles B_ARA.Click
        Try
            F_STOK.ShowDialog()
            ' The search runs only when the dialog leaves a non-empty code, and focus returns to
            ' TextBox1 either way.
            If F_STOK.KOD <> "" Then
                TextBox1.Text = F_STOK.KOD
                B_BUL_Click(sender, e)
            End If
            TextBox1.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub PaketTanimGuncelle()
        'hizmet paketinde stok degistiginde seçili stok,fiyat,doviz ve kdv oranina gore fiyatlari düzenler
        If ComboBox1.Text = XL_PAKET Then
            Dim strSQL As String = ""
            strSQL &= "             BEGIN TRAN"
            strSQL &= " DECLARE @STOKID BIGINT SET @STOKID = {0}"
            strSQL &= " DECLARE @KDVORAN FLOAT SET @KDVORAN = {1}"
            ' ISNULL falls back to a rate of 1 when tbl_dovkur has no earlier rate for the chosen
            ' currency.
            strSQL &= " DECLARE @SFIYAT FLOAT SET @SFIYAT = {2} * ISNULL((SELECT top 1 a_spsatis from tbl_dovkur "
            strSQL &= " " & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "where a_tarih<GETDATE() and a_did={3} order by a_tarih desc ),1)"
            strSQL &= " "
            strSQL &= " DECLARE @MASTER TABLE(TUTAR FLOAT,ID INT,TUR INT)"
            strSQL &= " "
            strSQL &= " INSERT INTO @MASTER (TUTAR,ID,TUR)"
            strSQL &= " select SUM(UD.a_tutar) as TUTAR,UD.a_id,UD.a_tur "
            strSQL &= " from tbl_001_01_uagacmas UM INNER JOIN tbl_001_01_uagacdet UD "
            strSQL &= " ON UM.a_id=UD.a_id and UM.a_tur=UD.a_tur"
            strSQL &= " where UM.a_pakettur=0 and UM.a_cari_id=@STOKID "
            ' Only the package header with the lowest a_id for this stock and a_pakettur 0 is
            ' rescaled.
            strSQL &= " and UM.a_id=(select top 1 x.a_id from tbl_001_01_uagacmas x "
            strSQL &= " " & vbTab & vbTab & vbTab & "where UM.a_pakettur=x.a_pakettur and x.a_cari_id=UM.a_cari_id"
            strSQL &= " " & vbTab & vbTab & vbTab & vbTab & "ORDER BY x.a_id)"
            strSQL &= " group by UD.a_tur,UD.a_id"
            strSQL &= " "
            ' Example: a sale price of 100 and current line total of 80 give a ratio of 1.25, so
            ' every detail line grows by a quarter and the lines sum to 100.
            strSQL &= " DECLARE @BRMFYDEGORAN FLOAT SET @BRMFYDEGORAN = @SFIYAT/(SELECT top 1 TUTAR FROM @MASTER)"
            strSQL &= " "
            strSQL &= " UPDATE tbl_001_01_uagacdet set "
            strSQL &= " a_brmfiy=a_brmfiy*@BRMFYDEGORAN,"
            strSQL &= " a_tutar=a_tutar*@BRMFYDEGORAN"
            strSQL &= " WHERE a_cari_id=@STOKID "
            strSQL &= " AND a_tur=(select top 1 TUR from @MASTER) "
            strSQL &= " AND a_id=(select top 1 ID from @MASTER)"
            strSQL &= " "
            ' With 100 and VAT 18 the header total becomes 118.
            strSQL &= " UPDATE tbl_001_01_uagacmas set a_tuttop=(@SFIYAT*(1+(@KDVORAN/100)))"
            strSQL &= " WHERE a_cari_id=@STOKID "
            strSQL &= " AND a_tur=(select top 1 TUR from @MASTER) "
            strSQL &= " AND a_id=(select top 1 ID from @MASTER)"
            strSQL &= " "
            strSQL &= " COMMIT TRAN"
            ' Only the "tbl_001_" prefix is swapped for the user's table prefix, so tbl_dovkur
            ' keeps its name.
            strSQL = strSQL.Replace("tbl_001_", KUL.tfrm)
            Dim kdvOran As Double = CDbl(TextBox11.Text)
            Dim satisFiyat As Double = CDbl(TextBox16.Text)
            ' When ComboBox27 is "D", the entered price is treated as VAT-inclusive: 118 at 18
            ' percent becomes 100.
            If ComboBox27.Text = "D" Then satisFiyat = satisFiyat / (1 + kdvOran / 100)
            ' Invariant culture writes the doubles with a dot decimal separator, as SQL literals
            ' need. The arguments fill {0} to {3} in order.
            strSQL = String.Format(System.Globalization.CultureInfo.InvariantCulture, strSQL, CLng(Val(K_ID.Text)), kdvOran, satisFiyat, ComboBox6.SelectedValue)
            SQL_KOS(strSQL)
        End If
    End Sub
End Class

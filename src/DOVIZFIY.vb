Imports eyaz.eyazdll4

''' <summary>
''' Döviz Fiyat Girişi: the buying and selling rates of each currency (tbl_doviz) for a day,
''' kept in tbl_dovkur (a_did, a_tarih, a_spalis, a_spsatis), where the documents read the rate
''' of a day. Getir shows the day's rates, Kaydet writes the rates typed for it.
''' </summary>
Public Class DOVIZFIY
    Private Kurlar As DataTable

    Private Sub DOVIZFIY_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TbTarih1.TextBox1.Text = TTAR.TARIH
        TbTarih1.ENT_GIT = B_GETIR
        Getir()
        Lisan_Yukle("T-SET", Me)
    End Sub

    Private Function Gun() As Date
        Dim T As Date
        If Not Date.TryParseExact(TbTarih1.TarihTr, "dd.MM.yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, T) Then T = Date.Today
        Return T
    End Function

    ''' <summary>Every currency but the local one (a_id 1) with its rates of the day, 0 where none is kept.</summary>
    Private Sub Getir()
        Dim SQL As String
        SQL = "SELECT D.a_id, D.a_kod, D.a_adi, K.a_spalis, K.a_spsatis"
        SQL &= " FROM tbl_doviz AS D LEFT OUTER JOIN tbl_dovkur AS K ON K.a_did = D.a_id AND K.a_tarih = @TARIH"
        SQL &= " WHERE D.a_id > 1 ORDER BY D.a_kod"
        Try
            Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, SQL, "@TARIH", Gun())
            Kurlar = New DataTable
            Kurlar.Columns.Add("a_id", GetType(Long))
            Kurlar.Columns.Add("Kod", GetType(String))
            Kurlar.Columns.Add("Döviz", GetType(String))
            Kurlar.Columns.Add("Alış", GetType(Double))
            Kurlar.Columns.Add("Satış", GetType(Double))
            For I As Integer = 0 To DT.Rows.Count - 1
                Kurlar.Rows.Add(NULN(DT, I, "a_id"), NULA(DT, I, "a_kod"), NULA(DT, I, "a_adi"), NULD(DT, I, "a_spalis"), NULD(DT, I, "a_spsatis"))
            Next
            ' The rows are the currencies of tbl_doviz: a row typed below them has no currency to keep its rate under.
            DGV1.AllowUserToAddRows = False
            DGV1.DataSource = Kurlar
            DGV1.Columns("a_id").Visible = False
            DGV1.Columns("Kod").ReadOnly = True
            DGV1.Columns("Döviz").ReadOnly = True
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub

    Private Sub B_GETIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_GETIR.Click
        Getir()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If Kurlar Is Nothing Then Exit Sub
        DGV1.EndEdit()
        Dim Inv = Globalization.CultureInfo.InvariantCulture
        Try
            For Each R As DataRow In Kurlar.Rows
                Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_dovkur WHERE a_did = @DID AND a_tarih = @TARIH", "@DID", R("a_id"), "@TARIH", Gun())
                If CDbl(R("Alış")) = 0 And CDbl(R("Satış")) = 0 Then Continue For
                Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO tbl_dovkur (a_did, a_tarih, a_spalis, a_spsatis) VALUES (@DID, @TARIH, @ALIS, @SATIS)",
                    "@DID", R("a_id"), "@TARIH", Gun(), "@ALIS", CDbl(R("Alış")).ToString(Inv), "@SATIS", CDbl(R("Satış")).ToString(Inv))
            Next
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        SORU("Bilgi", "Kurlar kaydedildi.", "T")
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub

    ''' <summary>The main menu counted the window as open (U_YONET.EKLE) under its title.</summary>
    Private Sub DOVIZFIY_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If Me.MdiParent IsNot Nothing Then U_YONET.CIKART("Döviz Fiyat Girişi")
    End Sub
End Class

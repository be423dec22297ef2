Imports eyaz.eyazdll4

''' <summary>
''' Kampanya Duyuru Listesi: the stocks that the user put on the campaign list from the stock
''' list (tbl_fatklm rows with a_gc 'X' of the user), with their price and discount, to print
''' (r_duyuru.frx); Sil takes the current stock off the list.
''' </summary>
Public Class stok_duyuru
    Inherits LISTE_RAPOR

    Friend WithEvents B_SIL As New DevExpress.XtraEditors.SimpleButton With {.Text = "Sil", .Location = New Point(396, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "Kampanya Duyuru Listesi"
        TARIHLI = False
        ACILISTA_LISTELE = True
        RAPOR_DOSYA = "r_duyuru.frx"
        Panel1.Controls.Add(B_SIL)
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Sıra", "a_sira", 40)
        Kolon(1, "Stok Kodu", "a_kod", 100)
        Kolon(2, "Stok Adı", "a_adi", 220)
        Kolon(3, "Fiyat", "a_brmfiy", 90, "##,##0.00")
        Kolon(4, "İskonto %", "a_isk", 70, "##,##0.00")
        Kolon(5, "Kampanya Fiyatı", "kfiyat", 100, "##,##0.00")
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT K.a_sira, S.a_kod, S.a_adi, K.a_brmfiy, K.a_isk, K.a_brmfiy * (100 - ISNULL(K.a_isk, 0)) / 100 AS kfiyat"
        SQL &= " FROM tbl_fatklm AS K INNER JOIN " & KUL.tfrm & "stok AS S ON K.a_stok_id = S.a_id"
        SQL &= " WHERE K.a_gc = N'X' AND K.a_user = @USER ORDER BY K.a_sira"
        Prm.AddRange({"@USER", CLng(Val(KUL.KOD))})
        Return SQL
    End Function

    Private Sub B_SIL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_SIL.Click
        If DGV1.Rows.Count = 0 OrElse DGV1.CurrentCell Is Nothing Then Exit Sub
        If SORU("Soru ?", "Kayıt Silinsin mi ?", "EH") <> XL_Evet Then Exit Sub
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, "DELETE FROM tbl_fatklm WHERE a_gc = N'X' AND a_user = @USER AND a_sira = @SIRA",
                                                 "@USER", CLng(Val(KUL.KOD)), "@SIRA", CLng(DGV1.X_NULN(DGV1.CurrentCell.RowIndex, "a_sira")))
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Listele()
    End Sub
End Class

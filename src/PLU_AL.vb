Imports eyaz.eyazdll4

''' <summary>
''' Teraziden PLU Al: reads the scale's PLU file ("PLU;code;name;price" lines, as PLU_AT writes
''' them) and shows its lines; Aktar writes each line's PLU number and price onto the stock card
''' with that code.
''' </summary>
Public Class PLU_AL
    Inherits LISTE_RAPOR

    Friend WithEvents B_AC As New DevExpress.XtraEditors.SimpleButton With {.Text = "Dosya Aç", .Location = New Point(396, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
    Friend WithEvents B_AKTAR As New DevExpress.XtraEditors.SimpleButton With {.Text = "Aktar", .Location = New Point(492, 33), .Size = New Size(90, 27), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Private Okunan As New DataTable

    Public Sub New()
        MyBase.New()
        BASLIK = "Teraziden PLU Al"
        TARIHLI = False
        Panel1.Controls.Add(B_AC)
        Panel1.Controls.Add(B_AKTAR)
        B_LISTE.Visible = False
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "PLU", "a_tplu", 60)
        Kolon(1, "Stok Kodu", "a_kod", 100)
        Kolon(2, "Stok Adı", "a_adi", 220)
        Kolon(3, "Satış Fiyatı", "a_sfiyat", 90, "##,##0.00")
    End Sub

    ''' <summary>The lines of a PLU file as rows; a line without four fields is skipped.</summary>
    Public Function PLU_Oku(ByVal Satirlar As IEnumerable(Of String)) As DataTable
        Dim DT As New DataTable
        DT.Columns.Add("a_tplu", GetType(String))
        DT.Columns.Add("a_kod", GetType(String))
        DT.Columns.Add("a_adi", GetType(String))
        DT.Columns.Add("a_sfiyat", GetType(Double))
        For Each Satir As String In Satirlar
            Dim P() As String = Satir.Split(";"c)
            If P.Length < 4 OrElse Trim(P(1)) = "" Then Continue For
            DT.Rows.Add(Trim(P(0)), Trim(P(1)), Trim(P(2)), Val(Replace(Trim(P(3)), ",", ".")))
        Next
        Return DT
    End Function

    Private Sub B_AC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_AC.Click
        Using OFD As New OpenFileDialog With {.FileName = "plu.txt", .Filter = "PLU (*.txt)|*.txt"}
            If OFD.ShowDialog() <> DialogResult.OK Then Exit Sub
            Try
                Okunan = PLU_Oku(IO.File.ReadAllLines(OFD.FileName))
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                Exit Sub
            End Try
        End Using
        DGV1.DataSource = Okunan
    End Sub

    ''' <summary>Writes the PLU number and the price of each line onto its stock card; returns how many cards changed.</summary>
    Public Function Aktar(ByVal DT As DataTable) As Integer
        Dim Sayi As Integer = 0
        For I As Integer = 0 To DT.Rows.Count - 1
            Sayi += Global.SqlServer.Veritabani.Calistir(B_SQL, "UPDATE " & KUL.tfrm & "stok SET a_tplu = @PLU, a_sfiyat = @FIYAT WHERE a_kod = @KOD",
                                                         "@PLU", NULA(DT, I, "a_tplu"), "@FIYAT", NULD(DT, I, "a_sfiyat"), "@KOD", NULA(DT, I, "a_kod"))
        Next
        Return Sayi
    End Function

    Private Sub B_AKTAR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_AKTAR.Click
        If Okunan.Rows.Count = 0 Then SORU("Uyarı", "Aktarılacak PLU bulunamadı.", "T") : Exit Sub
        If SORU("Soru ?", "Fiyatlar stok kartlarına aktarılsın mı ?", "EH") <> XL_Evet Then Exit Sub
        Try
            SORU("Bilgi", Aktar(Okunan) & " " & Sozlukde_Bul("stok kartı güncellendi.", L_LISAN), "T")
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
    End Sub
End Class

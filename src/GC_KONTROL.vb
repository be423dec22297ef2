Imports eyaz.eyazdll4

''' <summary>
''' Müşteri Devam Kontrol Sistemi: the customers' visits. The account code (or its name) typed in
''' the box is looked up; Giriş and Çıkış write its arrival or leaving at this moment (carigc),
''' and the list shows the arrivals and leavings dated in the range, those of the typed account
''' when one is typed.
''' </summary>
Public Class GC_KONTROL
    Inherits LISTE_RAPOR

    Friend WithEvents B_GIRIS As New DevExpress.XtraEditors.SimpleButton With {.Text = "Giriş", .Location = New Point(512, 5), .Size = New Size(90, 25), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
    Friend WithEvents B_CIKIS As New DevExpress.XtraEditors.SimpleButton With {.Text = "Çıkış", .Location = New Point(606, 5), .Size = New Size(90, 25), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}

    Public Sub New()
        MyBase.New()
        BASLIK = "Müşteri Devam Kontrol Sistemi"
        ARAMALI = True
        ACILISTA_LISTELE = True
        Panel1.Controls.Add(B_GIRIS)
        Panel1.Controls.Add(B_CIKIS)
    End Sub

    Protected Overrides Sub Kolonlar()
        Kolon(0, "Tarih", "a_tarih", 130, "dd.MM.yyyy HH:mm")
        Kolon(1, "G/Ç", "a_gc", 40)
        Kolon(2, "Cari Kodu", "ckod", 100)
        Kolon(3, "Cari Adı", "cadi", 220)
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        SQL = "SELECT G.a_tarih, G.a_gc, C.a_kod AS ckod, C.a_adi AS cadi"
        SQL &= " FROM " & KUL.tfrm & "carigc AS G INNER JOIN " & KUL.tfrm & "cari AS C ON G.a_cari_id = C.a_id"
        SQL &= " WHERE G.a_tarih >= @T1 AND G.a_tarih < @T2 AND (@ARA = '' OR C.a_kod = @ARA OR C.a_adi LIKE @BENZER)"
        SQL &= " ORDER BY G.a_tarih DESC"
        Prm.AddRange({"@T1", Ilk_Tarih(), "@T2", Son_Tarih(), "@ARA", Aranan(), "@BENZER", "%" & Aranan() & "%"})
        Return SQL
    End Function

    ''' <summary>Writes an arrival (G) or a leaving (C) of the account whose code is typed; False when no such account.</summary>
    Public Function Hareket_Yaz(ByVal GC As String) As Boolean
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id FROM " & KUL.tfrm & "cari WHERE a_kod = @KOD", "@KOD", Aranan())
        If DT.Rows.Count = 0 Then Return False
        Global.SqlServer.Veritabani.Calistir(B_SQL, "INSERT INTO " & KUL.tfrm & "carigc (a_cari_id, a_gc, a_tarih, a_cuser) VALUES (@CARI, @GC, @TARIH, @USER)",
                                             "@CARI", CLng(NULN(DT, 0, "a_id")), "@GC", GC, "@TARIH", Now, "@USER", CLng(Val(KUL.KOD)))
        Return True
    End Function

    Private Sub Yaz(ByVal GC As String)
        Try
            If Not Hareket_Yaz(GC) Then
                SORU("Uyarı", "Cari kart bulunamadı.", "T")
                TextBox1.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
        End Try
        Listele()
    End Sub

    Private Sub B_GIRIS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_GIRIS.Click
        Yaz("G")
    End Sub

    Private Sub B_CIKIS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles B_CIKIS.Click
        Yaz("C")
    End Sub
End Class

Imports eyaz.eyazdll4

''' <summary>
''' Muavin Defter: the voucher lines of one account of the chart (muhdet.a_kod holds its muhpln
''' a_id, kept in Txt_kod.Tag) in a date range, with the running balance. The account summary
''' opens it for a month with the account and dates filled (Tarihleri_Yukle = False); typing a
''' code in Txt_kod and Enter finds the account.
''' </summary>
Public Class Rapor_Muavin
    Inherits SECIMLI_RAPOR

    Friend WithEvents Txt_kod As New System.Windows.Forms.TextBox
    Friend LBL_Ad As New System.Windows.Forms.Label
    ''' <summary>False when the caller typed the dates before Show (the window keeps dates already typed).</summary>
    Public Tarihleri_Yukle As Boolean = True

    Public Sub New()
        MyBase.New()
        BASLIK = "Muavin Defter"
        RAPOR_DOSYA = "r_muavin.frx"
        Txt_kod.Location = New Point(300, 35) : Txt_kod.Size = New Size(100, 23)
        LBL_Ad.Location = New Point(406, 38) : LBL_Ad.Size = New Size(176, 20)
        Panel1.Controls.AddRange({Txt_kod, LBL_Ad})
    End Sub

    Public ReadOnly Property Ttextbox1 As eyaz.TbTarih
        Get
            Return TbTarih1
        End Get
    End Property

    Public ReadOnly Property Ttextbox2 As eyaz.TbTarih
        Get
            Return TbTarih2
        End Get
    End Property

    Private Sub Txt_kod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_kod.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Dim DT As DataTable = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_adi FROM " & KUL.tfrm & "muhpln WHERE a_kod = @KOD", "@KOD", Trim(Txt_kod.Text))
        Txt_kod.Tag = NULN(DT, 0, "a_id")
        LBL_Ad.Text = NULA(DT, 0, "a_adi")
        Listele()
    End Sub

    Protected Overrides Function Sorgu(ByVal Prm As List(Of Object)) As String
        Dim SQL As String
        If Val(Txt_kod.Tag) = 0 Then
            SORU("Uyarı", "Hesap kodu seçilmemiş.", "T")
            Return ""
        End If
        SQL = "SELECT F.a_tarih AS Tarih, F.a_yevmno AS Yevmiye_No, F.a_bno AS Fis_No, D.a_ack AS Aciklama, D.a_borc AS Borc, D.a_alacak AS Alacak,"
        SQL &= " SUM(COALESCE(D.a_borc, 0) - COALESCE(D.a_alacak, 0)) OVER (ORDER BY F.a_tarih, F.a_id, D.a_sira) AS Bakiye"
        SQL &= " FROM " & KUL.tper & "muhdet AS D INNER JOIN " & KUL.tper & "muhmas AS F ON D.a_tur = F.a_tur AND D.a_id = F.a_id"
        SQL &= " WHERE (D.a_kod = @HESAP) AND (F.a_tarih >= @BAS AND F.a_tarih < @BIT)"
        SQL &= " ORDER BY F.a_tarih, F.a_id, D.a_sira"
        Prm.AddRange({"@HESAP", CLng(Val(Txt_kod.Tag)), "@BAS", Ilk_Tarih(), "@BIT", Son_Tarih()})
        Return SQL
    End Function

    Private Sub Rapor_Muavin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Val(Txt_kod.Tag) <> 0 Then Listele()
    End Sub
End Class

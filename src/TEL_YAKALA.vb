Imports eyaz.eyazdll4

''' <summary>
''' The caller-ID pop-up: Ana opens it at start when parameter 038 says calls are to be caught. An
''' incoming number (Arama_Geldi) is shown with the customer whose phone numbers hold it; the
''' conversation note is written to the firm's cari_telgor, which rapor_cari_gorusme lists.
''' </summary>
Public Class TEL_YAKALA
    Private Const TELEFONLAR As String = "a_ftel, a_fgsm, a_fgsm2, a_fistel1, a_fistel2, a_stel, a_sgsm"

    Private Sub TEL_YAKALA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lisan_Yukle("T-SET", Me)
    End Sub

    ''' <summary>The digits of a number, the last ten of them (without the leading 0 or country code).</summary>
    Private Shared Function Rakamlar(ByVal Numara As String) As String
        Dim S As New System.Text.StringBuilder
        For Each C As Char In If(Numara, "")
            If Char.IsDigit(C) Then S.Append(C)
        Next
        Dim R As String = S.ToString
        If R.Length > 10 Then R = R.Substring(R.Length - 10)
        Return R
    End Function

    ''' <summary>Shows the incoming number and the customer whose phone numbers end with the same ten digits.</summary>
    Public Sub Arama_Geldi(ByVal Numara As String)
        Dim Aranan As String = Rakamlar(Numara)
        L_NUMARA.Text = Numara
        K_ID.Text = "" : L_KOD.Text = "" : L_ADI.Text = ""
        TextBox1.Text = ""
        If Aranan.Length >= 7 Then
            Dim DT As DataTable
            Try
                DT = Global.SqlServer.Veritabani.Tablo(B_SQL, "SELECT a_id, a_kod, a_adi, " & TELEFONLAR & " FROM " & KUL.tfrm & "cari ORDER BY a_kod")
            Catch ex As Exception
                MKUTU(ex.Message, "T", "Hata")
                DT = New DataTable
            End Try
            For Each R As DataRow In DT.Rows
                For Each Alan As String In TELEFONLAR.Split(","c)
                    If Not IsDBNull(R(Alan.Trim)) AndAlso Rakamlar(R(Alan.Trim).ToString) = Aranan Then
                        K_ID.Text = R("a_id").ToString
                        L_KOD.Text = R("a_kod").ToString
                        L_ADI.Text = R("a_adi").ToString
                        Exit For
                    End If
                Next
                If K_ID.Text <> "" Then Exit For
            Next
        End If
        If K_ID.Text = "" Then L_ADI.Text = Sozlukde_Bul("Kayıtlı Cari Bulunamadı", L_LISAN)
        Me.Show()
        Me.BringToFront()
        TextBox1.Focus()
    End Sub

    Private Sub B_KAYIT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_KAYIT.Click
        If K_ID.Text = "" Then SORU("Uyarı", "Görüşme bir cari hesaba bağlanmadan kaydedilemez.", "T") : Exit Sub
        Dim SQL As String = "INSERT INTO " & KUL.tfrm & "cari_telgor (a_id, a_cari_id, a_kul_id, a_not, a_tarih)"
        SQL &= " SELECT COALESCE(MAX(a_id), 0) + 1, @CARI, @KUL, @NOT, @TARIH FROM " & KUL.tfrm & "cari_telgor"
        Try
            Global.SqlServer.Veritabani.Calistir(B_SQL, SQL, "@CARI", CLng(Val(K_ID.Text)), "@KUL", CLng(Val(KUL.KOD)),
                                                 "@NOT", L_NUMARA.Text & vbCrLf & TextBox1.Text, "@TARIH", Date.Now)
        Catch ex As Exception
            MKUTU(ex.Message, "T", "Hata")
            Exit Sub
        End Try
        TextBox1.Text = ""
    End Sub

    Private Sub B_CIK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_CIK.Click
        Me.Close()
    End Sub
End Class

' Edits the single row of the crm1 table (its name built from KUL.tfrm) whose a_id is 0, holding a
' name, a date, a quantity and an amount. Load reads that row into the controls and keeps today's
' date when the stored date is empty. Save checks both numbers through SayiMetni, then deletes row
' 0 and inserts it again with the current values.
Imports eyaz.eyazdll4

Public Class CRM_Tanim1
    Private Sub CRM_Tanim1_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub CRM_Tanim1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SORGU As String = ""
        Dim TBL As New DataTable
        ' This default date is overwritten only when the stored row has a non-empty a_tarih.
        Ttextbox1.TextBox1.Text = TTAR.TARIH()

        SORGU = ""
        SORGU = "SELECT a_id, a_adi, a_tarih, a_miktar, a_tutar "
        SORGU += " FROM " & KUL.tfrm & "crm1"
        SORGU += " WHERE a_id = 0"
        TBL = SQL_TABLO(SORGU, "T", False, False, False)
        TextBox1.Text = NULA(TBL, 0, "a_adi")
        If NULA(TBL, 0, "a_tarih") <> "" Then
            Ttextbox1.TextBox1.Text = NULA(TBL, 0, "a_tarih")
        End If
        Tsayi1.TextBox1.Text = NULD(TBL, 0, "a_miktar")
        Tsayi2.TextBox1.Text = NULD(TBL, 0, "a_tutar")
        Lisan_Yukle("T-SET", Me)
    End Sub
    Private Sub B_CIK_Click(sender As Object, e As EventArgs) Handles B_CIK.Click
        B_CIK.Tag = "1" : Me.Dispose()
    End Sub
    ''' <summary>
    ''' Trims, parses with invariant culture and Float style, then writes the value back
    ''' invariantly, so " 2.5 " gives "2.5", while "1,5" returns False and leaves sonuc unchanged.
    ''' </summary>
    Private Function SayiMetni(ByVal metin As String, ByRef sonuc As String) As Boolean
        Dim deger As Decimal
        If metin IsNot Nothing AndAlso Decimal.TryParse(metin.Trim(), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, deger) Then
            sonuc = deger.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        Return False
    End Function
    Private Sub B_KAYIT_Click(sender As Object, e As EventArgs) Handles B_KAYIT.Click
        Dim SORGU As String = ""
        Dim MIKTAR As String = ""
        Dim TUTAR As String = ""

        ' A failed parse focuses that field and exits before any SQL runs, so the stored row stays
        ' untouched.
        If Not SayiMetni(Tsayi1.TextBox1.Text, MIKTAR) Then
            Tsayi1.TextBox1.Focus()
            Exit Sub
        End If
        If Not SayiMetni(Tsayi2.TextBox1.Text, TUTAR) Then
            Tsayi2.TextBox1.Focus()
            Exit Sub
        End If

        SORGU = ""
        ' Deleting before inserting lets saving work whether or not row 0 already exists.
        SORGU = "DELETE "
        SORGU += " FROM " & KUL.tfrm & "crm1"
        SORGU += " WHERE a_id = 0"
        SQL_KOS(SORGU, False)

        SORGU = ""
        SORGU = "INSERT INTO " & KUL.tfrm & "crm1 (a_id, a_adi, a_tarih, a_miktar, a_tutar)"
        SORGU += " VALUES "
        SORGU += " ("
        SORGU += " " & 0 & ", "
        SORGU += " N'" & TIRNAK(TextBox1.Text) & "', "
        SORGU += " N'" & Ttextbox1.TarihUk() & "', "
        ' MIKTAR and TUTAR go in unquoted, relying on SayiMetni's invariant output using a dot as
        ' the decimal separator.
        SORGU += " " & MIKTAR & ", "
        SORGU += " " & TUTAR & " "
        SORGU += " )"
        SQL_KOS(SORGU, False)
        SORU("Bilgi", "Kayıt Saklandı", "T")
        TextBox1.Focus()
    End Sub
End Class

' Stands in for the maker's library eyaz (module eyazdll4): small helpers the forms call without naming the library:
' control setters safe from worker threads (N_*), number to words (SOKU), printer text (TURK), checks and mail, written from their callers.
Imports System.Globalization

Namespace eyaz
    Partial Public Module eyazdll4

        ''' <summary>Runs an action on the control's own thread.</summary>
        Private Sub Kontrolde(ByVal c As Control, ByVal islem As Action)
            If c Is Nothing Then Exit Sub
            If c.InvokeRequired Then c.Invoke(islem) Else islem()
        End Sub

        Public Sub N_Text(ByVal c As Control, ByVal metin As String)
            Kontrolde(c, Sub() c.Text = metin)
        End Sub

        ''' <summary>Adds a line to a text box.</summary>
        Public Sub N_TextEkle(ByVal c As Control, ByVal metin As String)
            Kontrolde(c, Sub()
                             If TypeOf c Is TextBoxBase Then
                                 CType(c, TextBoxBase).AppendText(metin & vbCrLf)
                             Else
                                 c.Text &= metin & vbCrLf
                             End If
                         End Sub)
        End Sub

        Public Sub N_Checked(ByVal c As CheckBox, ByVal deger As Boolean)
            Kontrolde(c, Sub() c.Checked = deger)
        End Sub

        Public Sub N_Enabled(ByVal c As Control, ByVal deger As Boolean)
            Kontrolde(c, Sub() c.Enabled = deger)
        End Sub

        Public Sub N_Visibled(ByVal c As Control, ByVal deger As Boolean)
            Kontrolde(c, Sub() c.Visible = deger)
        End Sub

        Public Sub N_Value(ByVal c As ProgressBar, ByVal deger As Integer)
            Kontrolde(c, Sub() c.Value = Math.Max(c.Minimum, Math.Min(c.Maximum, deger)))
        End Sub

        Public Sub N_ValueEkle(ByVal c As ProgressBar, ByVal deger As Integer)
            Kontrolde(c, Sub() c.Value = Math.Max(c.Minimum, Math.Min(c.Maximum, c.Value + deger)))
        End Sub

        Public Sub N_MinMax(ByVal c As ProgressBar, ByVal en_az As Integer, ByVal en_cok As Integer)
            Kontrolde(c, Sub()
                             c.Minimum = en_az
                             c.Maximum = en_cok
                         End Sub)
        End Sub

        ''' <summary>A bit value read back: anything but 0 is True.</summary>
        Public Function DOGRU_YANLIS_T(ByVal deger As Object) As Boolean
            Return Sayi(deger) <> 0
        End Function

        ''' <summary>Shows the text of a DataGrid's current cell in a text box.</summary>
        Public Sub DG_TEXT(ByVal izgara As DataGrid, ByVal kutu As Control)
            Try
                kutu.Text = Metin(izgara(izgara.CurrentCell))
            Catch ex As Exception
                kutu.Text = ""
            End Try
        End Sub

        ''' <summary>Puts a menu's item texts in the session's language.</summary>
        Public Sub Menuleri_Cevir(ByVal menu As Menu)
            For Each m As MenuItem In menu.MenuItems
                m.Text = Sozlukde_Bul(m.Text, L_LISAN)
                Menuleri_Cevir(m)
            Next
        End Sub

        Public Sub Menuleri_Cevir(ByVal menu As ToolStrip)
            Menuleri_Cevir(menu.Items)
        End Sub

        Private Sub Menuleri_Cevir(ByVal ogeler As ToolStripItemCollection)
            For Each m As ToolStripItem In ogeler
                m.Text = Sozlukde_Bul(m.Text, L_LISAN)
                If TypeOf m Is ToolStripDropDownItem Then Menuleri_Cevir(CType(m, ToolStripDropDownItem).DropDownItems)
            Next
        End Sub

        ''' <summary>
        ''' The date one month later (dd.MM.yyyy), on the given day of the month (TAKSIT's due day, 1-31; the month's
        ''' last day where the month is shorter); a day of 0 keeps the date's own day.
        ''' </summary>
        Public Function AY_ARTTIR(ByVal tarih As Object, ByVal gun As Integer) As String
            Dim d As Date
            If Not TTAR.Coz(tarih, d) Then Return Metin(tarih)
            d = d.AddMonths(1)
            If gun > 0 Then d = New Date(d.Year, d.Month, Math.Min(gun, Date.DaysInMonth(d.Year, d.Month)))
            Return d.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A text as the hexadecimal digits of its UTF-8 bytes, the form in which the program keeps SQL texts in its tables.</summary>
        Public Function String2HEX(ByVal metin As String) As String
            If metin Is Nothing Then Return ""
            Return BitConverter.ToString(Text.Encoding.UTF8.GetBytes(metin)).Replace("-", "")
        End Function

        ''' <summary>The text that String2HEX wrote.</summary>
        Public Function Hexd2String(ByVal hex As String) As String
            If hex Is Nothing Then Return ""
            hex = hex.Trim
            Dim b(hex.Length \ 2 - 1) As Byte
            For i As Integer = 0 To b.Length - 1
                b(i) = Convert.ToByte(hex.Substring(2 * i, 2), 16)
            Next
            Return Text.Encoding.UTF8.GetString(b)
        End Function

        ''' <summary>In an account code box the decimal key of the number pad gives a comma: it is turned into the dot that codes use.</summary>
        Public Sub DOT_Key_Up(ByVal kutu As Control)
            If kutu Is Nothing OrElse Not kutu.Text.Contains(",") Then Exit Sub
            Dim t = TryCast(kutu, TextBoxBase)
            Dim yer As Integer = If(t Is Nothing, 0, t.SelectionStart)
            kutu.Text = kutu.Text.Replace(",", ".")
            If t IsNot Nothing Then t.SelectionStart = Math.Min(yer, t.TextLength)
        End Sub

        ''' <summary>True when the text is made of digits only.</summary>
        Public Function Numerik_mi(ByVal deger As Object) As Boolean
            Dim s As String = Metin(deger)
            Return s <> "" AndAlso s.All(Function(c) c >= "0"c AndAlso c <= "9"c)
        End Function

        ''' <summary>A byte (or number) as hexadecimal digits, two for each byte: 10 -> "0A".</summary>
        Public Function Hexd(ByVal deger As Object) As String
            Dim s As String = Hex(deger)
            If s.Length Mod 2 = 1 Then s = "0" & s
            Return s
        End Function

        ''' <summary>Checks a Turkish identity number: 11 digits, the first not 0, the 10th and 11th its check digits.</summary>
        Public Function TCKimlikDogrulama(ByVal tckn As Object) As Boolean
            Dim s As String = Metin(tckn).Trim
            If s.Length <> 11 OrElse Not Numerik_mi(s) OrElse s(0) = "0"c Then Return False
            Dim d(10) As Integer
            For i As Integer = 0 To 10
                d(i) = AscW(s(i)) - AscW("0"c)
            Next
            Dim tek As Integer = d(0) + d(2) + d(4) + d(6) + d(8)
            Dim cift As Integer = d(1) + d(3) + d(5) + d(7)
            If ((tek * 7 - cift) Mod 10 + 10) Mod 10 <> d(9) Then Return False
            Return (tek + cift + d(9)) Mod 10 = d(10)
        End Function

        ''' <summary>
        ''' Sends a mail from the user's account: tur 0 through the user's SMTP server with its user name and password, 1 straight
        ''' to the server without signing in. ssl 1 opens the connection with SSL; ek names a file to attach ("": none).
        ''' False when it could not be sent.
        ''' </summary>
        Public Function E_Posta_Yolla(ByVal tur As Integer, ByVal kimden As String, ByVal kime As String, ByVal konu As String, ByVal mesaj As String,
                                      ByVal kullanici As String, ByVal sifre As String, ByVal gorunen_ad As String, ByVal sunucu As String, ByVal port As Integer,
                                      ByVal ssl As Integer, ByVal ek As String) As Boolean
            Try
                Using posta As New Net.Mail.MailMessage
                    posta.From = New Net.Mail.MailAddress(kimden, If(gorunen_ad, ""))
                    For Each adres As String In kime.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                        posta.To.Add(adres.Trim)
                    Next
                    posta.Subject = konu
                    posta.Body = mesaj
                    posta.BodyEncoding = Text.Encoding.UTF8
                    If ek IsNot Nothing AndAlso ek <> "" Then posta.Attachments.Add(New Net.Mail.Attachment(ek))
                    Using smtp As New Net.Mail.SmtpClient(sunucu, If(port > 0, port, 25))
                        smtp.EnableSsl = (ssl = 1)
                        smtp.UseDefaultCredentials = False
                        If tur = 0 Then smtp.Credentials = New Net.NetworkCredential(kullanici, sifre)
                        smtp.Send(posta)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Trace.WriteLine("E-POSTA HATA: " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>A random code of letters and digits.</summary>
        Public Function sifre_uret(ByVal uzunluk As Integer) As String
            Const harfler As String = "ABCDEFGHJKLMNPRSTUVYZ23456789"
            Dim r As New Random(Guid.NewGuid.GetHashCode)
            Dim s As New Text.StringBuilder
            For i As Integer = 1 To uzunluk
                s.Append(harfler(r.Next(harfler.Length)))
            Next
            Return s.ToString
        End Function

        ''' <summary>Text for a dot-matrix printer without Turkish letters: 1 (or 0) writes them as their plain Latin letters.</summary>
        Public Function TURK(ByVal yazi As Object, Optional ByVal tur As Integer = 0) As String
            Dim s As String = Metin(yazi)
            Dim a As String = "İıŞşĞğÜüÖöÇç", b As String = "IiSsGgUuOoCc"
            For i As Integer = 0 To a.Length - 1
                s = s.Replace(a(i), b(i))
            Next
            Return s
        End Function

        ''' <summary>An amount in Turkish words, as on an invoice: "YALNIZ" then the whole part with its currency and the cents with theirs.</summary>
        Public Function SOKU(ByVal tutar As Object, ByVal doviz_adi As String, ByVal kurus_adi As String) As String
            Dim d As Decimal = Math.Round(CDec(Math.Abs(Sayi(V_SIL(tutar)))), 2)
            Dim tam As Long = CLng(Math.Floor(d))
            Dim krs As Integer = CInt((d - tam) * 100)
            If doviz_adi Is Nothing OrElse doviz_adi = "" Then doviz_adi = "TL"
            If kurus_adi Is Nothing OrElse kurus_adi = "" Then kurus_adi = "Kr"
            Dim s As String = "YALNIZ " & If(tam = 0, "SIFIR", Yaziyla(tam)) & " " & doviz_adi
            If krs > 0 Then s &= " " & Yaziyla(krs) & " " & kurus_adi
            Return s
        End Function

        Private Function Yaziyla(ByVal n As Long) As String
            Dim birler() As String = {"", "BİR", "İKİ", "ÜÇ", "DÖRT", "BEŞ", "ALTI", "YEDİ", "SEKİZ", "DOKUZ"}
            Dim onlar() As String = {"", "ON", "YİRMİ", "OTUZ", "KIRK", "ELLİ", "ALTMIŞ", "YETMİŞ", "SEKSEN", "DOKSAN"}
            Dim buyuk() As String = {"", "BİN", "MİLYON", "MİLYAR", "TRİLYON"}
            Dim s As String = ""
            Dim k As Integer = 0
            While n > 0
                Dim uc As Integer = CInt(n Mod 1000)
                If uc > 0 Then
                    Dim y As Integer = uc \ 100, o As Integer = (uc \ 10) Mod 10, b As Integer = uc Mod 10
                    Dim p As String = If(y = 0, "", If(y = 1, "", birler(y)) & "YÜZ") & onlar(o) & birler(b)
                    If k = 1 AndAlso uc = 1 Then p = ""
                    s = p & buyuk(k) & s
                End If
                n \= 1000
                k += 1
            End While
            Return s
        End Function

    End Module
End Namespace

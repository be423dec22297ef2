' Stand-in for the eyaz library's entry boxes (TbTarih, TBSaat, Ttextbox, Tmetin, TNsayi, Tsayi, TTel):
' Windows Forms user controls holding one text box, written from the program's callers.
Imports System.Globalization

Namespace eyaz

    ''' <summary>Common part of the entry boxes: one text box, focus colours, Enter/Up moves and the xEYAZ_ events.</summary>
    Public Class XKutu
        Inherits UserControl

        Public Event xEYAZ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Public Event xEYAZ_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Public Event xEYAZ_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        Public Event xEYAZ_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        Public Event xEYAZ_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Protected WithEvents Kutu As New TextBox
        ''' <summary>The control that Enter moves to.</summary>
        Public ENT_GIT As Control
        ''' <summary>The control that the Up key moves back to.</summary>
        Public YUK_GIT As Control
        Public X_Ad As String = ""
        Public X_Form As Form
        Private OdakYazi As Color = Color.Empty, OdakArka As Color = Color.Empty
        Private NormalYazi As Color = Color.Empty, NormalArka As Color = Color.Empty

        Public Sub New()
            Kutu.Dock = DockStyle.Fill
            Kutu.BorderStyle = BorderStyle.FixedSingle
            Controls.Add(Kutu)
            Size = New Size(100, 21)
        End Sub

        ''' <summary>The text as typed.</summary>
        Public Overridable Property TText() As String
            Get
                Return Kutu.Text
            End Get
            Set(ByVal value As String)
                Kutu.Text = value
            End Set
        End Property

        Public Overrides Property Text() As String
            Get
                Return Kutu.Text
            End Get
            Set(ByVal value As String)
                Kutu.Text = value
            End Set
        End Property

        Public Overrides Property BackColor() As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(ByVal value As Color)
                MyBase.BackColor = value
                Kutu.BackColor = value
            End Set
        End Property

        Public Overrides Property ForeColor() As Color
            Get
                Return MyBase.ForeColor
            End Get
            Set(ByVal value As Color)
                MyBase.ForeColor = value
                Kutu.ForeColor = value
            End Set
        End Property

        ''' <summary>Sets the box up: its name, where Enter and Up go, its colours with and without focus, its length and first value.</summary>
        Public Sub Yukle2(ByVal Ad As String, ByVal Ent_Git As Control, ByVal Yuk_Git As Control, ByVal Odak_Yazi As Color, ByVal Odak_Arka As Color,
                          ByVal Yazi As Color, ByVal Arka As Color, ByVal Uzunluk As Integer, ByVal Varsayilan As String, ByVal Frm As Form)
            X_Ad = Ad
            ENT_GIT = Ent_Git
            YUK_GIT = Yuk_Git
            OdakYazi = Odak_Yazi : OdakArka = Odak_Arka
            NormalYazi = Yazi : NormalArka = Arka
            If Uzunluk > 0 Then Kutu.MaxLength = Uzunluk
            X_Form = Frm
            If Varsayilan IsNot Nothing AndAlso Varsayilan <> "" Then Deger_Ata(Varsayilan)
            Kutu.ForeColor = Yazi : Kutu.BackColor = Arka
        End Sub

        Public Overridable Sub Deger_Ata(ByVal Deger As Object)
            Kutu.Text = If(Deger Is Nothing OrElse IsDBNull(Deger), "", CStr(Deger))
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Kutu.Focus()
        End Sub

        Private Sub Kutu_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Kutu.Enter
            If Not OdakArka.IsEmpty Then Kutu.BackColor = OdakArka
            If Not OdakYazi.IsEmpty Then Kutu.ForeColor = OdakYazi
            Kutu.SelectAll()
            RaiseEvent xEYAZ_GotFocus(Me, e)
        End Sub

        Private Sub Kutu_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Kutu.Leave
            If Not NormalArka.IsEmpty Then Kutu.BackColor = NormalArka
            If Not NormalYazi.IsEmpty Then Kutu.ForeColor = NormalYazi
            Kutu_Birakildi()
            RaiseEvent xEYAZ_LostFocus(Me, e)
        End Sub

        ''' <summary>Tidies the text when the box loses focus.</summary>
        Protected Overridable Sub Kutu_Birakildi()
        End Sub

        Private Sub Kutu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Kutu.KeyDown
            RaiseEvent xEYAZ_KeyDown(Me, e)
            OnKeyDown(e)
            If e.Handled Then Return
            If e.KeyCode = Keys.Enter AndAlso ENT_GIT IsNot Nothing Then
                ENT_GIT.Focus() : e.Handled = True : e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Up AndAlso YUK_GIT IsNot Nothing AndAlso Not Kutu.Multiline Then
                YUK_GIT.Focus() : e.Handled = True
            End If
        End Sub

        Private Sub Kutu_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Kutu.KeyPress
            RaiseEvent xEYAZ_KeyPress(Me, e)
            OnKeyPress(e)
            If Not e.Handled Then Tus_Basildi(e)
        End Sub

        ''' <summary>What a box does with a typed key (dates and numbers take only theirs).</summary>
        Protected Overridable Sub Tus_Basildi(ByVal e As KeyPressEventArgs)
        End Sub

        Private Sub Kutu_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Kutu.TextChanged
            RaiseEvent xEYAZ_TextChanged(Me, e)
            OnTextChanged(e)
        End Sub
    End Class

    ''' <summary>Plain text box; its text box is Metin.</summary>
    Public Class Tmetin
        Inherits XKutu
        Public ReadOnly Property Metin() As TextBox
            Get
                Return Kutu
            End Get
        End Property
    End Class

    ''' <summary>Telephone number box.</summary>
    Public Class TTel
        Inherits XKutu
        Public ReadOnly Property TextBox1() As TextBox
            Get
                Return Kutu
            End Get
        End Property
        Protected Overrides Sub Tus_Basildi(ByVal e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso " ()+-".IndexOf(e.KeyChar) < 0 Then e.Handled = True
        End Sub
    End Class

    ''' <summary>Number box: digits, sign and decimal mark; D_Deger and L_Deger read it as a number.</summary>
    Public Class Tsayi
        Inherits XKutu
        ''' <summary>Format applied when the box is left (empty: as typed).</summary>
        Public FORMATI As String = ""

        Public Sub New()
            Kutu.TextAlign = HorizontalAlignment.Right
        End Sub

        Public ReadOnly Property TextBox1() As TextBox
            Get
                Return Kutu
            End Get
        End Property

        Public ReadOnly Property D_Deger() As Double
            Get
                ' the screen's decimal mark; a text with a point alone (as the program writes numbers) reads as invariant
                Dim d As Double, s As String = Kutu.Text.Trim
                Dim k = CultureInfo.CurrentCulture
                If k.NumberFormat.NumberDecimalSeparator = "," AndAlso s.Contains(".") AndAlso Not s.Contains(",") Then k = CultureInfo.InvariantCulture
                If Double.TryParse(s, NumberStyles.Any, k, d) Then Return d
                Return Val(s)
            End Get
        End Property

        Public ReadOnly Property L_Deger() As Long
            Get
                Return CLng(Math.Round(D_Deger))
            End Get
        End Property

        Public Overrides Sub Deger_Ata(ByVal Deger As Object)
            If Deger Is Nothing OrElse IsDBNull(Deger) Then Kutu.Text = "0" Else Kutu.Text = CStr(Deger)
        End Sub

        Protected Overrides Sub Tus_Basildi(ByVal e As KeyPressEventArgs)
            Dim ayrac As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            If Char.IsControl(e.KeyChar) OrElse Char.IsDigit(e.KeyChar) OrElse e.KeyChar = "-"c OrElse e.KeyChar.ToString = ayrac Then Return
            e.Handled = True
        End Sub

        Protected Overrides Sub Kutu_Birakildi()
            If Kutu.Text.Trim = "" Then Kutu.Text = "0" : Return
            If FORMATI <> "" Then Kutu.Text = D_Deger.ToString(FORMATI)
        End Sub
    End Class

    ''' <summary>Number box of the same kind, used for amounts.</summary>
    Public Class TNsayi
        Inherits Tsayi
    End Class

    ''' <summary>Date box: dd.MM.yyyy typed over "__.__.____"; T or space gives today, + and - move a day.</summary>
    Public Class TbTarih
        Inherits XKutu
        Public Const BOS As String = "__.__.____"

        Public Sub New()
            Kutu.Text = BOS
            Kutu.MaxLength = 10
        End Sub

        ''' <summary>The box is a ten-place mask: a text set in code keeps its first ten places, so a database date's time is dropped.</summary>
        Private Sub Kutu_Kisalt(ByVal sender As Object, ByVal e As EventArgs) Handles Kutu.TextChanged
            If Kutu.TextLength > 10 Then Kutu.Text = Kutu.Text.Substring(0, 10)
        End Sub

        Public ReadOnly Property TextBox1() As TextBox
            Get
                Return Kutu
            End Get
        End Property

        Private Function Tarihi(ByRef t As Date) As Boolean
            Return Date.TryParseExact(Kutu.Text, "dd.MM.yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, t)
        End Function

        ''' <summary>The date as dd.MM.yyyy (empty when none is typed).</summary>
        Public ReadOnly Property TarihTr() As String
            Get
                Dim t As Date
                If Tarihi(t) Then Return t.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
                Return ""
            End Get
        End Property

        ''' <summary>The date in the form the SQL text takes (eyazdll4.TTAR.TR2UK).</summary>
        Public ReadOnly Property TarihUk() As String
            Get
                Return eyazdll4.TTAR.TR2UK(Kutu.Text)
            End Get
        End Property

        ''' <summary>The date as an SQL value: quoted, or NULL when none is typed.</summary>
        Public Function Deger_Oku() As String
            Dim t As Date
            If Not Tarihi(t) Then Return "NULL"
            Return "'" & eyazdll4.TTAR.TR2UK(Kutu.Text) & "'"
        End Function

        Public Overrides Sub Deger_Ata(ByVal Deger As Object)
            If Deger Is Nothing OrElse IsDBNull(Deger) OrElse Trim(CStr(Deger)) = "" Then Kutu.Text = BOS : Return
            If TypeOf Deger Is Date Then Kutu.Text = CDate(Deger).ToString("dd.MM.yyyy", CultureInfo.InvariantCulture) : Return
            Dim t As Date, s As String = Trim(CStr(Deger))
            If Date.TryParseExact(s, {"dd.MM.yyyy", "d.M.yyyy", "dd.MM.yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyyMMdd"},
                                  CultureInfo.InvariantCulture, DateTimeStyles.None, t) OrElse Date.TryParse(s, t) Then
                Kutu.Text = t.ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
            Else
                Kutu.Text = BOS
            End If
        End Sub

        ''' <summary>The typed date moved by the given number of days, as dd.MM.yyyy.</summary>
        Public Function X_Gun_Ekle(ByVal Gun As Double) As String
            Dim t As Date
            If Not Tarihi(t) Then t = Date.Today
            Return t.AddDays(Gun).ToString("dd.MM.yyyy", CultureInfo.InvariantCulture)
        End Function

        Protected Overrides Sub Tus_Basildi(ByVal e As KeyPressEventArgs)
            Dim t As Date
            Select Case e.KeyChar
                Case "T"c, "t"c, " "c
                    Deger_Ata(Date.Today) : e.Handled = True
                Case "+"c, "-"c
                    If Not Tarihi(t) Then t = Date.Today
                    Deger_Ata(t.AddDays(If(e.KeyChar = "+"c, 1, -1))) : e.Handled = True
                Case ChrW(8)
                    Dim r As String = Rakamlar()
                    If r.Length > 0 Then Yaz(r.Substring(0, r.Length - 1))
                    e.Handled = True
                Case "0"c To "9"c
                    Dim r As String = Rakamlar()
                    If Kutu.SelectionLength >= Kutu.TextLength Then r = ""
                    If r.Length < 8 Then Yaz(r & e.KeyChar)
                    e.Handled = True
                Case Else
                    If Not Char.IsControl(e.KeyChar) Then e.Handled = True
            End Select
        End Sub

        Private Function Rakamlar() As String
            Return New String(Kutu.Text.Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        Private Sub Yaz(ByVal r As String)
            Dim s As String = r.PadRight(8, "_"c)
            Kutu.Text = s.Substring(0, 2) & "." & s.Substring(2, 2) & "." & s.Substring(4, 4)
            Kutu.SelectionStart = Math.Min(r.Length + If(r.Length >= 4, 2, If(r.Length >= 2, 1, 0)), 10)
        End Sub

        Protected Overrides Sub Kutu_Birakildi()
            Dim r As String = Rakamlar()
            If r.Length = 0 Then Kutu.Text = BOS : Return
            ' dd.MM given alone takes this year
            If r.Length = 4 Then Yaz(r & Date.Today.Year.ToString)
            If r.Length = 6 Then Yaz(r.Substring(0, 4) & "20" & r.Substring(4))
        End Sub
    End Class

    ''' <summary>Date box of the older kind: the same as TbTarih.</summary>
    Public Class Ttextbox
        Inherits TbTarih
    End Class

    ''' <summary>Time box: HH:mm:ss typed over "__:__:__".</summary>
    Public Class TBSaat
        Inherits XKutu
        Public Const BOS As String = "__:__:__"

        Public Sub New()
            Kutu.Text = BOS
            Kutu.MaxLength = 8
        End Sub

        Public ReadOnly Property TextBox1() As TextBox
            Get
                Return Kutu
            End Get
        End Property

        Public Overrides Sub Deger_Ata(ByVal Deger As Object)
            If Deger Is Nothing OrElse IsDBNull(Deger) OrElse Trim(CStr(Deger)) = "" Then Kutu.Text = BOS : Return
            Dim t As Date
            If TypeOf Deger Is Date Then
                t = CDate(Deger)
            ElseIf Not Date.TryParse(CStr(Deger), t) Then
                Dim ts As TimeSpan
                If TimeSpan.TryParse(CStr(Deger), ts) Then t = Date.Today.Add(ts) Else Kutu.Text = BOS : Return
            End If
            Kutu.Text = t.ToString("HH:mm:ss", CultureInfo.InvariantCulture)
        End Sub

        Protected Overrides Sub Tus_Basildi(ByVal e As KeyPressEventArgs)
            Dim r As String = New String(Kutu.Text.Where(Function(c) Char.IsDigit(c)).ToArray())
            Select Case e.KeyChar
                Case "T"c, "t"c, " "c
                    Deger_Ata(Now) : e.Handled = True
                Case ChrW(8)
                    If r.Length > 0 Then Yaz(r.Substring(0, r.Length - 1))
                    e.Handled = True
                Case "0"c To "9"c
                    If Kutu.SelectionLength >= Kutu.TextLength Then r = ""
                    If r.Length < 6 Then Yaz(r & e.KeyChar)
                    e.Handled = True
                Case Else
                    If Not Char.IsControl(e.KeyChar) Then e.Handled = True
            End Select
        End Sub

        Private Sub Yaz(ByVal r As String)
            Dim s As String = r.PadRight(6, "_"c)
            Kutu.Text = s.Substring(0, 2) & ":" & s.Substring(2, 2) & ":" & s.Substring(4, 2)
            Kutu.SelectionStart = Math.Min(r.Length + r.Length \ 2, 8)
        End Sub

        Protected Overrides Sub Kutu_Birakildi()
            Dim r As String = New String(Kutu.Text.Where(Function(c) Char.IsDigit(c)).ToArray())
            If r.Length = 0 Then Kutu.Text = BOS Else Yaz(r.PadRight(6, "0"c))
        End Sub
    End Class

End Namespace

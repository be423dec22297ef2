' Stand-in for the eyaz library's multi-select box CbMs: a box showing the chosen names and a drop-down
' list with check boxes, written from the program's callers.
Namespace eyaz

    Public Class CbMs
        Inherits UserControl

        Private ReadOnly Yazi As New TextBox With {.ReadOnly = True, .Dock = DockStyle.Fill, .BackColor = Color.White}
        Private ReadOnly Dugme As New Button With {.Dock = DockStyle.Right, .Width = 20, .FlatStyle = FlatStyle.Flat}
        Private ReadOnly Liste As New CheckedListBox With {.CheckOnClick = True, .IntegralHeight = False, .BorderStyle = BorderStyle.FixedSingle}
        Private Acilir As ToolStripDropDown
        ''' <summary>ID, AD and DR (chosen) of every line.</summary>
        Private ReadOnly Veri As New DataTable
        ''' <summary>Height of the drop-down list.</summary>
        Public X_Yukseklik As Integer = 200

        Public Sub New()
            Veri.Columns.Add("ID", GetType(Object))
            Veri.Columns.Add("AD", GetType(String))
            Veri.Columns.Add("DR", GetType(Boolean))
            Controls.Add(Yazi)
            Controls.Add(Dugme)
            Size = New Size(150, 21)
            AddHandler Dugme.Click, AddressOf Ac
            AddHandler Dugme.Paint, Sub(o, e) ControlPaint.DrawComboButton(e.Graphics, Dugme.ClientRectangle, If(Enabled, ButtonState.Flat, ButtonState.Inactive))
            AddHandler Yazi.Click, AddressOf Ac
            AddHandler Liste.ItemCheck, AddressOf Liste_ItemCheck
        End Sub

        ''' <summary>Adds the rows of a table: IdKolon gives the value, AdKolon the name shown; Secili: chosen at first.</summary>
        Public Sub Ekle_Data(ByVal Tablo As DataTable, ByVal IdKolon As String, ByVal AdKolon As String, Optional ByVal Secili As Boolean = True)
            If Tablo Is Nothing Then Return
            For Each r As DataRow In Tablo.Rows
                Ekle_Veri(r(IdKolon), If(IsDBNull(r(AdKolon)), "", CStr(r(AdKolon))), Secili)
            Next
        End Sub

        ''' <summary>Adds one line.</summary>
        Public Sub Ekle_Veri(ByVal ID As Object, ByVal AD As String, Optional ByVal Secili As Boolean = True)
            Veri.Rows.Add(ID, AD, Secili)
            Yazi_Guncelle()
        End Sub

        ''' <summary>Unchecks every line.</summary>
        Public Sub X_Temizle()
            For Each r As DataRow In Veri.Rows
                r("DR") = False
            Next
            Yazi_Guncelle()
        End Sub

        ''' <summary>Checks or unchecks the line whose ID is given.</summary>
        Public Sub X_Sec(ByVal ID As Object, Optional ByVal Secili As Boolean = True)
            For Each r As DataRow In Veri.Rows
                If CStr(r("ID")) = CStr(ID) Then r("DR") = Secili
            Next
            Yazi_Guncelle()
        End Sub

        ''' <summary>The chosen lines: "ID" gives 1,2,3; "AD" gives 'a','b'; "ADI" one SQL text 'a, b'.</summary>
        Public Function X_Secilenler(ByVal Tur As String) As String
            Dim secilen = Veri.Rows.Cast(Of DataRow)().Where(Function(r) CBool(r("DR"))).ToList()
            Select Case UCase(Tur)
                Case "ID"
                    Return String.Join(",", secilen.Select(Function(r) CStr(r("ID"))))
                Case "AD"
                    Return String.Join(",", secilen.Select(Function(r) "'" & CStr(r("AD")).Replace("'", "''") & "'"))
                Case Else
                    Return "'" & String.Join(", ", secilen.Select(Function(r) CStr(r("AD")))).Replace("'", "''") & "'"
            End Select
        End Function

        Public ReadOnly Property X_Secilen_Adet() As Integer
            Get
                Return Veri.Rows.Cast(Of DataRow)().Count(Function(r) CBool(r("DR")))
            End Get
        End Property

        Public ReadOnly Property X_Toplam_Adet() As Integer
            Get
                Return Veri.Rows.Count
            End Get
        End Property

        ''' <summary>Every line with its ID, AD and DR (chosen).</summary>
        Public Function X_Liste() As DataTable
            Return Veri
        End Function

        Private Sub Yazi_Guncelle()
            Dim n As Integer = X_Secilen_Adet
            If n = Veri.Rows.Count AndAlso n > 0 Then
                Yazi.Text = "(Tümü)"
            Else
                Yazi.Text = String.Join(", ", Veri.Rows.Cast(Of DataRow)().Where(Function(r) CBool(r("DR"))).Select(Function(r) CStr(r("AD"))))
            End If
        End Sub

        Private Sub Ac(ByVal sender As Object, ByVal e As EventArgs)
            If Not Enabled Then Return
            Liste.Items.Clear()
            For Each r As DataRow In Veri.Rows
                Liste.Items.Add(r("AD"), CBool(r("DR")))
            Next
            Liste.Size = New Size(Math.Max(Width, 120), X_Yukseklik)
            Acilir = New ToolStripDropDown With {.AutoSize = False, .Size = New Size(Liste.Width + 2, X_Yukseklik + 2)}
            Acilir.Items.Add(New ToolStripControlHost(Liste) With {.AutoSize = False, .Size = Liste.Size})
            Acilir.Show(Me, New Point(0, Height))
        End Sub

        Private Sub Liste_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs)
            If e.Index >= 0 AndAlso e.Index < Veri.Rows.Count Then
                Veri.Rows(e.Index)("DR") = (e.NewValue = CheckState.Checked)
                Yazi_Guncelle()
            End If
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then Ac(Me, e)
        End Sub
    End Class

End Namespace

' Stand-in for the eyaz library's properties panel Ozellik: shows the controls of the form F and the
' properties of the one picked, written from the program's callers.
Namespace eyaz

    Public Class Ozellik
        Inherits Form

        ''' <summary>The form whose controls are shown.</summary>
        Public F As Form
        Private ReadOnly Liste As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
        Private ReadOnly Ozellikler As New PropertyGrid With {.Dock = DockStyle.Fill, .ToolbarVisible = False}

        Public Sub New()
            Text = "Özellikler"
            Size = New Size(360, 520)
            Controls.Add(Ozellikler)
            Controls.Add(Liste)
            AddHandler Liste.SelectedIndexChanged, Sub() Ozellikler.SelectedObject = Liste.SelectedItem
        End Sub

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            MyBase.OnLoad(e)
            If F Is Nothing Then Return
            Text = "Özellikler - " & F.Text
            Liste.DisplayMember = "Name"
            Liste.Items.Add(F)
            Ekle(F)
            Liste.SelectedIndex = 0
        End Sub

        Private Sub Ekle(ByVal c As Control)
            For Each k As Control In c.Controls
                Liste.Items.Add(k)
                Ekle(k)
            Next
        End Sub
    End Class

End Namespace

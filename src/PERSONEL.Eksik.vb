Partial Public Class PERSONEL
    Inherits System.Windows.Forms.Form

    ''' <summary>Designer container for non-visual components (the tool tips).</summary>
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

' The constructor of the depot transfer form: it builds the layout (InitializeComponent), as the
' other document forms' constructors (FATURA_SAT_BAR, IRSALIYE_SAT) do.
Partial Public Class DEPO_TRANS

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

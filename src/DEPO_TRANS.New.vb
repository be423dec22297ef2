' The constructor of the depot transfer form, which no piece held: without it the layout
' (InitializeComponent) is never built. Written as the other document forms' constructors
' (FATURA_SAT_BAR, IRSALIYE_SAT).
Partial Public Class DEPO_TRANS

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

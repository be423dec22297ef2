Partial Public Class TEKLIFLER
    Inherits System.Windows.Forms.Form
End Class

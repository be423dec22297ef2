''' <summary>Puantaj: the attendance sheet of the personnel menu, the window p_puantaj.</summary>
Public Class PUANTAJ
    Inherits p_puantaj
End Class

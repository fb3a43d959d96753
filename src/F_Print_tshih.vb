''' <summary>
''' The preview of the auto-correction forms: F_Print under its own name.
''' </summary>
Public Class F_Print_tshih
    Inherits F_Print
End Class

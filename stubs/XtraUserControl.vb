' Stand-in for DevExpress.XtraEditors.XtraUserControl, the base of every screen: DevExpress is not
' served here, so it is a plain UserControl.
Namespace Global.DevExpress.XtraEditors
    Public Class XtraUserControl
        Inherits UserControl
    End Class
End Namespace

''' <summary>
''' The main window: a tab for each of the six screens.
''' </summary>
Public Class F_Main
    Inherits Form
    ''' <summary>
    ''' Friend so that the test helpers can reach the pages: Screen(Of T) finds a screen by the type
    ''' of its page's first control.
    ''' </summary>
    Friend ReadOnly TabControl1 As New TabControl With {.Dock = DockStyle.Fill, .RightToLeftLayout = True}

    Public Sub New()
        Text = "Tellara"
        RightToLeft = RightToLeft.Yes
        ClientSize = New Size(960, 740)
        AddScreen("المرحلة الابتدائية", New UserControl_Twzia_Eb)
        AddScreen("المرحلة المتوسطة", New UserControl_Twzia_M)
        AddScreen("المرحلة الثانوية", New UserControl_Twzia_th)
        AddScreen("حسب الصفوف والفصول", New UserControl_Twzia_sfof)
        AddScreen("كشوف الدرجات", New UserControl_kshF)
        AddScreen("نماذج التصحيح الآلي", New UserControl_TSHiH)
        Controls.Add(TabControl1)
    End Sub

    ''' <summary>
    ''' Each page holds only its screen, as Controls(0). The page scrolls when the screen is larger
    ''' than the window.
    ''' </summary>
    Private Sub AddScreen(ByVal title As String, ByVal screen As UserControl)
        Dim Page As New TabPage(title) With {.AutoScroll = True}
        Page.Controls.Add(screen)
        TabControl1.TabPages.Add(Page)
    End Sub
End Class

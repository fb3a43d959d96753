Namespace My.Resources
    ''' <summary>
    ''' The program's own resources, embedded from Resources/.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property magnifier_icon_icons_com_53660() As System.Drawing.Bitmap
            Get
                Return New System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("Tellara.magnifier_icon_icons_com_53660.png"))
            End Get
        End Property
    End Module
End Namespace

Namespace My.Resources

    ''' <summary>
    ''' The project's resources, embedded in the assembly.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        ''' <summary>
        ''' Background of the splash screen (a blank placeholder of 496x303).
        ''' </summary>
        Friend ReadOnly Property Schermata_iniziale() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(GetType(Resources).Assembly.GetManifestResourceStream("TALLENIA.Schermata_iniziale.png"))
            End Get
        End Property

    End Module

End Namespace

Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Replaces both designer placeholder texts with assembly metadata at load.
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  Assegna il testo dei vari controlli etichetta con le informazioni dell'assembly di runtime.

        ' I valori di AssemblyInfo devono essere inseriti tramite la finestra di dialogo proprietà di Progetto dal menu Progetto.

        ' Titolo applicazione
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' An empty Title falls back to the assembly name without extension, so the designer
            ' placeholder text never stays visible.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        ' Copyright del programma
        Copyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class

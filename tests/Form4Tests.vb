''' <summary>
''' The setup wizard.
''' </summary>
Public Class Form4Tests

    <Fact>
    Public Sub SetupWizardChoicesReachTheValues()
        Dim f As Form1 = Avvia()
        ' Button46 opens the setup wizard with RadioButton2, RadioButton5 and RadioButton8
        ' preselected; Button1 hides it and writes the chosen values into seven of Form1's labels.
        f.Button46.PerformClick()
        Dim w As Form4 = TALLENIA.My.MyProject.Forms.Form4
        Assert.True(w.RadioButton2.Checked AndAlso w.RadioButton5.Checked AndAlso w.RadioButton8.Checked)
        w.RadioButton3.Checked = True
        w.RadioButton4.Checked = True
        w.RadioButton7.Checked = True
        w.Button1.PerformClick()
        Assert.False(w.Visible)
        Assert.Equal({" 8", " 12", " 16", " 6", " 8", " 10", " 0"}, {f.Label1.Text, f.Label4.Text, f.Label6.Text, f.Label12.Text, f.Label10.Text, f.Label8.Text, f.Label14.Text})
    End Sub

End Class

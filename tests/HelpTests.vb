''' <summary>
''' Checks that Help opens one 740 by 650 guide window without a message, and that the guide file
''' carries its title.
''' </summary>
Public Class HelpTests
    Inherits FormDriver

    <Fact>
    Public Sub HelpOpensTheGuideWindow()
        Assert.Empty(Click(Form.Help_Button))
        Dim help As Help_Form = Application.OpenForms.OfType(Of Help_Form).Single()
        Assert.Equal(New Drawing.Size(740, 650), help.Size)
        Assert.Contains("Grid Current Calculator - User Guide", IO.File.ReadAllText(IO.Path.Combine(ProgramFolder, "User_Guide_Gridi.mht")))
    End Sub
End Class

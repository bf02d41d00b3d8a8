Imports System.Reflection

''' <summary>
''' Builds the main form the way program start does, using reflection on non-public members, then
''' shows it and pumps messages so its load code runs.
''' </summary>
Public Class StartTests
    Inherits FormDriver

    <Fact>
    Public Sub ProgramStartCreatesMainFormThatLoads()
        Form.Close()
        Dim app As New WindowsApplication1.My.MyApplication
        GetType(WindowsApplication1.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Form = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Form.Show()
        Application.DoEvents()
        ' The dd-MMM-yyyy format is eleven characters long.
        Assert.Equal(Format(Now, "dd-MMM-yyyy"), Left(Form.DL.Text, 11))
        Assert.Equal({"GENERAL DETAILS", "INPUT", "RESULTS"}, Form.GCTBC.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
    End Sub
End Class

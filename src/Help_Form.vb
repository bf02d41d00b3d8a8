''' <summary>
''' Shows the user guide file from the application's startup folder in a browser control, at one
''' fixed window size.
''' </summary>
Public Class Help_Form
    Private Sub Help_Form_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Setting both sizes here undoes any user resize.
        Me.Width = 740
        Me.Height = 650
    End Sub

    Private Sub Help_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path As String = Application.StartupPath + "\User_Guide_Gridi.mht"
        Me.WebBrowser1.Navigate(New Uri(path))
    End Sub
End Class

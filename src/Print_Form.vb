''' <summary>
''' Hosts the report viewer that the detailed print button fills; its load handler does nothing.
''' </summary>
Public Class Print_Form

    Private Sub Print_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Main_Form as a user would. The program reads Grid_Current_Data.mdb beside the program that
' runs it (here the test host), so each test puts its own empty copy there and removes it after.
' Message boxes are modal: a timer on the form's thread answers each one and keeps its text.
Public MustInherit Class FormDriver
    Implements IDisposable

    Protected Shared ReadOnly ProgramFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Protected Shared ReadOnly Database As String = IO.Path.Combine(Application.StartupPath, "Grid_Current_Data.mdb")
    Protected Form As Main_Form

    Protected Sub New()
        IO.File.Copy(IO.Path.Combine(ProgramFolder, "Grid_Current_Data.mdb"), Database, True)
        Form = OpenForm()
    End Sub

    Protected Shared Function OpenForm() As Main_Form
        Dim opened As New Main_Form
        opened.Show()
        Application.DoEvents()
        Return opened
    End Function

    ' Runs the action, answering the message boxes that it opens with the answers in turn (then
    ' OK); returns their texts.
    Protected Shared Function Answer(ByVal action As Action, ByVal ParamArray answers() As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible Then
                            texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                            box.DialogResult = If(texts.Count <= answers.Length, answers(texts.Count - 1), DialogResult.OK)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ' The texts of the message boxes that a click opens, each answered OK.
    Protected Shared Function Click(ByVal button As Control) As List(Of String)
        Return Answer(Sub() button.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(button, {EventArgs.Empty}))
    End Function

    ' Types a value into a grid cell and ends the edit, as a user does.
    Protected Shared Sub EditCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        grid.Rows(row).Cells(column).Value = value
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(False)
        grid.EndEdit()
    End Sub

    ' General details of a valid project of the given method (0 or 1).
    Protected Sub EnterDetails(ByVal id As String, ByVal method As Integer)
        Form.Prid.Text = id
        Form.Prdesc.Text = "Substation " & id
        Form.Methods.SelectedIndex = method
        Form.RgT.Text = "1"
        Form.FY.Text = "50"
        Form.SR.Text = "100"
    End Sub

    ' Method 1, one line: Ze = 2+1j, Zm = 0.5+0.5j, Ir = 1000+500j.
    Protected Sub EnterMethod1(ByVal id As String)
        EnterDetails(id, 0)
        Form.NLines.SelectedIndex = 0
        Dim values() As String = {"Line A", "2", "1", "0.5", "0.5", "1000", "500"}
        For column As Integer = 1 To 7
            Form.DGV.Rows(0).Cells(column).Value = values(column - 1)
        Next
    End Sub

    ' Method 2, one line of one phase conductor at (0, 10) and one earth wire at (0, 20): Rc = 0.5,
    ' GMR = 0.01, Ls = 300, Rt = 10, Ir = 1000+0j.
    Protected Sub EnterMethod2(ByVal id As String)
        EnterDetails(id, 1)
        Form.NLines.SelectedIndex = 0
        Dim values() As String = {"Line B", "1", "1", "0.5", "0.01", "300", "10", "1000", "0"}
        For column As Integer = 1 To 9
            Form.LDGV1.Rows(0).Cells(column).Value = values(column - 1)
        Next
        EditCell(Form.LDGV1, 0, 1, "Line B")
        EditCell(Form.LDGV2, 0, 3, "10")
        EditCell(Form.LDGV2, 1, 3, "20")
    End Sub

    ' One value read straight from the database file.
    Protected Shared Function Saved(ByVal sql As String) As Object
        Using connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Database), command As New Mono.Data.Sqlite.SqliteCommand(sql, connection)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each opened As Form In Application.OpenForms.Cast(Of Form).ToList()
            opened.Close()
        Next
        IO.File.Delete(Database)
    End Sub
End Class

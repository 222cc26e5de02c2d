''' <summary>
''' Runs OposSampleForm as Sub Main builds it, clicks its buttons and closes each message box a click
''' opens. It returns the lines a click adds to List1 and collects what the stand-ins print.
''' </summary>
Friend Class FormDriver
    Implements IDisposable

    Public ReadOnly Form As OposSampleForm = Program.CreateForm()
    Public ReadOnly Output As New IO.StringWriter()
    Private ReadOnly closer As New Timer With {.Interval = 50}
    Private ReadOnly console As IO.TextWriter = System.Console.Out

    Public Sub New()
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        System.Console.SetOut(Output)
        Form.Show()
    End Sub

    Public Function Click(ByVal button As Button) As List(Of String)
        Dim before As Integer = Form.List1.Items.Count
        closer.Start()
        button.PerformClick()
        closer.Stop()
        Dim added As New List(Of String)
        For i As Integer = before To Form.List1.Items.Count - 1
            added.Add(CStr(Form.List1.Items(i)))
        Next
        Return added
    End Function

    Public Shared Function Errors(ByVal log As List(Of String)) As List(Of String)
        Return log.FindAll(Function(l) l.StartsWith("ERROR"))
    End Function

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If open IsNot Form Then open.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.Console.SetOut(console)
        closer.Dispose()
        Form.Dispose()
    End Sub

End Class

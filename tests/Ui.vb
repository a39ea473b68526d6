''' <summary>
''' Drives Form1 as a user would: starts it beside the test's exe, where it keeps its folders, and
''' answers the dialogs that the program opens.
''' </summary>
Module Ui

    Function DataPath(ParamArray parts() As String) As String
        Return Path.Combine(Application.StartupPath, Path.Combine(parts))
    End Function

    Function Lines(ParamArray parts() As String) As String()
        Return File.ReadAllLines(DataPath(parts))
    End Function

    ' Each test starts from empty clienti, pratiche and report folders.
    Sub ClearData()
        For Each folder In {"clienti", "pratiche", "report"}
            If Directory.Exists(DataPath(folder)) Then Directory.Delete(DataPath(folder), True)
        Next
    End Sub

    ' Runs action and answers each modal dialog that it opens: the dialog's TextBox gets the next
    ' of typed, then OK is clicked. Returns the text of every dialog: caption and message.
    Function Answering(action As Action, ParamArray typed() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim answered = 0
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso handled.Add(f)).ToList()
                    ' Mono's message box paints its message from a private field.
                    seen.Add(dialog.Text & vbLf & String.Join(vbLf, dialog.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                        Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) fi.GetValue(dialog))))
                    Dim controls = All(dialog)
                    Dim box = controls.OfType(Of TextBox).FirstOrDefault()
                    If box IsNot Nothing Then box.Text = typed(answered) : answered += 1
                    controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    Private Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ' Shows a new Form1, answering OK to the notice of its Load; seen gets the dialogs' texts.
    Function Start(Optional ByRef seen As List(Of String) = Nothing) As Form1
        Dim form As New Form1()
        ' Mono's NotifyIcon(IContainer) leaves the form's container, so the form's Dispose misses
        ' it, and its finalizer would touch the closed display at exit.
        AddHandler form.Disposed, Sub() form.NotifyIcon1.Dispose()
        seen = Answering(AddressOf form.Show)
        Return form
    End Function

End Module

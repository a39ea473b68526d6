''' <summary>
''' Drives Form1 as a user would: starts it beside the test's exe, where it keeps its folders, and
''' answers the dialogs that the program opens.
''' </summary>
Module Ui

    Function DataPath(ParamArray parts() As String) As String
        Return Path.Combine(Application.StartupPath, Path.Combine(parts))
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
        Dim next_ = 0
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso Not handled.Contains(f)).ToList()
                    handled.Add(dialog)
                    ' Mono's message box paints its message from a private field.
                    seen.Add(dialog.Text & vbLf & String.Join(vbLf, dialog.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                        Where(Function(fi) fi.FieldType Is GetType(String)).Select(Function(fi) fi.GetValue(dialog))))
                    Dim controls = All(dialog)
                    Dim box = controls.OfType(Of TextBox).FirstOrDefault()
                    If box IsNot Nothing Then box.Text = typed(next_) : next_ += 1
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
        seen = Answering(AddressOf form.Show)
        Return form
    End Function

    ' A control of the form by its name, late bound.
    Function Ctl(form As Form, name As String) As Object
        Return form.Controls.Find(name, True)(0)
    End Function

    ' The items of a list of the form.
    Function Items(form As Form, name As String) As String()
        Return CType(Ctl(form, name), ComboBox).Items.Cast(Of String).ToArray()
    End Function

    ' Clicks an item of one of the form's menus, answering the dialogs it opens.
    Function Menu(form As Form, name As String, ParamArray typed() As String) As List(Of String)
        Dim item = form.MainMenuStrip.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.Cast(Of ToolStripItem)).First(Function(i) i.Name = name)
        Return Answering(AddressOf item.PerformClick, typed)
    End Function

    Function Lines(ParamArray parts() As String) As String()
        Return File.ReadAllLines(DataPath(parts))
    End Function

End Module

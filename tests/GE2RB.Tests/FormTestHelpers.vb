' Windows Forms keeps one message loop per thread and the programs read the current directory.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh copy of one program's shipped data (the test output's folder of that name) in a new
''' temporary folder, made the current directory as the program's start folder is.
''' </summary>
Friend Class WorkFolder
    Implements IDisposable

    ReadOnly home As String = Environment.CurrentDirectory
    ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "ge2rb-" & Guid.NewGuid().ToString("N"))

    Sub New(program As String)
        Dim source = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, program)
        For Each file In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            Dim target = Path.Combine(folder, file.Substring(source.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
        Environment.CurrentDirectory = folder
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Environment.CurrentDirectory = home
        Directory.Delete(folder, True)
    End Sub
End Class

''' <summary>
''' What a user does to a form, for the tests of both programs.
''' </summary>
Friend Module FormTestHelpers

    ''' <summary>
    ''' Runs action while a timer looks after every modal form (MsgBox, ShowDialog) that it opens:
    ''' onModal, if given, acts on the form, and then the form is closed. Forms already open (the
    ''' dialog an outer call is operating) are left alone. Returns each modal form's message (a
    ''' MsgBox's text, else the form's title) in the order they opened.
    ''' </summary>
    Function Modals(action As Action, Optional onModal As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim done As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open In Application.OpenForms.Cast(Of Form)().ToArray()
                    If open.Modal AndAlso done.Add(open) Then
                        Dim text = open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(If(text Is Nothing, open.Text, CStr(text.GetValue(open))))
                        If onModal IsNot Nothing Then onModal(open)
                        open.Close()
                    End If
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

    ''' <summary>
    ''' Chooses an offered item of a list, as a click in its drop-down does.
    ''' </summary>
    Sub Pick(list As ComboBox, item As String)
        Dim index = list.FindStringExact(item)
        Assert.True(index >= 0, list.Name & " does not offer " & item)
        list.SelectedIndex = index
    End Sub

    Function ItemsOf(list As ComboBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
    End Function

    ''' <summary>
    ''' Raises one of a control's own events (OnClick, OnKeyPress ...) as the user's input does.
    ''' </summary>
    Sub Raise(control As Control, method As String, e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub
End Module

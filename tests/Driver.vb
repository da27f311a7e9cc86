Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Opens frmLineCounter as the start does and drives it as a user would.</summary>
Friend Module Driver
    Function OpenForm() As frmLineCounter
        Dim form As New frmLineCounter()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Looks up a non-public instance method by name and invokes it. This lets the tests raise
    ''' protected On... handlers such as OnDragDrop and OnColumnClick without real mouse input.
    ''' </summary>
    Function CallHidden(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Drops files and folders onto the form, as a file manager's drag does.</summary>
    Sub Drop(ByVal form As frmLineCounter, ByVal ParamArray paths() As String)
        ' FileDrop with a string array is the clipboard format a file manager's drag carries, so
        ' the form reads the paths the same way.
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        ' Calling OnDragDrop directly raises the form's DragDrop event with both effects set to
        ' All. DragEnter is skipped, so only the drop handler's own checks decide what gets added.
        CallHidden(form, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
    End Sub

    ''' <summary>
    ''' Texts must match exactly, including the &amp; mnemonic markers. PerformClick raises the
    ''' ToolStrip item's Click, which the menu item turns into its Activate event.
    ''' </summary>
    Sub ClickMenu(ByVal form As frmLineCounter, ByVal menu As String, ByVal item As String)
        For Each top As ToolStripMenuItem In form.MenuBar1.Items
            If top.Text = menu Then
                For Each entry As ToolStripItem In top.DropDownItems
                    If entry.Text = item Then entry.PerformClick() : Return
                Next
            End If
        Next
        ' Throwing when no entry matches makes a renamed or missing menu entry fail the test
        ' instead of passing quietly.
        Throw New ArgumentException(menu & " > " & item & " not found")
    End Sub

    ''' <summary>Presses OK in the next modal dialog, as a user who accepts what it shows.</summary>
    Sub AcceptNextDialog()
        ' This must be called before the action that opens the dialog, because ShowDialog blocks
        ' the test. The Windows Forms timer ticks on the UI thread inside the dialog's modal loop,
        ' polling every 100 ms. It is disposed before the click so it fires only once, and the
        ' dialog must be an open Form with a Button as its AcceptButton.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If open.Modal Then
                                           timer.Dispose()
                                           CType(open.AcceptButton, Button).PerformClick()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Items are read late-bound through .Text, so one helper serves menu, toolbar and tab page
    ''' collections. Separators are skipped, so those inserted by BeginGroup don't shift the
    ''' expected lists.
    ''' </summary>
    Function Texts(ByVal items As IEnumerable) As String()
        Dim list As New List(Of String)
        For Each item As Object In items
            If Not TypeOf item Is ToolStripSeparator Then list.Add(item.Text)
        Next
        Return list.ToArray()
    End Function

    Function Column(ByVal list As ListView, ByVal index As Integer) As String()
        Dim values As New List(Of String)
        For Each item As ListViewItem In list.Items
            values.Add(item.SubItems(index).Text)
        Next
        Return values.ToArray()
    End Function

    Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>Writes a file whose lines are given with "|" between them.</summary>
    Function WriteFile(ByVal folder As String, ByVal name As String, ByVal lines As String) As String
        Dim file As String = Path.Combine(folder, name)
        ' "a||c" becomes three LF-separated lines with an empty middle one. A trailing "|" ends
        ' the file with a newline.
        IO.File.WriteAllText(file, lines.Replace("|", vbLf))
        Return file
    End Function

    Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As DateTime = DateTime.Now.AddSeconds(10)
        ' Pumps messages every 20 ms for up to ten seconds, so work posted back to the UI thread
        ' can finish. It returns silently on timeout, leaving the caller's assert to fail.
        Do Until condition() OrElse DateTime.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub
End Module

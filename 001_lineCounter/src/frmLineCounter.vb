' A Windows Forms window that gathers file paths into a list view and counts the lines in each.
' Drag-and-drop, the file dialog and the recursive folder walk all add rows through addNewFile,
' which starts each row with a count column of "0" and a share column of "%0". The count handler
' writes each file's line count into column 1 and sums them into totalCount. It then calls
' countPerc, which reads column 1 back and fills column 2 from that total. Selecting, removing,
' filtering and opening rows go through a Listmanage object that is bound to the same list view
' when the form loads.
Imports System.IO
Imports WelveRo
Imports WelveRo.Listmanage
Imports System.Threading

Public Class frmLineCounter

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		lvwColumnSorter = New colSorter()

		' The sorter is attached here, but it gets its column and order only in the Load handler,
		' which then sorts.
		lstFiles.ListViewItemSorter = lvwColumnSorter

	End Sub

#End Region

    Private lvwColumnSorter As colSorter
    '-------------------------------------------------------------------------------------------------
    Private fileListMan As New WelveRo.Listmanage()
    Private totalCount As Integer

    '-------------------------------------------------------------------------------------------------

    Private Sub frmLineCounter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Column 0 holds the file path, so the list starts sorted by path in ascending order.
        lvwColumnSorter.SortColumn = lstFiles.Columns.Item(0).Index
        lvwColumnSorter.Order = SortOrder.Ascending

        lstFiles.Sort()

        loadFileExtensions()

        ' Every select, remove, filter and open handler acts through fileListMan, so they all
        ' depend on this binding having run at load.
        Me.fileListMan.ListView = Me.lstFiles
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub frmLineCounter_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter
        ' Only a file-drop payload is accepted. With DragDropEffects.None the cursor shows no-drop
        ' and DragDrop is not raised for that drag.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub frmLineCounter_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            Dim i As Integer
            ' A dropped folder fails File.Exists in addNewFile and is skipped; only the folder
            ' menu walks into directories.
            myFiles = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For i = 0 To myFiles.Length - 1
                Me.addNewFile(myFiles(i))
            Next
        End If
    End Sub


    '-------------------------------------------------------------------------------------------------
    Private Sub mnuAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFiles.Activate
        If Me.dlgFiles.ShowDialog = DialogResult.OK Then
            Dim PathName As String
            For Each PathName In Me.dlgFiles.FileNames
                Me.addNewFile(PathName)
            Next
            ' This message is shown even when some chosen paths were skipped by addNewFile.
            Me.stsMain.Text = "Files Added !"
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub mnuCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click, mnuCount.Activate
        Dim anMyItem As ListViewItem
        Dim fLineCount As Integer
        Dim mspeed As Double
        Dim curTime As DateTime
        Dim difTime As TimeSpan

        ' The button stays disabled while the loop pumps messages with DoEvents, and the menu item,
        ' F5 and the toolbar leave here while it is, so nothing can start a second count. Both
        ' exits, the early return and the normal end, enable it again.
        If Not Me.btnCount.Enabled Then Exit Sub
        Me.btnCount.Enabled = False

        Me.tabMain.SelectedTab = Me.tabFiles

        If Me.lstFiles.Items.Count < 1 Then
            Me.stsMain.Text = "There is no file in the list for count !"
            Me.btnCount.Enabled = True
            Exit Sub
        End If

        Dim CountEmpty As Boolean
        Dim CountComments As Boolean

        CountEmpty = Me.chkCountEmpty.Checked
        CountComments = Me.chkComments.Checked
        ' The total is reset so that a second count does not add to the first; countPerc and the
        ' labels read it after the loop.
        Me.totalCount = 0
        ' The start time serves both the running speed and the elapsed time shown at the end.
        curTime = DateTime.Now

        ' Maximum equals the row count and each row calls PerformStep once, so the bar is full
        ' when the loop ends.
        Me.prgMain.Maximum = Me.lstFiles.Items.Count
        Me.prgMain.Value = 0
        Me.prgMain.Step = 1

        For Each anMyItem In Me.lstFiles.Items
            ' The checkbox is read for each row, and DoEvents lets the user change it mid-count,
            ' so the new setting then applies to the remaining files.
            If Me.chkFastMode.Checked Then
                fLineCount = WelveRo.FileUtilities.LineCount(anMyItem.Text)
            Else
                fLineCount = WelveRo.FileUtilities.CodeLineCount(anMyItem.Text, CountEmpty, CountComments, True, 0)
            End If
            ' A file with zero lines shows "0", is not coloured and adds nothing to the total,
            ' also when an earlier count gave it lines. It still advances the progress bar below.
            anMyItem.SubItems.Item(1).Text = fLineCount.ToString
            ' The colour is reset before the test so that a row's earlier highlight matches its
            ' new count.
            anMyItem.BackColor = Me.lstFiles.BackColor
            If fLineCount > 0 Then
                Me.totalCount = Me.totalCount + fLineCount
                anMyItem.BackColor = System.Drawing.Color.LightPink
                ' Messages are pumped only after a file with lines, so the window repaints during
                ' the count.
                Application.DoEvents()
                difTime = DateTime.Now.Subtract(curTime)
                ' The result is lines per millisecond rounded to two places; for example, 1200
                ' lines after 400 ms gives 3.
                mspeed = Math.Round(Me.totalCount / difTime.TotalMilliseconds, 2)
                Me.stsMain.Text = "Speed : " & mspeed.ToString & " s/l."
            End If
            Me.prgMain.PerformStep()

        Next
        ' countPerc must run after the loop, because each share is taken against the final
        ' totalCount.
        Me.countPerc()
        ' This is the average number of lines per file, rounded down; for example, 1000 lines over
        ' 3 files shows 333. The early return above keeps the divisor at one or more.
        Me.lblLP.Text = Math.Floor(Me.totalCount / Me.lstFiles.Items.Count).ToString

        Me.lblCount.Text = Me.totalCount.ToString
        Me.lblTotalFiles.Text = Me.lstFiles.Items.Count.ToString

        difTime = DateTime.Now.Subtract(curTime)
        ' mspeed keeps the last value set inside the loop and stays 0 if no file had lines.
        ' Minutes and Seconds are the parts of the time span, not its totals, and they are not
        ' padded, so 65 seconds shows as "1:5".
        Me.stsMain.Text = "Files : " & Me.totalCount.ToString & ", Speed : " & mspeed.ToString & ", Elapsed Time : " & CType(difTime.Minutes, String) & ":" & CType(difTime.Seconds, String)

        Me.btnCount.Enabled = True

    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub loadFileExtensions()
        ' These are the default extensions, separated by commas, which goToFilter splits on the
        ' comma.
        Me.txtFileExtensions.Text = ".asp,.js,.css,.cpp,.c,.j,.vb,.bas,.aspx"
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub mnuFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolder.Activate
        If Me.dlgFolder.ShowDialog() = DialogResult.OK Then
            Me.stsMain.Text = "Please wait while files loding..."

            Me.stsMain.Text = "Files loaded "
            ' recFiles writes a status line for each directory, so the count message after it
            ' replaces the last of those.
            Me.recFiles(Me.dlgFolder.SelectedPath)
            Me.stsMain.Text = Format(Me.lstFiles.Items.Count, "") & " files loaded !"
        End If


    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub recFiles(ByVal rootDirectory As String)
        '---------------------------------------------------------------------------------------------
        Me.stsMain.Text = rootDirectory & " is loading...."
        ' Pumping messages here lets the status text for each directory repaint during a long
        ' walk.
        Application.DoEvents()
        ' A directory's files are added before its subdirectories are visited, so the walk is
        ' depth-first with files first.
        For Each fName As String In Directory.GetFiles(rootDirectory)
            Me.addNewFile(fName)
        Next
        '---------------------------------------------------------------------------------------------
        For Each dir As String In Directory.GetDirectories(rootDirectory)
            ' Each subdirectory is walked by the same method, so the depth of the recursion
            ' follows the depth of the folder tree.
            Me.recFiles(dir)
        Next

    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub addNewFile(ByVal fileName As String)
        ' Missing paths and directories are ignored without a message. Paths already in the list
        ' are not checked, so a file added twice gets two rows and is counted twice.
        If Not File.Exists(fileName) Then
            Exit Sub
        End If

        Dim anItem As New ListViewItem(fileName)
        ' The initial "0" keeps column 1 a parseable integer, which countPerc converts with CType.
        anItem.SubItems.Add("0")
        anItem.SubItems.Add("%0")
        Me.lstFiles.Items.Add(anItem)
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub lstFiles_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstFiles.ColumnClick
        ' Determine if clicked column is already the column that is being sorted.
        If e.Column = Me.lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If Me.lvwColumnSorter.Order = SortOrder.Ascending Then
                Me.lvwColumnSorter.Order = SortOrder.Descending
            Else
                Me.lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to
            ' ascending.
            Me.lvwColumnSorter.SortColumn = e.Column
            Me.lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        Me.lstFiles.Sort()
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub mnuSelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelAll.Activate
        Me.fileListMan.SelectAll()
    End Sub
    '-------------------------------------------------------------------------------------------------
    '-------------------------------------------------------------------------------------------------
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Activate
        Me.Close()
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub mnuRemSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemSel.Activate
        Me.fileListMan.RemoveSelectedItems()
    End Sub


    Private Sub mnuRemAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemAll.Activate
        Me.fileListMan.RemoveAllItems()
    End Sub

    Private Sub mnuUnselAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUnselAll.Activate
        Me.fileListMan.RemoveAllSelections()
    End Sub

    Private Sub mnuReverseSel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReverseSel.Activate
        Me.fileListMan.ReverseSelection()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Activate, btnFilter.Click
        ' The thread only calls goToFilter, which passes the work straight back to the form's
        ' thread.
        Dim newThread As New System.Threading.Thread(AddressOf goToFilter)
        newThread.Start()
    End Sub
    Private Sub goToFilter()
        ' Filter starts this on a new thread, which hands it to the form's own thread, the only one
        ' that may touch the controls.
        If Me.InvokeRequired Then
            ' Invoke waits until the filter has finished on the form's thread before this call
            ' returns.
            Me.Invoke(New MethodInvoker(AddressOf goToFilter))
            Exit Sub
        End If
        Dim FArr() As String
        ' The pieces are split only on commas, so any spaces typed after a comma stay part of the
        ' next extension.
        FArr = Strings.Split(Me.txtFileExtensions.Text, ",")
        WelveRo.StringUtilities.FixExtension(FArr)
        Me.fileListMan.FilterByExtension(FArr)
        Me.stsMain.Text = "Filtered !, Files : " & CType(Me.lstFiles.Items.Count, String)
        Me.tabMain.SelectedTab = Me.tabFiles
    End Sub
    '-------------------------------------------------------------------------------------------------
    Private Sub countPerc()
        Dim anMyItem As ListViewItem
        Dim LineCount As Integer
        Dim Perc As Integer

        For Each anMyItem In Me.lstFiles.Items
            ' Column 1 holds the number the count loop wrote for this row, so the conversion works
            ' on each row.
            LineCount = CType(anMyItem.SubItems.Item(1).Text, Integer)
            Perc = WelveRo.MathUtilities.getPerc(Me.totalCount, LineCount, 100)
            ' The share column keeps the "%" prefix that addNewFile gives it.
            anMyItem.SubItems.Item(2).Text = "%" & Perc.ToString
        Next

    End Sub

    Private Sub mnuOpenSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSelected.Activate
        Me.fileListMan.OpenSelectedItemsInShell()
    End Sub

    Private Sub chkFastMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFastMode.CheckedChanged
        ' Fast mode calls LineCount, which is given neither option, so both checkboxes are
        ' disabled while it is on.
        Me.chkComments.Enabled = Not Me.chkFastMode.Checked
        Me.chkCountEmpty.Enabled = Not Me.chkFastMode.Checked
    End Sub

End Class

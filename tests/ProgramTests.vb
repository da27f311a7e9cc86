Imports System.IO

''' <summary>What the program does, through frmLineCounter as the start creates it.</summary>
Public Class ProgramTests
    ''' <summary>
    ''' xUnit makes a new instance per test, so each test writes its files into its own empty
    ''' folder.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder()

    <Fact>
    Public Sub StartOpensTheWindowWithMenusToolbarTabsAndStatus()
        Using form = OpenForm()
            Assert.True(form.Visible)
            ' Menu texts keep their & markers, and both menu and toolbar lists exclude separators.
            Assert.Equal({"&File", "&List"}, Texts(form.MenuBar1.Items))
            Assert.Equal({"Start Count", "Add File(s)", "Add Project"}, Texts(form.ToolBar1.Items))
            Assert.Equal({"Files - Project", "Options", "About"}, Texts(form.tabMain.TabPages))
            Assert.True(form.btnCount.Visible)
            Assert.StartsWith("Drag and Drop Files", form.stsMain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFilesAreAddedAndADroppedFolderIsNot()
        Dim file = WriteFile(folder, "a.vb", "x")
        Using form = OpenForm()
            ' Only the file becomes a row, showing 0 lines and a "%0" share until a count runs.
            Drop(form, file, folder)
            Assert.Equal({file}, Column(form.lstFiles, 0))
            Assert.Equal({"0"}, Column(form.lstFiles, 1))
            Assert.Equal({"%0"}, Column(form.lstFiles, 2))
        End Using
    End Sub

    <Fact>
    Public Sub AddFilesAddsEachFileChosenInTheDialog()
        Dim files = {WriteFile(folder, "a.vb", "x"), WriteFile(folder, "b.c", "y")}
        Using form = OpenForm()
            form.dlgFiles.InitialDirectory = folder
            ' Quoted names separated by spaces are the multi-select form of FileName.
            ' AcceptNextDialog is armed first because the menu click blocks in ShowDialog; both
            ' files are added in dialog order.
            form.dlgFiles.FileName = """a.vb"" ""b.c"""
            AcceptNextDialog()
            ClickMenu(form, "&File", "&Add File(s)")
            Assert.Equal(files, Column(form.lstFiles, 0))
            Assert.Equal("Files Added !", form.stsMain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AddProjectAddsEveryFileOfTheFolderAndItsSubfolders()
        WriteFile(folder, "a.vb", "x")
        WriteFile(Directory.CreateDirectory(Path.Combine(folder, "sub", "deeper")).FullName, "c.txt", "z")
        WriteFile(Path.Combine(folder, "sub"), "b.c", "y")
        Using form = OpenForm()
            form.dlgFolder.SelectedPath = folder
            AcceptNextDialog()
            ClickMenu(form, "&File", "&Add Project (Folder + Subfolders + Files)")
            Assert.Contains(Path.Combine(folder, "sub", "deeper", "c.txt"), Column(form.lstFiles, 0))
            ' All three files count, including c.txt two folders down.
            Assert.Equal("3 files loaded !", form.stsMain.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartCountShowsLinesSharesTotalsAndTheFlooredAverage()
        Using form = OpenForm()
            ' In fast mode every line counts, the empty middle line of "1||3" included, so the
            ' counts are 5, 3, 2 and 0, totalling 10. The shares are 5/10 = 50%, 30% and 20%. The
            ' average 10 / 4 = 2.5 shows as 2.
            Drop(form, WriteFile(folder, "a.vb", "1|2|3|4|5"), WriteFile(folder, "b.vb", "1||3"),
                 WriteFile(folder, "c.vb", "1|2"), WriteFile(folder, "d.vb", ""))
            ClickMenu(form, "&File", "Start &Count")
            Assert.Equal({"5", "3", "2", "0"}, Column(form.lstFiles, 1))
            Assert.Equal({"%50", "%30", "%20", "%0"}, Column(form.lstFiles, 2))
            Assert.Equal(Drawing.Color.LightPink, form.lstFiles.Items(2).BackColor)
            Assert.NotEqual(Drawing.Color.LightPink, form.lstFiles.Items(3).BackColor)
            Assert.Equal("10", form.lblCount.Text)
            Assert.Equal("4", form.lblTotalFiles.Text)
            Assert.Equal("2", form.lblLP.Text)
            Assert.StartsWith("Files : 10, Speed : ", form.stsMain.Text)
            Assert.True(form.btnCount.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartCountWithoutFastModeCountsByTheOptions()
        ' With fast mode off and both options unchecked only "Dim a" counts. Counting comments and
        ' empty lines as well gives all 4.
        Dim file = WriteFile(folder, "a.vb", "Dim a||' note|REM note")
        Using form = OpenForm()
            Drop(form, file)
            form.chkFastMode.Checked = False
            form.btnCount.PerformClick()
            Assert.Equal("1", form.lblCount.Text)
            form.chkComments.Checked = True
            form.chkCountEmpty.Checked = True
            form.btnCount.PerformClick()
            Assert.Equal("4", form.lblCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub StartCountOnAnEmptyListOrOnlyEmptyFiles()
        Using form = OpenForm()
            ' Counting an empty list from the Options tab reports the message, returns to the
            ' Files tab and leaves the button enabled. An empty file then gives "%0" and 0 rather
            ' than a division failure.
            form.tabMain.SelectedTab = form.TabPage2
            form.ToolBar1.Items(0).PerformClick()
            Assert.Equal("There is no file in the list for count !", form.stsMain.Text)
            Assert.Same(form.tabFiles, form.tabMain.SelectedTab)
            Assert.True(form.btnCount.Enabled)
            Drop(form, WriteFile(folder, "empty.vb", ""))
            form.btnCount.PerformClick()
            Assert.Equal({"%0"}, Column(form.lstFiles, 2))
            Assert.Equal("0", form.lblCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FastModeDisablesTheCountOptions()
        Using form = OpenForm()
            ' Fast mode is on at start, which disables both count options until it is unchecked.
            Assert.False(form.chkComments.Enabled Or form.chkCountEmpty.Enabled)
            form.chkFastMode.Checked = False
            Assert.True(form.chkComments.Enabled And form.chkCountEmpty.Enabled)
            form.chkFastMode.Checked = True
            Assert.False(form.chkComments.Enabled Or form.chkCountEmpty.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub FilterKeepsOnlyTheFilesOfTheListedExtensions()
        Using form = OpenForm()
            For Each name In {"a.vb", "b.txt", "c.html", "d.c", "e.cpp", "f.md", "g.JS"}
                Drop(form, WriteFile(folder, name, "x"))
            Next
            form.tabMain.SelectedTab = form.TabPage2
            ' A trailing comma adds an empty entry, which the filter tolerates.
            form.txtFileExtensions.Text &= ","
            Dim threads As New List(Of Integer)
            ' Every status update is recorded with its thread. The single id asserted later shows
            ' all updates reach the test's UI thread, and WaitFor pumps messages until "Filtered"
            ' appears.
            AddHandler form.stsMain.TextChanged, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
            form.btnFilter.PerformClick()
            WaitFor(Function() form.stsMain.Text.StartsWith("Filtered"))
            Assert.Equal({Threading.Thread.CurrentThread.ManagedThreadId}, threads)
            Assert.Equal("Filtered !, Files : 4", form.stsMain.Text)
            ' The default list keeps vb, c, cpp and "JS" in any case, and drops txt, html and md.
            Assert.Equal({"a.vb", "d.c", "e.cpp", "g.JS"}, Array.ConvertAll(Column(form.lstFiles, 0), AddressOf Path.GetFileName))
        End Using
    End Sub

    <Fact>
    Public Sub ListMenuRemovesSelectsUnselectsAndReverses()
        Using form = OpenForm()
            Drop(form, WriteFile(folder, "a.vb", "x"), WriteFile(folder, "b.vb", "x"), WriteFile(folder, "c.vb", "x"))
            Dim items = form.lstFiles.Items
            ClickMenu(form, "&List", "&Select All")
            Assert.Equal(3, form.lstFiles.SelectedItems.Count)
            ClickMenu(form, "&List", "&UnSelect All")
            Assert.Equal(0, form.lstFiles.SelectedItems.Count)
            items(0).Selected = True
            ClickMenu(form, "&List", "R&everse Selection")
            Assert.Equal({False, True, True}, {items(0).Selected, items(1).Selected, items(2).Selected})
            ClickMenu(form, "&List", "&Remove Selected Item(s)")
            Assert.Equal({Path.Combine(folder, "a.vb")}, Column(form.lstFiles, 0))
            ClickMenu(form, "&List", "Remove &All Item(s)")
            Assert.Equal(0, items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub OpenSelectedFilesHandsThemToTheShell()
        Dim mark = Path.Combine(folder, "mark")
        ' The script writes a mark file when run. chmod makes it executable, and WaitFor allows
        ' for the shell starting it asynchronously.
        Dim script = WriteFile(folder, "run.sh", "#!/bin/sh|echo ran > '" & mark & "'|")
        Process.Start("chmod", "+x " & script).WaitForExit()
        Using form = OpenForm()
            Drop(form, script)
            form.lstFiles.Items(0).Selected = True
            ClickMenu(form, "&List", "&Open Selected File(s)")
            WaitFor(Function() IO.File.Exists(mark))
            Assert.True(IO.File.Exists(mark))
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAColumnHeaderSortsAndClickingItAgainReverses()
        Using form = OpenForm()
            Drop(form, WriteFile(folder, "a.vb", "1|2"), WriteFile(folder, "b.vb", "1"), WriteFile(folder, "c.vb", "1|2|3"))
            form.btnCount.PerformClick()
            ' OnColumnClick raises ColumnClick on the ListView. The counts 2, 1, 3 sort ascending
            ' on the first click and reverse on the second.
            CallHidden(form.lstFiles, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal({"1", "2", "3"}, Column(form.lstFiles, 1))
            CallHidden(form.lstFiles, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal({"3", "2", "1"}, Column(form.lstFiles, 1))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        ' No Using block is needed, since closing a non-modal form through Exit disposes it.
        Dim form = OpenForm()
        ClickMenu(form, "&File", "E&xit")
        Assert.True(form.IsDisposed)
    End Sub
End Class

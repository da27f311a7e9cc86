Imports WelveRo

''' <summary>WelveRo's public calls, made as another program makes them.</summary>
Public Class LibraryTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh window and the
    ''' same three rows. Listmanage is bound to the list before its columns and rows exist.
    ''' </summary>
    Private ReadOnly window As New Form()
    Private ReadOnly list As New ListView()
    Private ReadOnly manager As New Listmanage(list)

    Public Sub New()
        window.Controls.Add(list)
        window.Show()
        list.Columns.Add("Name")
        list.Columns.Add("Value")
        ' Each row is split on the comma into the item text and one subitem, e.g. "a.vb" and "1".
        For Each row In {"a.vb,1", "b.txt,2", "c.c,3"}
            list.Items.Add(New ListViewItem(row.Split(","c)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    Private Function Selected() As Boolean()
        Return {list.Items(0).Selected, list.Items(1).Selected, list.Items(2).Selected}
    End Function

    <Fact>
    Public Sub ListmanageSelectsReversesFiltersAndRemoves()
        manager.SelectAll()
        Assert.Equal({True, True, True}, Selected())
        manager.RemoveAllSelections()
        Assert.Equal({False, False, False}, Selected())
        list.Items(0).Selected = True
        ' With only row 0 selected the call returns 3 and flips all three rows' selection.
        Assert.Equal(3, manager.ReverseSelection())
        Assert.Equal({False, True, True}, Selected())
        ' Returns the number removed, 2 (b.txt and c.c), leaving only a.vb.
        Assert.Equal(2, manager.RemoveSelectedItems())
        Assert.Equal({"a.vb"}, Column(list, 0))
        list.Items.Add("d.txt")
        list.Items.Add("e.C")
        ' Extensions are matched without regard to case, so "e.C" stays for "c" while d.txt is
        ' dropped.
        manager.FilterByExtension({"vb", "c"})
        Assert.Equal({"a.vb", "e.C"}, Column(list, 0))
        manager.RemoveAllItems()
        Assert.Equal(0, list.Items.Count)
    End Sub

    <Fact>
    Public Sub RemoveSelectedAndReverseSelectionDoNothingWithNothingSelected()
        ' With nothing selected ReverseSelection returns 0 and selects nothing, unlike the 3 it
        ' returns when one row is selected.
        Assert.Equal(0, manager.ReverseSelection())
        Assert.Equal(0, manager.RemoveSelectedItems())
        Assert.Equal({False, False, False}, Selected())
        Assert.Equal(3, list.Items.Count)
    End Sub

    <Fact>
    Public Sub ListmanageChecksReversesAndRemovesChecked()
        ' Checked and CheckedItems only work with CheckBoxes on. After checking row 1, reversing
        ' leaves rows 0 and 2 checked, so two are removed and b.txt remains.
        list.CheckBoxes = True
        manager.CheckAll()
        Assert.Equal(3, list.CheckedItems.Count)
        manager.RemoveAllChecks()
        Assert.Equal(0, list.CheckedItems.Count)
        list.Items(1).Checked = True
        Assert.Equal(3, manager.ReverseChecks())
        Assert.Equal(2, manager.RemoveCheckedItems())
        Assert.Equal({"b.txt"}, Column(list, 0))
    End Sub

    <Fact>
    Public Sub GetSelectedRowsJoinsTheSelectedRowsAndIsNothingWithoutASelection()
        ' Gives Nothing with no selection. Otherwise each selected row's cells are joined with
        ' commas and followed by vbNewLine, in list order, while GetRow uses the separator it is
        ' given.
        Assert.Null(manager.GetSelectedRows())
        list.Items(0).Selected = True
        list.Items(2).Selected = True
        Assert.Equal("a.vb,1" & vbNewLine & "c.c,3" & vbNewLine, manager.GetSelectedRows())
        Assert.Equal("b.txt;2", manager.GetRow(list.Items(1), ";"))
    End Sub

    <Fact>
    Public Sub AddRandomItemsAndColorize()
        list.Items.Clear()
        ' Adds between 2 and 22 rows. Integer rows hold 0–2000 and 0–10000, string rows hold ten
        ' capitals and seven lowercase letters, digits or hyphens.
        manager.AddRandomIntegerItems()
        Assert.InRange(list.Items.Count, 2, 22)
        Assert.All(Column(list, 0), Sub(text) Assert.InRange(CInt(text), 0, 2000))
        Assert.All(Column(list, 1), Sub(text) Assert.InRange(CInt(text), 0, 10000))
        list.Items.Clear()
        manager.AddRandomStringItems()
        Assert.InRange(list.Items.Count, 2, 22)
        Assert.All(Column(list, 0), Sub(text) Assert.Matches("^[A-Z]{10}$", text))
        Assert.All(Column(list, 1), Sub(text) Assert.Matches("^[a-z0-9-]{7}$", text))
        ' The first row takes the second color (Blue) and the second row the first (Red).
        manager.colorize(Drawing.Color.Red, Drawing.Color.Blue)
        Assert.Equal({Drawing.Color.Blue, Drawing.Color.Red}, {list.Items(0).BackColor, list.Items(1).BackColor})
    End Sub

    <Fact>
    Public Sub ColSorterSortsAscendingDescendingOrNotAtAll()
        ' Before Order is set, Compare returns 0. Sorting column 1 values "b", "C", "a" ascending
        ' gives a, b, C, so the comparison ignores case; descending reverses that to C, b, a.
        Dim sorter As New EXTERNALClasses.colSorter()
        Dim items = {New ListViewItem({"x", "b"}), New ListViewItem({"y", "C"}), New ListViewItem({"z", "a"})}
        sorter.SortColumn = 1
        Assert.Equal(0, sorter.Compare(items(0), items(1)))
        sorter.Order = SortOrder.Ascending
        Array.Sort(items, sorter)
        Assert.Equal({"z", "x", "y"}, Array.ConvertAll(items, Function(item) item.Text))
        sorter.Order = SortOrder.Descending
        Array.Sort(items, sorter)
        Assert.Equal({"y", "x", "z"}, Array.ConvertAll(items, Function(item) item.Text))
    End Sub

    <Fact>
    Public Sub LineCountCountsEveryLineAndCheckLineCommentsSkipsEmptyLines()
        Dim folder = NewFolder()
        ' "a||c" counts three lines, the empty one included. CheckLineComments ignores leading
        ' spaces, and is false for an empty line or an empty marker list.
        Assert.Equal(3, FileUtilities.LineCount(WriteFile(folder, "a.txt", "a||c")))
        Assert.True(FileUtilities.CheckLineComments("  ' x", {"'", "REM"}))
        Assert.False(FileUtilities.CheckLineComments("", {"'"}))
        Assert.False(FileUtilities.CheckLineComments("' x", {}))
    End Sub

    <Theory>
    <InlineData("a.VB", "Dim a|' note|REM note||  ' indented", False, False, 1)>
    <InlineData("a.vb", "Dim a|' note|REM note||  ' indented", True, False, 2)>
    <InlineData("a.vb", "Dim a|' note|REM note||  ' indented", False, True, 4)>
    <InlineData("a.vb", "Dim a|' note|REM note||  ' indented", True, True, 5)>
    <InlineData("a.c", "int a;|// c|/* start|inside|end */|/* one */|x = 1; /* tail */|", False, False, 2)>
    <InlineData("a.c", "int a;|// c|/* start|inside|end */|/* one */|x = 1; /* tail */|", True, True, 7)>
    <InlineData("a.html", "<p>|<!-- a|b -->|<!-- c -->|", False, False, 2)>
    <InlineData("a.asm", "mov a|; note|", False, False, 1)>
    <InlineData("a.txt", "a|' b|", False, False, 2)>
    Public Sub CodeLineCountFollowsTheCommentRulesOfEachFileType(ByVal name As String, ByVal lines As String, ByVal countEmpty As Boolean, ByVal countComments As Boolean, ByVal expected As Integer)
        Assert.Equal(expected, FileUtilities.CodeLineCount(WriteFile(NewFolder(), name, lines), countEmpty, countComments))
    End Sub

    <Fact>
    Public Sub CodeLineCountOfAMissingFileIsZero()
        ' A missing file yields 0 rather than an exception, with the count flags left at their
        ' defaults.
        Assert.Equal(0, FileUtilities.CodeLineCount(IO.Path.Combine(NewFolder(), "none.vb")))
    End Sub

    <Fact>
    Public Sub RandomStringTakesItsLengthAndPattern()
        ' Without a pattern, characters come from the capitals in the regex; with one, only from
        ' the given characters.
        Assert.Matches("^[ABCDEFGHIJKLMONPRSTUVWYZX]{8}$", StringUtilities.RandomString(8))
        Assert.Matches("^[ab]{30}$", StringUtilities.RandomString(30, "ab"))
    End Sub

    <Fact>
    Public Sub FixExtensionDropsTheDotAndLowersTheCase()
        ' The string is changed in place: the leading dot is dropped and the text lowered. The
        ' array form also trims spaces, so " .CPP " becomes "cpp", "" stays empty and a name
        ' without a dot is kept as is.
        Dim extension = ".TXT"
        StringUtilities.FixExtension(extension)
        Assert.Equal("txt", extension)
        extension = "x"
        StringUtilities.FixExtension(extension)
        Assert.Equal("x", extension)
        Dim extensions = {".vb", " .CPP ", ""}
        StringUtilities.FixExtension(extensions)
        Assert.Equal({"vb", "cpp", ""}, extensions)
    End Sub

    <Fact>
    Public Sub GetPercRoundsTheShare()
        ' The share is part × 100 / total, rounded: 3 of 8 is 37.5, giving 38; 1 of 3 gives 33; 2
        ' of 3 gives 67. A zero total gives 0, not a division error.
        Assert.Equal(38, MathUtilities.getPerc(8, 3))
        Assert.Equal(33, MathUtilities.getPerc(3, 1))
        Assert.Equal(67, MathUtilities.getPerc(3, 2))
        Assert.Equal(0, MathUtilities.getPerc(0, 0))
    End Sub

    <Fact>
    Public Sub MD5GivesTheHashBytesAsOneCharacterEach()
        Dim hash = "900150983cd24fb0d6963f7d28e17f72"
        Dim bytes(15) As Byte
        ' The 32 hex digits become the 16 digest bytes. iso-8859-1 maps each byte to the character
        ' of the same code, which is the one-character-per-byte form MD5 returns.
        For i = 0 To 15
            bytes(i) = Convert.ToByte(hash.Substring(i * 2, 2), 16)
        Next
        Assert.Equal(Text.Encoding.GetEncoding("iso-8859-1").GetString(bytes), CryptoUtilities.MD5("abc"))
        ' Differing results show a non-ASCII character is hashed as itself, not replaced by "?".
        Assert.NotEqual(CryptoUtilities.MD5("?"), CryptoUtilities.MD5(ChrW(233)))
    End Sub
End Class

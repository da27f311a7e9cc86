''' <summary>
''' Wraps one ListView. Every member goes through the ListView property, so it must be set before
''' any call.
''' </summary>
Public Class Listmanage
	Private InListView As ListView
	Public Sub New()
	End Sub
	Public Sub New(ByVal ListView As ListView)
		Me.InListView = ListView
	End Sub

	Public Property ListView() As ListView
		Get
			Return InListView
		End Get
		Set(ByVal value As ListView)
			InListView = value
		End Set
	End Property
	'''<summary>
	' removes all items
	' </summary>
	Public Sub RemoveAllItems()
		' removes all items
		ListView.Items.Clear()

	End Sub
	''' <summary>
	''' removes selected items
	''' </summary>
	''' <returns>number of items removed</returns>
	Public Function RemoveSelectedItems() As Integer
		' check if items are selected
		If CheckSelect() = True Then Return 0
		' This is reached only when at least one item is selected, because CheckSelect returns
		' True for none.
		Dim itm As ListViewItem
		'remove items
		For Each itm In ListView.SelectedItems
			itm.Remove()
			RemoveSelectedItems += 1
		Next
	End Function
	''' <summary>
	''' reverts the selection of a listviewitems
	''' </summary>
	''' <returns>number of items changed</returns>
	Public Function ReverseSelection() As Integer
		' check if items are selected
		If CheckSelect() = True Then Return 0
		' This runs only when something is selected. Every item is flipped, so the count equals
		' Items.Count.
		Dim itm As ListViewItem
		' reverse selection
		For Each itm In ListView.Items
			itm.Selected = Not itm.Selected
			ReverseSelection += 1
		Next
	End Function
	''' <summary>
	''' selects all items
	''' </summary>
	Public Sub SelectAll()
		ManageSelection(True)
	End Sub
	Public Sub RemoveAllSelections()
		ManageSelection(False)
	End Sub
	''' <summary>
	''' selects or unselects all items
	''' </summary>
	Private Sub ManageSelection(ByVal selected As Boolean)
		Dim itm As ListViewItem
		' set selection
		For Each itm In ListView.Items
			' The parameter is the new Selected value: True selects and False clears.
			itm.Selected = selected
		Next
	End Sub
	''' <summary>
	''' removes checked items
	''' </summary>
	''' <returns>number of items removed</returns>
	Public Function RemoveCheckedItems() As Integer
		Dim itm As ListViewItem
		'remove items
		For Each itm In ListView.CheckedItems
			itm.Remove()
			RemoveCheckedItems += 1
		Next
	End Function
	''' <summary>
	''' reverts the checks of a listviewitems
	''' </summary>
	''' <returns>number of items changed</returns>
	Public Function ReverseChecks() As Integer
		Dim itm As ListViewItem
		' reverse checks
		For Each itm In ListView.Items
			itm.Checked = Not itm.Checked
			ReverseChecks += 1
		Next
	End Function
	''' <summary>
	''' check all items
	''' </summary>
	Public Sub CheckAll()
		ManageChecks(True)
	End Sub

	Public Sub RemoveAllChecks()
		ManageChecks(False)
	End Sub
	''' <summary>
	' gets all the selected items in a string
	' </summary>
	' <param name="lineSplitter">the thing that makes a difference for lines</param>
	' <returns>the string of the rows</returns>
	Public Function GetSelectedRows(Optional ByVal lineSplitter As String = vbNewLine) As String
		' we return nothing since there are no selected items
		If CheckSelect() Then Return Nothing

		' Returns Nothing, not an empty string, when nothing is selected. Otherwise every row ends
		' with lineSplitter, the last one included.
		Dim itm As ListViewItem
		Dim sb As New System.Text.StringBuilder
		' create a line by line
		For Each itm In ListView.SelectedItems
			sb.Append(GetRow(itm) + lineSplitter)
		Next
		Return sb.ToString
	End Function
	''' <summary>
	' copies selected rows in clipboard
	' </summary>
	' <param name="lineSplitter">splits lines</param>
	Private Sub CopySelectedRows(Optional ByVal lineSplitter As String = vbNewLine)
		' Clipboard calls must run on an STA thread, as Windows Forms requires.
		Clipboard.SetDataObject(GetSelectedRows(lineSplitter))
	End Sub
	''' <summary>
	' check if unselected
	' </summary>
	Public Function CheckSelect() As Boolean
		' True means nothing is selected. Otherwise the function falls through and returns the
		' default False.
		If ListView.SelectedItems.Count < 1 Then
			Return True
		End If
	End Function
	''' <summary>
	''' gets a row as a string
	''' </summary>
	''' <param name="item">item to check</param>
	''' <param name="splitter">the sign to separate 2 columns</param>
	''' <returns>a string with separator</returns>
	Public Function GetRow(ByVal item As ListViewItem, Optional ByVal splitter As String = ",") As String
		' Every item needs at least as many subitems as the list has columns. With 3 columns the
		' row is "a,b,c", with no trailing splitter, and with no columns it is empty.
		Dim columns As Integer = ListView.Columns.Count - 1
		Dim i As Integer
		Dim sb As New System.Text.StringBuilder
		For i = 0 To columns
			sb.Append(item.SubItems(i).Text)
			If i < columns Then
				sb.Append(splitter)
			End If
		Next
		Return sb.ToString

	End Function


	''' <summary>
	''' unchecks, or checks all item
	''' </summary>
	''' <param name="checked">if check ir remove check</param>
	Private Sub ManageChecks(ByVal checked As Boolean)
		Dim itm As ListViewItem
		' set checks
		For Each itm In ListView.Items
			' True checks every item and False unchecks it.
			itm.Checked = checked
		Next
	End Sub
	''' <summary>
	''' universal extensions filter
	''' </summary>
	''' <param name="extensions">list of extension allowed</param>
	Public Sub FilterByExtension(ByVal extensions() As String)
		Dim extension As String
		Dim itm As ListViewItem
		' for each listview item
		For Each itm In New ArrayList(ListView.Items)
			' The file name comes from the first column and its extension is reduced to lowercase
			' without the dot, so allowed entries must look like "txt".
			extension = IO.Path.GetExtension(itm.SubItems(0).Text)
			StringUtilities.FixExtension(extension)

			If CheckInArr(extension, extensions) = False Then
				itm.Remove()

			End If

		Next
	End Sub

	' test if binary search catches the extension
	Private Function CheckInArr(ByVal text As String, ByVal checkArr() As String) As Boolean
		' just look for extension in a
		System.Array.Sort(checkArr)
		' The Sort above reorders the caller's array in place. BinarySearch relies on that order
		' and returns a negative value when the text is not found.
		Return System.Array.BinarySearch(checkArr, text) > -1
	End Function
	''' <summary>
	''' adds a random integer itemset in a listview with subitems
	''' </summary>
	''' <remarks>
	''' 	Usage example:
	''' 		ListView1.AddRandomIntegerItems()
	''' </remarks>
	Public Sub AddRandomIntegerItems(Optional ByVal itemValueFixed As Boolean = False, Optional ByVal maxItemValue As Integer = 20)
		Dim i, num As Integer
		Dim objItem As ListViewItem
		' Rnd() * maxItemValue rounds to 0..maxItemValue, so numItems is 1 to 21 for the default.
		' The loop runs 0 To numItems, which adds 2 to 22 items.
		Dim numItems As Integer = CInt(Rnd() * maxItemValue) + 1

		' if random number of items
		For i = 0 To numItems
			' random if no value was assigned
			num = (Rnd() * 2000)

			' The first column is 0 to 2000 and the second 0 to 10000, each rounded from Rnd().
			objItem = New ListViewItem(num.ToString)
			num = (Rnd() * 10000)
			objItem.SubItems.Add(num.ToString)
			' list has something from
			ListView.Items.Add(objItem)
		Next
	End Sub
	''' <summary>
	''' adds a random string itemset in a listview with subitems
	''' </summary>
	''' <remarks>
	''' 	Usage example:
	'''		ListView1.AddRandomStringItems()
	''' </remarks>
	Public Sub AddRandomStringItems(Optional ByVal itemValueFixed As Boolean = False, Optional ByVal maxItemValue As Integer = 20)
		Dim i As Integer
		Dim objItem As ListViewItem
		' Same range as above: the loop adds numItems + 1 items.
		Dim numItems As Integer = CInt(Rnd() * maxItemValue) + 1

		' if random number of items
		For i = 0 To numItems
			Randomize()
			objItem = New ListViewItem(RandomString(10))
			' The second column uses only lowercase letters, digits and the hyphen.
			objItem.SubItems.Add(RandomString(7, "abcdefghijklmnoprstvwyzx1234567890-"))
			' list has something from
			ListView.Items.Add(objItem)
		Next
	End Sub
	''' <summary>
	''' opens selected items in shell
	''' </summary>
	''' <param name="column">column to check first</param>
	''' <param name="messageCount">if number of files is bigger ask</param>
	''' <param name="largeMessage">the message to throw if dealing with a large number of files</param>
	Public Sub OpenSelectedItemsInShell(Optional ByVal column As Integer = 0, _
										Optional ByVal messageCount As Integer = 5, _
										Optional ByVal largeMessage As String = "Are you sure to execute so many files ?")
		Dim itm As ListViewItem

		' The prompt appears only when more than messageCount items are selected, and a
		' messageCount of 0 or less never asks. Answering No opens nothing.
		If messageCount > 0 AndAlso _
		 (ListView.SelectedItems.Count > messageCount AndAlso _
		   (MessageBox.Show(largeMessage, "", MessageBoxButtons.YesNo, _
		     MessageBoxIcon.Question) = Windows.Forms.DialogResult.No)) Then
			Exit Sub
		End If

		For Each itm In ListView.SelectedItems
			Try
				' Each selected item's text in that column is passed to the shell, and a failure
				' on one item still lets the rest open.
				Diagnostics.Process.Start(itm.SubItems(column).Text.Trim)
			Catch ex As Exception

			End Try
		Next

	End Sub
	''' <summary>
	''' class selectors in  a listview (see example)
	''' </summary>
	''' <param name="color1">color for step 1</param>
	''' <param name="color2">color for step 2</param>
	''' <param name="modStep">the mod checker step</param>
	''' <remarks>
	''' Example Usage: 
	'''     colorize(ColorTranslator.FromHtml("#77D642"), _
	'''              ColorTranslator.FromHtml("#B1FF9D"))
	''' </remarks>
	Public Sub colorize(ByVal color1 As System.Drawing.Color, _
						 ByVal color2 As System.Drawing.Color, _
						 Optional ByVal modStep As Integer = 2)
		Dim itm As Windows.Forms.ListViewItem
		Dim cnt As Integer
		For Each itm In ListView.Items
			' cnt starts at 1, so with modStep 2 the first row gets color2 and every second row
			' color1. modStep must not be zero.
			cnt += 1
			If cnt Mod modStep = 0 Then
				itm.BackColor = color1
			Else
				itm.BackColor = color2
			End If
		Next
	End Sub

End Class

''' <summary>
''' Shared helpers for the forms: number and null conversions for answers from the data layer, a
''' duration formatter, yes/no and file dialogs, and picking a combo item by its hidden value. They
''' also cover ListView sorting, selecting and searching. The last region keeps window bounds and
''' column widths in the INI file through writeIni and ReadIni, keyed by form name. Each Load call
''' only finds what the matching Save call wrote.
''' </summary>
Module modValidation
    Dim msModuleName As String = "modValidation"

    ''' <summary>
    ''' The number in oValue, else the number in sDefault, else 0, so that callers can compare the
    ''' answer of update.php or insert.php with a number without an error.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, ByVal sDefault As String) As Double
        Try
            ' DBNull is checked first. For example, "1" gives 1, while Nothing or "abc" falls
            ' through to sDefault, so a default of "-1" gives -1 and "" gives 0.
            If Not IsDBNull(oValue) AndAlso IsNumeric(oValue) Then Return CDbl(oValue)
            If IsNumeric(sDefault) Then Return CDbl(sDefault)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "MakeZeroIfNull", ex.Message, Erl)
        End Try
        ' Reached when neither value is numeric or a conversion threw.
        Return 0
    End Function

    Public Function MakeBlankIfNull(ByVal oValue As Object, ByVal sDefault As String) As String
        ' Nothing or DBNull yields sDefault, whatever it holds; any other value yields its
        ' ToString.
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return sDefault
        Return oValue.ToString
    End Function

    Public Function SecondsToTime(ByVal lSeconds As Long) As String
        ' Hours do not wrap at 24: 5400 gives 1:30:00 and 90000 gives 25:00:00.
        Return String.Format("{0}:{1:00}:{2:00}", lSeconds \ 3600, (lSeconds Mod 3600) \ 60, lSeconds Mod 60)
    End Function

    Public Function ConfirmDeletion(ByVal sWhat As String) As Boolean
        Return MsgBox("Do you really want to delete " & sWhat & "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes
    End Function

    Public Function BrowseMeAFile(ByRef MyDialog As OpenFileDialog, ByRef MyTextBox As TextBox, ByVal sFilter As String, ByVal sFolder As String) As Boolean
        BrowseMeAFile = False
        Try
            ' The same string serves as both the description and the pattern, so "*.txt" becomes
            ' "*.txt|*.txt".
            MyDialog.Filter = sFilter & "|" & sFilter
            MyDialog.FileName = MyTextBox.Text
            ' An empty folder keeps whatever start folder the dialog already has.
            If sFolder <> "" Then MyDialog.InitialDirectory = sFolder
            If MyDialog.ShowDialog() = DialogResult.OK Then
                MyTextBox.Text = MyDialog.FileName
                BrowseMeAFile = True
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "BrowseMeAFile", ex.Message, Erl)
        End Try
    End Function

    Public Function SelectItemInComboBoxByValue(ByRef MyComboBox As ComboBox, ByVal sValue As String) As Boolean
        For i As Integer = 0 To MyComboBox.Items.Count - 1
            ' Only ComboBoxItem entries are compared, by Value, and the first match wins. When
            ' none matches, the selection is left unchanged and False comes back.
            If TypeOf MyComboBox.Items(i) Is ComboBoxItem AndAlso MyComboBox.Items(i).Value = sValue Then
                MyComboBox.SelectedIndex = i
                Return True
            End If
        Next
        Return False
    End Function

#Region "List views"

    ''' <summary>
    ''' Compares two rows by the text of one column, in the order of the list's Sorting.
    ''' </summary>
    Private Class ListViewColumnSorter
        Implements IComparer
        Public Column As Integer
        Private moList As ListView

        Public Sub New(ByVal MyList As ListView, ByVal iColumn As Integer)
            moList = MyList
            Column = iColumn
        End Sub

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            ' With no sort order, every pair counts as equal.
            If moList.Sorting = SortOrder.None Then Return 0
            ' Compares one column's text, ignoring case, so numbers order as text, with "10"
            ' before "9".
            Dim iResult As Integer = String.Compare(CType(x, ListViewItem).SubItems(Column).Text, CType(y, ListViewItem).SubItems(Column).Text, True)
            Return If(moList.Sorting = SortOrder.Descending, -iResult, iResult)
        End Function
    End Class

    ''' <summary>
    ''' Sorts the list by the clicked column; a second click on the same column reverses the order.
    ''' </summary>
    Public Sub SortMyListViewByColumn(ByRef MyList As ListView, ByVal iColumn As Integer, ByVal bDescendingFirst As Boolean)
        Try
            Dim oSorter As ListViewColumnSorter = TryCast(MyList.ListViewItemSorter, ListViewColumnSorter)
            ' The order flips only when the same column is clicked again while the list is sorted.
            ' For example, with bDescendingFirst False, clicking column 2 twice gives ascending
            ' and then descending, and clicking column 3 next starts ascending again.
            If oSorter IsNot Nothing AndAlso oSorter.Column = iColumn AndAlso MyList.Sorting <> SortOrder.None Then
                MyList.Sorting = If(MyList.Sorting = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
            Else
                MyList.Sorting = If(bDescendingFirst, SortOrder.Descending, SortOrder.Ascending)
            End If
            ' A new sorter is installed each time so that it holds the current column, which the
            ' next click compares against.
            MyList.ListViewItemSorter = New ListViewColumnSorter(MyList, iColumn)
            MyList.Sort()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SortMyListViewByColumn", ex.Message, Erl)
        End Try
    End Sub

    Public Sub SelectUnselectAllListViewItems(ByRef MyList As ListView, ByVal bSelect As Boolean)
        For Each oItem As ListViewItem In MyList.Items
            oItem.Selected = bSelect
        Next
    End Sub

    ''' <summary>
    ''' Selects and shows the first row from iStart on, wrapping past the last row, one of whose
    ''' columns holds sText (any case). False when no row does.
    ''' </summary>
    Public Function SearchInListView(ByVal sText As String, ByRef MyList As ListView, ByVal iStart As Integer) As Boolean
        Try
            Dim iCount As Integer = MyList.Items.Count
            For i As Integer = 0 To iCount - 1
                ' Mod wraps the scan: with 5 rows and iStart 3, the rows tried are 3, 4, 0, 1, 2.
                ' An empty list skips the loop and returns False. iStart must not be negative.
                Dim oItem As ListViewItem = MyList.Items((iStart + i) Mod iCount)
                ' SubItems includes the item's own text, so the first column is searched too.
                For Each oSub As ListViewItem.ListViewSubItem In oItem.SubItems
                    If oSub.Text.IndexOf(sText, StringComparison.OrdinalIgnoreCase) >= 0 Then
                        oItem.Selected = True
                        oItem.EnsureVisible()
                        MyList.Focus()
                        Return True
                    End If
                Next
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SearchInListView", ex.Message, Erl)
        End Try
        Return False
    End Function

#End Region

#Region "Form position and list layout, in the INI file"

    Public Sub SaveFormPosition(ByRef MyForm As Form)
        writeIni(MyForm.Name, "Top", MyForm.Top)
        writeIni(MyForm.Name, "Left", MyForm.Left)
        writeIni(MyForm.Name, "Width", MyForm.Width)
        writeIni(MyForm.Name, "Height", MyForm.Height)
    End Sub

    Public Sub LoadFormPosition(ByRef MyForm As Form)
        Try
            Dim sSavedTop As String = ReadIni(MyForm.Name, "Top", "")
            ' A form that was never saved has no numeric Top, so it keeps its designer position;
            ' the other three values default to the current ones.
            If Not IsNumeric(sSavedTop) Then Exit Sub
            MyForm.Top = sSavedTop
            MyForm.Left = ReadIni(MyForm.Name, "Left", MyForm.Left)
            MyForm.Width = ReadIni(MyForm.Name, "Width", MyForm.Width)
            MyForm.Height = ReadIni(MyForm.Name, "Height", MyForm.Height)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadFormPosition", ex.Message, Erl)
        End Try
    End Sub

    Public Sub SaveListviewLayout(ByRef MyList As ListView)
        For Each oColumn As ColumnHeader In MyList.Columns
            ' The section is the form name and list name joined by a dot, and the keys are
            ' Column0, Column1 and so on, by column index.
            writeIni(MyList.FindForm.Name & "." & MyList.Name, "Column" & oColumn.Index, oColumn.Width)
        Next
    End Sub

    Public Sub LoadListviewLayout(ByRef MyList As ListView)
        Try
            For Each oColumn As ColumnHeader In MyList.Columns
                ' Widths are read back under the same section and keys, and a missing key keeps
                ' the current width. The list must sit on a form, since FindForm supplies the
                ' section name.
                oColumn.Width = ReadIni(MyList.FindForm.Name & "." & MyList.Name, "Column" & oColumn.Index, oColumn.Width)
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadListviewLayout", ex.Message, Erl)
        End Try
    End Sub

#End Region
End Module

Imports System.Windows.Forms

''' <summary>
''' Records which rows of a ListView are selected, by item text, so the same rows can be selected
''' again in a list after it changes.
''' </summary>
Public Class RememberSelectListItem
    Private msModuleName As String = "RememberSelectListItem"

    Private moMyList As ListView

    ''' <summary>
    ''' Texts of the items selected when the object was created, grown by one slot per selected
    ''' item. Stays Nothing if no item was selected.
    ''' </summary>
    Private oSelected As Object() = Nothing

    Public Sub New(ByRef MyListView As ListView)
        Try
            moMyList = MyListView
            SaveSelectedRow()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "New", ex.Message, Erl)

        End Try
    End Sub

    Private Sub SaveSelectedRow()
        Try
            If moMyList.SelectedItems.Count > 0 Then
                Dim length As Integer

                For Each Item As ListViewItem In moMyList.Items
                    If Item.Selected Then
                        If oSelected Is Nothing Then
                            length = 0
                        Else
                            length = oSelected.Length
                        End If
                        ' Grows the array by one each time. With items "A" and "C" selected, the
                        ' array becomes length 1 holding "A", then length 2 holding "A" and "C".
                        ReDim Preserve oSelected(length)
                        oSelected(length) = Item.Text
                    End If
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Matches by Text only, so every item in MyList with a saved text is selected, duplicates
    ''' included, and the selection of other items is not cleared. The count check is on the list
    ''' given to the constructor, not on MyList.
    ''' </summary>
    Public Sub ReSetSelectedRows(ByRef MyList As ListView)
        Try
            If moMyList.Items.Count > 0 Then
                For Each Item As ListViewItem In MyList.Items
                    ' If nothing was saved, oSelected is Nothing, so this loop raises an exception
                    ' and the empty Catch ends the method with nothing selected.
                    For Each MySelectedItemText As Object In oSelected
                        If Item.Text = MySelectedItemText.ToString Then
                            Item.Selected = True

                        End If
                    Next
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class

' Stand-in for the DragNDrop library's DragAndDropListView: a ListView whose rows the user
' reorders by dragging. The selected rows are moved in front of the row they are dropped on (to
' the end when dropped below the last row) before the DragDrop event is raised.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DragNDrop

    Public Class DragAndDropListView
        Inherits ListView

        Public Sub New()
            AllowDrop = True
        End Sub

        Protected Overrides Sub OnItemDrag(e As ItemDragEventArgs)
            MyBase.OnItemDrag(e)
            If SelectedItems.Count > 0 Then DoDragDrop(Me, DragDropEffects.Move)
        End Sub

        Private Function IsOwnDrag(e As DragEventArgs) As Boolean
            Return e.Data.GetData(GetType(DragAndDropListView)) Is Me
        End Function

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            If IsOwnDrag(e) Then e.Effect = DragDropEffects.Move
            MyBase.OnDragEnter(e)
        End Sub

        Protected Overrides Sub OnDragOver(e As DragEventArgs)
            If IsOwnDrag(e) Then e.Effect = DragDropEffects.Move Else e.Effect = DragDropEffects.None
            MyBase.OnDragOver(e)
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            If IsOwnDrag(e) Then
                Dim drop As Point = PointToClient(New Point(e.X, e.Y))
                Dim target As ListViewItem = GetItemAt(drop.X, drop.Y)
                If target Is Nothing OrElse Not target.Selected Then
                    Dim moved As New List(Of ListViewItem)
                    For Each item As ListViewItem In SelectedItems
                        moved.Add(item)
                    Next
                    BeginUpdate()
                    For Each item As ListViewItem In moved
                        Items.Remove(item)
                    Next
                    Dim index As Integer = If(target Is Nothing, Items.Count, Items.IndexOf(target))
                    For Each item As ListViewItem In moved
                        Items.Insert(index, item)
                        index += 1
                    Next
                    EndUpdate()
                End If
            End If
            MyBase.OnDragDrop(e)
        End Sub

    End Class

End Namespace

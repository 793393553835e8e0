Imports Infragistics.Win

' Creation filter that removes the quick customize button from the
' navigation overflow area and suppresses the overflow button image.
'
Public Class ExplorerBarElementFilter
    Implements IUIElementCreationFilter

    ''' <summary>
    ''' Runs for every element the control builds; only the quick customize button is affected.
    ''' </summary>
    Public Sub AfterCreateChildElements(ByVal parent As UIElement) _
     Implements IUIElementCreationFilter.AfterCreateChildElements

        ' remove the built-in NavigationOverflowQuickCustomizeButtonUIElement.
        '
        If TypeOf (parent) Is Infragistics.Win.UltraWinExplorerBar.NavigationOverflowQuickCustomizeButtonUIElement Then
            ' Detaching it from its parent's children after creation means it is never drawn.
            parent.Parent.ChildElements.Remove(parent)
        End If
    End Sub

    Public Function BeforeCreateChildElements(ByVal parent As UIElement) As Boolean Implements IUIElementCreationFilter.BeforeCreateChildElements

        ' By returning true we will not allow the overflow button image
        ' to be drawn. 
        If TypeOf (parent) Is Infragistics.Win.UltraWinExplorerBar.NavigationOverflowButtonImageUIElement Then
            Return True
        Else
            ' All other elements create their children as usual.
            Return False
        End If
    End Function
End Class

''' <summary>
''' The main window's list of a category's links; each item's Tag holds its LINK_ID.
''' </summary>
Public Class LinkListView
    Inherits ListView

    ''' <summary>Selects the link with this id and scrolls it into view.</summary>
    Public WriteOnly Property LinkID As Long
        Set(ByVal value As Long)
            For Each oItem As ListViewItem In Items
                oItem.Selected = CLng(oItem.Tag) = value
                If oItem.Selected Then oItem.EnsureVisible()
            Next
        End Set
    End Property
End Class

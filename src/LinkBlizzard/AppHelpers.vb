' Helpers for a WinForms UI: padding parts of a delimited value, restyling buttons and wiring
' hover colors across a control tree, loading an XML DataSet, reading the entry assembly's GUID,
' and a numeric ListView column comparer. SetButtonHoverHandlers attaches the two mouse handlers
' below. PushListViewItemClone and RebuildStacks work on the same caller-owned stacks: one holds
' cloned items, the other integer counts that RebuildStacks uses to trim the item stack.
Imports System.Runtime.InteropServices

Module AppHelpers
    Function ZeroPadParts(ByVal _Value As String, _
                ByVal _delimiter As String) As String
        ZeroPadParts = String.Empty

        ' At least three parts are required, or indexing _data(2) throws; parts beyond the third
        ' are dropped. For "1.2.30" with ".", parts "1" and "2" get the resolved prefix and "30"
        ' is kept as is.
        Dim _data() As String = Split(_Value, _delimiter)
        If Len(_data(0)) = 1 Then _data(0) = StringTable.ResolveString(519423233) + _data(0)
        If Len(_data(1)) = 1 Then _data(1) = StringTable.ResolveString(519423233) + _data(1)
        ZeroPadParts = _data(0) + _delimiter + _data(1) + _
             _delimiter + _
             _data(2)
    End Function
    Sub SetButtonVisualStyle( _
        ByVal _Control As Control, _
        ByVal _Property As Boolean)

        ' Recurses before testing the type, so buttons inside nested containers are reached too.
        For Each _Item As Control In _Control.Controls
            SetButtonVisualStyle(_Item, _Property)
            If TypeOf _Item Is Button Then CType(_Item, Button).UseVisualStyleBackColor = _Property
        Next
    End Sub
    Sub SetButtonHoverHandlers( _
        ByVal _Control As Control, _
        ByVal _Property As Boolean)

        For Each _Item As Control In _Control.Controls
            SetButtonHoverHandlers(_Item, _Property)
            If TypeOf _Item Is Button Then
                If _Property = True Then
                    ' Calling this twice with True registers the handlers twice, and each
                    ' RemoveHandler removes only one registration.
                    AddHandler _Item.MouseEnter, AddressOf OnButtonMouseEnter
                    AddHandler _Item.MouseLeave, AddressOf OnButtonMouseLeave
                Else
                    RemoveHandler _Item.MouseEnter, AddressOf OnButtonMouseEnter
                    RemoveHandler _Item.MouseLeave, AddressOf OnButtonMouseLeave
                End If
            End If
        Next
    End Sub
    Sub OnButtonMouseEnter( _
        ByVal _Sender As Object, _
        ByVal _EventArgs As EventArgs)

        With CType(_Sender, Control)
            .ForeColor = Color.Black
            .BackColor = AppInfo.ButtonHoverBackColor
        End With
    End Sub
    Sub OnButtonMouseLeave( _
        ByVal _Sender As Object, _
        ByVal _EventArgs As EventArgs)

        With CType(_Sender, Control)
            .ForeColor = Color.FromKnownColor(KnownColor.ControlText)
            .BackColor = Color.FromKnownColor(KnownColor.Control)
        End With
    End Sub
    Function LoadDataSetFromXml(ByVal _Path As String) As DataSet
        ' Dir returns an empty string when no file matches, so a missing path yields Nothing
        ' instead of an exception.
        If Len(Dir(_Path)) <= 0 Then Return Nothing
        Dim _dataSet As New DataSet

        Try
            _dataSet.ReadXml(_Path, XmlReadMode.Auto)
            Return _dataSet
        Catch ex As Exception
            Throw New Exception(StringTable.ResolveString(519423289) + _Path)
        Finally
            ' The Return value is already taken when Finally runs, so clearing the local does not
            ' affect the caller's DataSet.
            _dataSet = Nothing
        End Try
    End Function
    Function GetAssemblyGuid() As String
        Dim _attribute() As Object = _
        Reflection.Assembly.GetEntryAssembly().GetCustomAttributes( _
            GetType(GuidAttribute), False)
        If _attribute.Length = 0 Then
            Return String.Empty
        End If
        Return CType(_attribute(0), GuidAttribute).Value
    End Function
    Sub PushListViewItemClone(ByRef _stackObject As Stack, _
           ByVal _listViewItem As ListViewItem)
        ' Tag is overwritten with the source item's position in its ListView.
        Dim _ListItem As ListViewItem = _listViewItem.Clone
        _ListItem.Tag = _listViewItem.Index
        _stackObject.Push(_ListItem)
    End Sub
    Sub RebuildStacks(ByRef _stackObject As Stack, _
           ByRef _stackInt As Generic.Stack(Of Integer), _
           ByVal _stackIntCount As Integer, _
           ByVal _index As Integer)
        ' Stack ToArray lists items top first, and the Stack constructor pushes them in that
        ' order, so both copies are reversed and Pop returns the oldest entry. The oldest count
        ' tells how many of the oldest items to drop. Example: counts [2,3] with a limit of 2 and
        ' five items drops the two oldest items, keeps count 3, then pushes _index.
        If _stackInt.Count = _stackIntCount Then
            Dim _intObject As New Stack(_stackInt.ToArray)
            Dim _listObject As New Stack(_stackObject.ToArray)
            Dim _ci As Integer = _intObject.Pop
            _stackInt.Clear()
            _stackObject.Clear()
            For _I As Integer = 1 To _ci
                _listObject.Pop()
            Next
            ' Popping the reversed copy oldest-first restores the original order of the remaining
            ' items.
            For _I As Integer = 1 To _listObject.Count
                _stackObject.Push(_listObject.Pop)
            Next
            For _I As Integer = 1 To _stackIntCount - 1
                _stackInt.Push(_intObject.Pop)
            Next

        End If
        _stackInt.Push(_index)
    End Sub
End Module
Public NotInheritable Class ListViewNumericComparer
    Implements IComparer

    Private _column As Integer
    Private _sort As SortOrder
    Sub New(ByVal _index As Integer, _
            ByVal _sort As SortOrder)
        _column = _index
        Me._sort = _sort
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
        Implements IComparer.Compare
        Dim myItemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim myItemY As ListViewItem = DirectCast(y, ListViewItem)

        Dim _value As Integer
        If _column = 0 Then
            ' CDec throws if a cell's text isn't numeric. Column 0 uses the item's own Text, not a
            ' subitem.
            _value = Decimal.Compare(CDec(myItemX.Text), CDec(myItemY.Text))
        Else
            _value = Decimal.Compare( _
            CDec(myItemX.SubItems(_column).Text), _
            CDec(myItemY.SubItems(_column).Text))
        End If

        ' Decimal.Compare returns -1, 0 or 1, so negating it just reverses the order.
        If _sort = SortOrder.Descending Then _value = -_value

        Return _value
    End Function

End Class

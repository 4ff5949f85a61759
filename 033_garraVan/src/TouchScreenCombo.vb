''' <summary>
''' Shows one selected name from a list of ID and name pairs in lbName, and lets the selection be
''' set by index, ID or name. Setting SelectedID or SelectedName searches the list and goes through
''' SelectedIndex, which updates the label. The left and right buttons do not move the selection
''' themselves. They raise SelectedIndexChanged with -1 or 1 as a direction, so the handler must
''' choose the new index.
''' </summary>
Public Class TouchScreenCombo
    Private Class cbData
        Friend ID As Integer = 0
        Friend Name As String = ""

        Friend Sub New(ByVal tID As Integer, ByVal tName As String)
            ID = tID
            Name = tName
        End Sub
    End Class

    ''' <summary>
    ''' -1 means nothing is selected; the label is then empty.
    ''' </summary>
    Private cIndex As Integer = -1
    Private cbItems As New List(Of cbData)


    Public Event SelectedIndexChanged(ByVal e As Integer)

    Public Property SelectedIndex As Integer
        Get
            Return cIndex
        End Get
        Set(value As Integer)
            ' Values below -1 or at or above Count are ignored, and the previous selection and
            ' label stay as they were.
            If (value = -1) Then
                cIndex = -1
                lbName.Text = ""
            ElseIf (value < cbItems.Count) Then
                cIndex = value
                lbName.Text = cbItems.Item(value).Name
            End If
        End Set
    End Property

    Public Property SelectedID As Integer
        Get
            ' This needs a current selection, because with cIndex at -1 List.Item throws
            ' ArgumentOutOfRangeException.
            Return cbItems.Item(cIndex).ID
        End Get
        Set(value As Integer)
            ' The first item with a matching ID is selected. If no ID matches, the selection is
            ' left unchanged.
            For x As Integer = 0 To cbItems.Count - 1
                If cbItems.Item(x).ID = value Then
                    SelectedIndex = x
                    Exit For
                End If
            Next
        End Set
    End Property

    Public Property SelectedName As String
        Get
            Return cbItems.Item(cIndex).Name
        End Get
        Set(value As String)
            For x As Integer = 0 To cbItems.Count - 1
                ' The names are compared case-sensitively and the first match wins.
                If cbItems.Item(x).Name = value Then
                    SelectedIndex = x
                    Exit For
                End If
            Next
        End Set
    End Property

    Public Sub Add(ByRef tableID As Integer, tableName As String)
        Dim mData As New cbData(tableID, tableName)
        cbItems.Add(mData)
    End Sub

    Public Sub Insert(ByVal index As Integer, ByRef tableID As Integer, tableName As String)
        Dim mData As New cbData(tableID, tableName)
        cbItems.Insert(index, mData)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        cbItems.RemoveAt(index)
    End Sub

    Public Sub Clear()
        cbItems.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return cbItems.Count
        End Get
    End Property

    Private Sub butLeft_Click(sender As Object, e As EventArgs) Handles butLeft.Click
        RaiseEvent SelectedIndexChanged(-1)
    End Sub

    Private Sub butRight_Click(sender As Object, e As EventArgs) Handles butRight.Click
        RaiseEvent SelectedIndexChanged(1)
    End Sub
End Class

''' <summary>
''' Lets the user pick an event name from the categorysub table and stores the choice as a rotation
''' item in the owning RotationManagerForm. The constructor keeps the form and a rotation id. The
''' Load handler then fills the combo box through Retrieve, preselecting the current subcategory
''' when the id is positive, and sets the captions from the language ini file. OK builds a
''' RotationItem from the selected entry and assigns it to db(id), and both buttons close the
''' dialog.
''' </summary>
Public Class EventNameDialog
    Private db As RotationManagerForm = Nothing
    ''' <summary>
    ''' An id of -1 means no existing rotation, so nothing is preselected. iP is the ini file used
    ''' for every caption lookup.
    ''' </summary>
    Private id As Integer = -1, iP As String = garraVan.Lang.DorneLioIniFile
    Public Sub New(_db As RotationManagerForm, _id As Integer)
        InitializeComponent()
        db = _db
        id = _id
        Me.TopMost = garraVan.Vars.AlwaysOnTop
    End Sub
    Private Sub FillForm(sender As Object, e As EventArgs) Handles MyBase.Load
        ' db.Rotations is read only for positive ids. Otherwise -1 skips the preselection loop in
        ' Retrieve.
        If id > 0 Then
            Retrieve(db.Rotations(id).SubcategoryID)
        Else
            Retrieve(-1)
        End If
        lbEventName.Text = garraVan.Lang.GetString(iP, "lbEventName", "")
        butOK.Text = garraVan.Lang.GetString(iP, "butOK", "")
        butCancel.Text = garraVan.Lang.GetString(iP, "butCancel", "")
        Me.Text = garraVan.Lang.GetString(iP, "ErrInvalidID", "")
    End Sub
    Private Sub Retrieve(_id As Integer)
        Dim mq As New garraVan.MysqlClass
        Dim DataSet1 As New DataSet
        Dim sql As String = "SELECT * FROM categorysub WHERE CategoryID=8 ORDER BY SubcategoryName"
        Dim entries As Integer = mq.MysqlQuery(sql, DataSet1)
        cbEventName.Items.Clear()
        If entries > 0 Then
            For i = 0 To entries - 1
                ' Columns are read by position, so the SELECT * order decides which is the id
                ' (first) and which is the shown name (second).
                Dim j% = CInt(DataSet1.Tables(0).Rows(i).Item(0).ToString)
                Dim s$ = DataSet1.Tables(0).Rows(i).Item(1).ToString
                cbEventName.Items.Add(New garraVan.Utils.TableData(j, s))
            Next
        Else
            ' The placeholder's TableID of -1 makes SaveEvent's positive-id guard reject it.
            cbEventName.Items.Add(New garraVan.Utils.TableData(-1, garraVan.Lang.GetString(iP, "NoEvents", "")))
        End If
        If cbEventName.Items.Count > 0 Then
            cbEventName.SelectedIndex = 0
        End If
        ' Overrides the default first item. For example, _id=5 matching the third entry selects
        ' index 2, and no match keeps index 0.
        If _id > 0 Then
            For i = 0 To cbEventName.Items.Count - 1
                If (CType(cbEventName.Items(i), garraVan.Utils.TableData).TableID = _id) Then
                    cbEventName.SelectedIndex = i
                    Exit For
                End If
            Next
        End If
        sql = Nothing
        DataSet1.Dispose()
        entries = 0
    End Sub
    Private Function GetSubName(_id As Integer) As String
        Dim mq As New garraVan.MysqlClass
        Dim DataSet1 As New DataSet
        Dim sql As String = "SELECT SubcategoryName FROM categorysub WHERE SubcategoryID=" & _id & ";"
        Dim entries As Integer = mq.MysqlQuery(sql, DataSet1)
        Dim s As String = ""
        If entries > 0 Then
            s = DataSet1.Tables(0).Rows(0).Item(0).ToString
        End If
        DataSet1.Dispose()
        sql = Nothing
        Return s
    End Function
    Private Sub SaveEvent(sender As Object, e As EventArgs) Handles butOK.Click
        Dim ed As RotationManagerForm.RotationItem
        ' Requires an owning form and a real entry, not the -1 placeholder.
        If db IsNot Nothing AndAlso CType(cbEventName.SelectedItem, garraVan.Utils.TableData).TableID > 0 Then
            If id > 0 Then
                ' An existing rotation keeps its RepeatRules, while a new one gets False.
                ed = New RotationManagerForm.RotationItem(-10, cbEventName.SelectedItem.ToString, CType(cbEventName.SelectedItem, garraVan.Utils.TableData).TableID, "", CType(cbEventName.SelectedItem, garraVan.Utils.TableData).TableID, "", "", "", "", 0, 0, 0, "", 0, db.Rotations(id).RepeatRules, "", 0, 0, 0, 0)
                db(id) = ed
            Else
                ed = New RotationManagerForm.RotationItem(-10, cbEventName.SelectedItem.ToString, CType(cbEventName.SelectedItem, garraVan.Utils.TableData).TableID, "", CType(cbEventName.SelectedItem, garraVan.Utils.TableData).TableID, "", "", "", "", 0, 0, 0, "", 0, False, "", 0, 0, 0, 0)
                db(id) = ed
            End If
        Else
            MsgBox(garraVan.Lang.GetString(iP, "ErrID", ""), MsgBoxStyle.Exclamation, garraVan.Lang.GetString(iP, "ErrInvalidID", ""))
        End If
        ' Closes after a save or after the error message alike.
        Me.Close()
    End Sub
    Private Sub Cancel(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class

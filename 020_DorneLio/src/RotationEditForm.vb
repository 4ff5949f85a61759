' A dialog that saves the parent manager form's current list of rotation items under a name typed
' or picked in a combo box. On load it fills the combo from a query and applies localized
' captions. On OK, a name already found in the rotations table leads, after a Yes answer, to one
' statement built from the matched row and then one insert per item. A new name instead inserts a
' rotationslinked row, queries again, inserts the items and refreshes the parent's selector. All
' handlers share one MysqlClass instance, which is released when the form closes.
Imports garraVan

Public Class RotationEditForm

    ''' <summary>
    ''' Keeps the parent manager form. OK reads its Rotations list and, for a new name, calls its
    ''' PopulateRotationSelector, so the parent must outlive this dialog.
    ''' </summary>
    Friend Sub New(RotationParent As RotationManagerForm)
        _RotationParent = RotationParent

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

        'General
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

#Region "Members"
    ''' <summary>
    ''' Single query helper shared by the load and OK handlers; Form_Closing sets it to Nothing, so
    ''' no handler may use it after closing starts.
    ''' </summary>
    Private mysql As MysqlClass = New MysqlClass
    Private _RotationParent As RotationManagerForm = Nothing
    ''' <summary>
    ''' Section name passed to Lang.GetString for every caption and message on this form.
    ''' </summary>
    Private RotationLanguage As String = "Rotations"
#End Region

#Region "Form events"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' MysqlQuery returns a row count and fills ds. A count of 0 or less leaves the combo
        ' empty; otherwise each row adds one item in result order, so 3 rows give 3 names.
        Dim rowCount As Integer
        Dim ds As DataSet = New DataSet
        rowCount = mysql.MysqlQuery("", ds)
        If (rowCount > 0) Then
            For i As Integer = 0 To rowCount - 1
                cbRotationName.Items.Add(ds.Tables(0).Rows(i)("").ToString())
            Next
        End If
        ' The items were copied as strings, so the dataset can be disposed before captions are
        ' loaded.
        ds.Dispose()
        LoadLanguage()
    End Sub

    Private Sub LoadLanguage()
        ' GetNextControl(Me, True) walks every descendant in tab order, including controls inside
        ' group boxes.
        Dim ctrl As Control = Me.GetNextControl(Me, True)
        Try
            Do While (ctrl IsNot Nothing)
                If (TypeOf ctrl Is Button Or TypeOf ctrl Is Label Or TypeOf ctrl Is GroupBox Or TypeOf ctrl Is RadioButton Or TypeOf ctrl Is garraVan.Evritec.Forms.Controls.GradientLabel) Then
                    ' A caption is replaced only when a non-empty translation exists, so the
                    ' designer text remains the fallback.
                    If (Lang.GetString(RotationLanguage, ctrl.Name, "").Length > 0) Then
                        ctrl.Text = Lang.GetString(RotationLanguage, ctrl.Name, "")
                    End If
                End If
                ctrl = Me.GetNextControl(ctrl, True)
            Loop
            butOk.Text = Lang.GetString(RotationLanguage, "", "")
            butCancel.Text = Lang.GetString(RotationLanguage, "", "")
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            ctrl = Nothing
        End Try
        Me.Text = Lang.GetString(RotationLanguage, "", "")
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        mysql = Nothing
    End Sub
#End Region

#Region "Buttons events"
    ''' <summary>
    ''' An empty name only shows an error. Otherwise the escaped name is looked up in rotations, and
    ''' the result picks one of two save paths.
    ''' </summary>
    Private Sub butOk_Click(sender As Object, e As EventArgs) Handles butOk.Click
        Dim ds As DataSet
        Dim result As MsgBoxResult
        Dim rotData As List(Of RotationManagerForm.RotationItem)
        Dim i As Integer
        Dim newRotData As List(Of RotationManagerForm.RotationItem)
        Dim linkQuery As String
        If (cbRotationName.Text.Length > 0) Then
            ds = New DataSet
            ' A row count above 0 means the name exists. Answering No, a missing parent or an
            ' empty item list leaves the dialog open with nothing written.
            If (mysql.MysqlQuery("SELECT * FROM rotations WHERE rotName = '" & Utils.QueryFix(cbRotationName.Text) & "'", ds) > 0) Then
                result = MsgBox(Lang.GetString(RotationLanguage, "", ""), MsgBoxStyle.YesNo, Lang.GetString(RotationLanguage, "", ""))
                If (result = MsgBoxResult.Yes) Then
                    If (_RotationParent IsNot Nothing) Then
                        rotData = _RotationParent.Rotations
                        If (rotData.Count > 0) Then
                            Dim query As String
                            ' Built around a column of the matched row and executed once, before
                            ' any per-item insert.
                            query = "" & ds.Tables(0).Rows(0)("").ToString() & ""
                            mysql.SQLInsert(query)
                            Try
                                ' An exception stops the remaining inserts but keeps the rows
                                ' already written, and the dialog stays open without the success message.
                                For i = 0 To rotData.Count - 1
                                    query = ""
                                    query = query & "" & ds.Tables(0).Rows(0)("").ToString() & ""
                                    query = query & "" & CStr(rotData(i).CategoryID) & ""
                                    query = query & "" & CStr(rotData(i).SubcategoryID) & ""
                                    query = query & "" & CStr(rotData(i).GenreID) & ""
                                    query = query & "" & Utils.QueryFix(rotData(i).Mood) & ""
                                    query = query & "" & Utils.QueryFix(rotData(i).Gender) & ""
                                    query = query & "" & Utils.QueryFix(rotData(i).Language) & ""
                                    query = query & "" & CStr(rotData(i).StartType) & ""
                                    query = query & "" & CStr(rotData(i).EndType) & ""
                                    query = query & "" & CStr(rotData(i).SelectionType) & ""
                                    query = query & "" & CStr(rotData(i).Sweeper) & ""
                                    query = query & "" & CStr(rotData(i).RepeatRules) & ""
                                    ' The loop index is stored with each item, so the first item
                                    ' is saved with 0 and the third with 2, keeping the parent
                                    ' list's order.
                                    query = query & "" & CStr(i) & ""
                                    query = query & "" & Utils.QueryFix(rotData(i).RotationData) & ""
                                    query = query & "" & CStr(rotData(i).TrackSeparation) & ""
                                    query = query & "" & CStr(rotData(i).ArtistSeparation) & ""
                                    query = query & "" & CStr(rotData(i).TitleSeparation) & ""
                                    query = query & "" & CStr(rotData(i).AlbumSeparation) & ""
                                    mysql.SQLInsert(query)
                                Next
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
                                ds.Dispose()
                                Exit Sub
                            End Try
                            MsgBox(Lang.GetString(RotationLanguage, "RotationsWhereCreated", ""), MsgBoxStyle.Information, Lang.GetString(RotationLanguage, "Information", ""))
                            Close()
                        End If
                    End If
                End If
            Else
                ' New-name path: nothing runs unless the parent currently holds at least one item.
                newRotData = _RotationParent.Rotations
                If (newRotData.Count > 0) Then
                    'INSERT dans la table rotations
                    linkQuery = "INSERT INTO rotationslinked(rotName, rotID)OUTPUT INSERTED.rotLinkedID VALUES('" & Utils.QueryFix(cbRotationName.Text) & "', 0)"
                    ' The follow-up query and the item inserts run only when SQLInsert reports a
                    ' result above 0 for the link row.
                    If (mysql.SQLInsert(linkQuery) > 0) Then
                        ds.Dispose()
                        ' A fresh dataset makes Tables(0) hold only the follow-up query's result,
                        ' not the earlier lookup.
                        ds = New DataSet
                        If (mysql.MysqlQuery("" & Utils.QueryFix(cbRotationName.Text) & "'", ds) > 0) Then
                            Try
                                For j As Integer = 0 To newRotData.Count - 1
                                    linkQuery = ""
                                    ' The first row's value passes through CInt, so non-numeric
                                    ' text throws. The Catch below then ends the remaining
                                    ' inserts.
                                    linkQuery = linkQuery & "" & CStr(CInt(ds.Tables(0).Rows(0)("").ToString())) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).CategoryID) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).SubcategoryID) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).GenreID) & ""
                                    linkQuery = linkQuery & "" & Utils.QueryFix(newRotData(j).Mood) & ""
                                    linkQuery = linkQuery & "" & Utils.QueryFix(newRotData(j).Gender) & ""
                                    linkQuery = linkQuery & "" & Utils.QueryFix(newRotData(j).Language) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).StartType) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).EndType) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).SelectionType) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).Sweeper) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).RepeatRules) & ""
                                    linkQuery = linkQuery & "" & CStr(j) & ""
                                    linkQuery = linkQuery & "" & Utils.QueryFix(newRotData(j).RotationData) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).TrackSeparation) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).ArtistSeparation) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).TitleSeparation) & ""
                                    linkQuery = linkQuery & "" & CStr(newRotData(j).AlbumSeparation) & ""
                                    mysql.SQLInsert(linkQuery)
                                Next
                            Catch ex As Exception
                                MsgBox(ex.Message, MsgBoxStyle.OkOnly, Nothing)
                            End Try
                            ' The parent's selector receives the same integer read from the first
                            ' row of the follow-up query.
                            _RotationParent.PopulateRotationSelector(CInt(ds.Tables(0).Rows(0)("").ToString()))
                            MsgBox(Lang.GetString(RotationLanguage, "RotationsWhereCreated", ""), MsgBoxStyle.Information, Lang.GetString(RotationLanguage, "Information", ""))
                            Close()
                        End If
                    End If
                End If
            End If
            ' Disposes whichever dataset is current when a path finishes without closing through
            ' an early exit.
            ds.Dispose()
        Else
            MsgBox(Lang.GetString(RotationLanguage, "InvalidRotationName", ""), MsgBoxStyle.Exclamation, Lang.GetString(RotationLanguage, "Error", ""))
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing anything; the closing handler still releases the query helper.
    ''' </summary>
    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
#End Region

End Class

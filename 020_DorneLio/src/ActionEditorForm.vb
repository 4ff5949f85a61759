Imports garraVan

''' <summary>
''' Dialog that assembles one command string in txAction from the action list, options, path,
''' arguments and plugin choice, then passes it to the form that opened it when the add button is
''' pressed.
''' </summary>
Public Class ActionEditorForm
    ''' <summary>
    ''' Opening form, kept so butAddAction_Click can hand the finished command back to it.
    ''' </summary>
    Dim form_selector As Form = Nothing
    Dim langSection As String = ""
    Dim currentPath As String = Nothing
    Dim globField As String = ""
    Dim globTable As String = ""
    Dim newtable As String = ""
    Dim upt As String = ""
    ''' <summary>
    ''' Stays False while Load fills the controls and becomes True only as its last step, so
    ''' handlers fired during loading still see False.
    ''' </summary>
    Dim formLoaded As Boolean = False


    Sub New(ByVal parent As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = Vars.AlwaysOnTop
        Me.form_selector = parent
        AddHandler lsActions.SelectedIndexChanged, AddressOf lsActions_SelectedIndexChanged
        AddHandler lsPlugins.SelectedIndexChanged, AddressOf lsPlugins_SelectedIndexChanged
    End Sub


    ''' <summary>
    ''' Write-only input from outside. Nothing is ignored; any other value is stored, then
    ''' BuildCommand runs so the command reflects it.
    ''' </summary>
    Public WriteOnly Property CurrentPathValue() As String
        Set(ByVal value As String)
            If Not value Is Nothing Then
                ' Requires an item selected in lsActions, because SelectedItems(0) is read without
                ' a check.
                If lsActions.SelectedItems(0).Tag.ToString = "" Then
                    currentPath = value.Replace("", "")
                Else
                    currentPath = value
                End If
                BuildCommand()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order matters: selecting plugin 0 and track option 0 raises their SelectedIndexChanged
    ''' handlers, so the command is rebuilt during load before formLoaded is set.
    ''' </summary>
    Private Sub ActionEditorForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lsPlugins.Items.Clear()
        For Each currEvent As garraVan.Events.EventAction In Vars.ActionList
            lsPlugins.Items.Add(currEvent.ToString())
        Next
        If lsPlugins.Items.Count > 0 Then
            lsPlugins.SelectedIndex = 0
        Else
            ' With no actions in Vars.ActionList the plugin list stays empty and disabled, and
            ' SelectedIndex is never set.
            lsPlugins.Enabled = False
        End If
        ApplyLanguage()
        LoadList()
        If cbLoadTrack.Items.Count > 0 Then
            cbLoadTrack.SelectedIndex = 0
        End If
        formLoaded = True
    End Sub

    Private Sub ApplyLanguage()
        ' GetNextControl walks every nested control in tab order, so controls inside tabActions
        ' and grActions are reached too.
        Dim last_focus As Control = GetNextControl(Me, True)
        Try
            Do While Not last_focus Is Nothing
                ' Only these control types are retitled. Others, such as combo boxes and the list
                ' view, keep their designer text.
                If (TypeOf last_focus Is Button Or TypeOf last_focus Is Label Or TypeOf last_focus Is TextBox Or TypeOf last_focus Is TabPage Or TypeOf last_focus Is GroupBox) Then
                    ' An empty lookup leaves the designer text, so a missing translation never
                    ' blanks a control.
                    If Lang.GetString(langSection, last_focus.Name, "").Length > 0 Then
                        last_focus.Text = Lang.GetString(langSection, last_focus.Name, "")
                    End If
                End If
                last_focus = GetNextControl(last_focus, True)
            Loop
        Catch ex As Exception
            ' An exception is logged and ends the walk, so the controls after it keep their old
            ' text.
            Utils.LogMe(ex.Message, True)
        Finally
            last_focus = Nothing
        End Try
        Me.Text = Lang.GetString(langSection, "", "")
    End Sub

    ''' <summary>
    ''' Fills cbOptions with TableData(id, text) pairs, one per returned row. For example, a row
    ''' count of 3 reads rows 0 to 2.
    ''' </summary>
    Private Sub PPLoadCommandList()
        Dim str As String
        Dim data As DataSet
        Dim db As MysqlClass
        Dim i As Integer
        Dim num1 As Integer
        cbOptions.Items.Clear()
        db = New MysqlClass()
        data = New DataSet()
        str = ""
        num1 = db.MysqlQuery(str, data)
        If num1 > 0 Then
            For i = 0 To num1 - 1 Step 1
                ' CInt throws if the id column is not numeric, and the exception leaves this
                ' method.
                cbOptions.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(i).Item("").ToString), data.Tables(0).Rows(i).Item("").ToString))
            Next
        Else
            ' With no rows a single placeholder with id 0 is added, so the selection below always
            ' has an item here.
            cbOptions.Items.Add(New Utils.TableData(0, ""))
        End If
        If cbOptions.Items.Count > 0 Then
            cbOptions.SelectedIndex = 0
        End If
        data.Dispose()
        str = Nothing
        num1 = 0
    End Sub

    ''' <summary>
    ''' Same fill as PPLoadCommandList but without a placeholder. With no rows cbOptions stays empty
    ''' and nothing is selected.
    ''' </summary>
    Private Sub PPLoadCustomList()
        Dim str As String
        Dim data As DataSet
        Dim db As MysqlClass
        Dim i As Integer
        Dim num1 As Integer
        cbOptions.Items.Clear()
        db = New MysqlClass()
        data = New DataSet()
        str = ""
        num1 = db.MysqlQuery(str, data)
        If num1 > 0 Then
            For i = 0 To num1 - 1 Step 1
                cbOptions.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(i).Item("").ToString), data.Tables(0).Rows(i).Item("").ToString))
            Next
        End If
        If cbOptions.Items.Count > 0 Then
            cbOptions.SelectedIndex = 0
        End If
        data.Dispose()
        str = Nothing
        num1 = 0
    End Sub

    ''' <summary>
    ''' Same row-to-TableData fill. An empty result leaves cbOptions with no items and no selection.
    ''' </summary>
    Private Sub PPLoadSMGroup()
        Dim i As Integer
        cbOptions.Items.Clear()
        Dim db As MysqlClass = New MysqlClass()
        Dim data As DataSet = New DataSet()
        Dim str As String = ""
        Dim num1 As Integer = db.MysqlQuery(str, data)
        If num1 > 0 Then
            For i = 0 To num1 - 1 Step 1
                cbOptions.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(i).Item("").ToString), data.Tables(0).Rows(i).Item("").ToString))
            Next
        End If
        If cbOptions.Items.Count > 0 Then
            cbOptions.SelectedIndex = 0
        End If
        data.Dispose()
        str = Nothing
        num1 = 0
    End Sub

    ''' <summary>
    ''' Converts the id column with CInt and the text with CStr directly, so a DBNull in either
    ''' column throws.
    ''' </summary>
    Private Sub PPLoadPlaylistTables()
        Dim i As Integer
        cbOptions.Items.Clear()
        Dim db As MysqlClass = New MysqlClass()
        Dim data As DataSet = New DataSet()
        Dim str As String = ""
        Dim num1 As Integer = db.MysqlQuery(str, data)
        If num1 > 0 Then
            For i = 0 To num1 - 1 Step 1
                cbOptions.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(i).Item("")), CStr(data.Tables(0).Rows(i).Item(""))))
            Next
        End If
        str = Nothing
        data.Dispose()
        If cbOptions.Items.Count > 0 Then
            cbOptions.SelectedIndex = 0
        End If
        num1 = 0
    End Sub

    ''' <summary>
    ''' Same fill pattern as PPLoadPlaylistTables. Selecting index 0 raises
    ''' cbOptions_SelectedIndexChanged, which rebuilds the command.
    ''' </summary>
    Private Sub PPLoadSMTypeList()
        Dim str As String
        Dim data As DataSet
        Dim db As MysqlClass
        Dim i As Integer
        Dim num1 As Integer
        cbOptions.Items.Clear()
        db = New MysqlClass()
        data = New DataSet()
        str = ""
        num1 = db.MysqlQuery(str, data)
        If num1 > 0 Then
            For i = 0 To num1 - 1 Step 1
                cbOptions.Items.Add(New Utils.TableData(CInt(data.Tables(0).Rows(i).Item("")), CStr(data.Tables(0).Rows(i).Item(""))))
            Next
        End If
        If cbOptions.Items.Count > 0 Then
            cbOptions.SelectedIndex = 0
        End If
        str = Nothing
        data.Dispose()
        num1 = 0
    End Sub

    ''' <summary>
    ''' Every input control routes its changes to BuildCommand, so txAction follows each edit,
    ''' including changes made by code during Load.
    ''' </summary>
    Private Sub cbLoadTrack_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbLoadTrack.SelectedIndexChanged
        BuildCommand()
    End Sub

    Private Sub cbOptions_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOptions.SelectedIndexChanged
        BuildCommand()
    End Sub

    Private Sub txPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txPath.TextChanged
        BuildCommand()
    End Sub

    Private Sub txArguments_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txArguments.TextChanged
        BuildCommand()
    End Sub

    Private Sub butAddAction_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butAddAction.Click
        ' An empty command is never passed on. The form still closes, just as with the close
        ' button.
        If Not String.IsNullOrEmpty(txAction.Text) Then
            Dim parentName As String = form_selector.Name
            If parentName = "" Then
                ' The cast assumes the opener is an EventEditorForm. Any other form type would
                ' throw here.
                CType(form_selector, EventEditorForm).LogMessage = txAction.Text
            End If
        End If
        Me.Close()
    End Sub

    Private Sub butClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    Private Sub txAction_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txAction.TextChanged
        ' txAction is read-only in the designer, so only code changes it. The gold background
        ' marks that no command has been built yet.
        If String.IsNullOrEmpty(txAction.Text) Then
            txAction.BackColor = Color.Gold
        Else
            txAction.BackColor = Color.White
        End If
    End Sub
End Class

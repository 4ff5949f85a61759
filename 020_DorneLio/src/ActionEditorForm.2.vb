' Lets the user build one action string and return it to the event editor that opened the form.
' The action can come from a grouped list of built-in actions (lsActions) or from the plugin
' actions in Vars.ActionList (lsPlugins). Picking an entry does three things: it enables the
' inputs that entry needs, it may fill cbOptions from a MySQL query or open a file, folder or
' search dialog, and then it calls update_action. update_action rebuilds txAction from the
' selected item's Tag and the current inputs. Every input's change event calls update_action
' again, so txAction always shows the latest values. LoadPlugins stays False until Load finishes,
' so selecting the first plugin during start-up does not run the plugin handler.
Imports garraVan

Public Class ActionEditorForm
    ''' <summary>
    ''' The form that opened this one. butAddAction_Click casts it to EventEditorForm to hand back
    ''' the built action, so it must be that type whenever its name test passes.
    ''' </summary>
    Private parentform As Form = Nothing
    ''' <summary>
    ''' Section key passed to Lang.GetString for the control captions, the form caption and the last
    ''' action group.
    ''' </summary>
    Private tbName As String = ""
    ''' <summary>
    ''' Text received through ActionTemplate and embedded by several update_action cases. It stays
    ''' Nothing until a non-null value is set, and VB string concatenation treats Nothing as an
    ''' empty string.
    ''' </summary>
    Private ActionString As String = Nothing
    Private ActionTitle As String = ""
    Private ActionArguments As String = ""
    Private ActionDirectory As String = ""
    Private parent_name As String = ""
    ''' <summary>
    ''' Guard for lsPlugins_SelectedIndexChanged. It stays False while Load fills and selects the
    ''' plugin list, then becomes True at the end of Load.
    ''' </summary>
    Private LoadPlugins As Boolean = False

    ''' <summary>
    ''' The parent is stored before InitializeComponent. The window follows the app-wide
    ''' Vars.AlwaysOnTop setting.
    ''' </summary>
    Public Sub New(frm As Form)
        parentform = frm
        InitializeComponent()

        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    ''' <summary>
    ''' Receives a value back from outside code and stores it in ActionString, choosing how to store
    ''' it by the selected action's Tag. It then rebuilds txAction. SelectedItems(0) is read without
    ''' a count check, so it must only be set while an action is selected in lsActions.
    ''' </summary>
    Public WriteOnly Property ActionTemplate As String
        Set(value As String)
            ' A Nothing value is ignored, so ActionString and txAction keep their previous values.
            If value IsNot Nothing Then
                ' populate back the selected action
                If Me.lsActions.SelectedItems(0).Tag.ToString() <> "" Then
                    ActionString = value
                Else
                    ActionString = value.Replace("", "")
                End If
                ' Rebuilds the action text so the new ActionString appears in it at once.
                update_action()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Fills lsPlugins in the same order as Vars.ActionList. Later code indexes ActionList by
    ''' lsPlugins.SelectedIndex, so the two lists must stay parallel.
    ''' </summary>
    Private Sub ActionEditorForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lsPlugins.Items.Clear()
        For Each a As garraVan.Events.EventAction In Vars.ActionList
            Me.lsPlugins.Items.Add(a.ToString())
        Next
        ' With no plugins the list is disabled and has no selection, so the plugin branch of
        ' update_action clears txAction.
        If Me.lsPlugins.Items.Count > 0 Then
            Me.lsPlugins.SelectedIndex = 0
        Else
            Me.lsPlugins.Enabled = False
        End If
        ' Captions are translated before the action list is built. The first load-track entry is
        ' selected, and only then is LoadPlugins enabled.
        load_form_controls()
        load_options_controls()
        ' Selecting entry 0 fires cbLoadTrack_SelectedIndexChanged. Nothing is selected in
        ' lsActions yet, so update_action returns without writing.
        If Me.cbLoadTrack.Items.Count > 0 Then
            Me.cbLoadTrack.SelectedIndex = 0
        End If
        LoadPlugins = True
    End Sub

    ''' <summary>
    ''' Walks the controls in tab order, starting from the form. GetNextControl(ctr, True) also
    ''' descends into containers, so controls inside tab pages and group boxes are reached too.
    ''' </summary>
    Private Sub load_form_controls()
        Dim ctr As Control = Me.GetNextControl(Me, True)

        Try
            Do Until ctr Is Nothing
                ' Only buttons, labels, text boxes, tab pages and group boxes are translated.
                ' Other control types keep their designer text.
                If TypeOf ctr Is Button Or TypeOf ctr Is Label Or TypeOf ctr Is TextBox Or TypeOf ctr Is TabPage Or TypeOf ctr Is GroupBox Then
                    ' set the translated text value for each button and label controls
                    If Lang.GetString(tbName, ctr.Name, "").Length > 0 Then ctr.Text = Lang.GetString(tbName, ctr.Name, "")
                End If
                ctr = Me.GetNextControl(ctr, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            ctr = Nothing
        End Try
        Me.Text = Lang.GetString(tbName, "", "")
    End Sub

    ''' <summary>
    ''' Builds the single-column action list as six groups of five items. Every item gets a Tag, and
    ''' update_action and lsActions_SelectedIndexChanged dispatch on that Tag; the item text is only
    ''' for display.
    ''' </summary>
    Private Sub load_options_controls()
        ' Index of the first item added for the current group, so each loop assigns only the new
        ' items to that group.
        Dim first As Integer

        Me.lsActions.Columns.Add("Action list", 280)

        first = 0
        Me.lsActions.Groups.Add("", "")
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        ' The fifth item of the first group is added with literal text instead of a translated
        ' string.
        Me.lsActions.Items.Add("")
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        ' The first group starts at index 0, so this loop covers every item added so far.
        For i As Integer = 0 To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(0)
        Next

        ' Example: after the first group holds items 0 to 4, first becomes 5, and items 5 to 9 go
        ' to Groups(1). The next group starts at 10 and goes to Groups(2). Groups(k) follows the
        ' order of Groups.Add, so groups must be added in the order of these indexes.
        first = Me.lsActions.Items.Count
        Me.lsActions.Groups.Add("", Lang.GetString("", "", ""))
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        For i As Integer = first To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(1)
        Next

        first = Me.lsActions.Items.Count
        Me.lsActions.Groups.Add("", Lang.GetString("", "", ""))
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        For i As Integer = first To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(2)
        Next

        first = Me.lsActions.Items.Count
        Me.lsActions.Groups.Add("", Lang.GetString("", "", ""))
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        For i As Integer = first To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(3)
        Next

        first = Me.lsActions.Items.Count
        Me.lsActions.Groups.Add("", Lang.GetString("", "", ""))
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString("", "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        For i As Integer = first To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(4)
        Next

        first = Me.lsActions.Items.Count
        ' This last group takes its header and item texts from the tbName section, unlike the
        ' groups above.
        Me.lsActions.Groups.Add("", Lang.GetString(tbName, "", ""))
        Me.lsActions.Items.Add(Lang.GetString(tbName, "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString(tbName, "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString(tbName, "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString(tbName, "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        Me.lsActions.Items.Add(Lang.GetString(tbName, "", ""))
        Me.lsActions.Items(Me.lsActions.Items.Count - 1).Tag = ""
        For i As Integer = first To Me.lsActions.Items.Count - 1
            Me.lsActions.Items(i).Group = Me.lsActions.Groups(5)
        Next
    End Sub

    ''' <summary>
    ''' Refills cbOptions from a query result. MysqlQuery fills the DataSet and returns a count,
    ''' which is used as the number of rows read from Tables(0). Each row becomes a TableData
    ''' holding an integer id and a name.
    ''' </summary>
    Private Sub load_options_1()
        Me.cbOptions.Items.Clear()
        Dim sql As New MysqlClass
        Dim ds As New DataSet
        Dim query As String = ""
        Dim count As Integer = sql.MysqlQuery(query, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                ' The id field goes through ToString and then CInt, so each row's id must read as
                ' an integer or the conversion throws.
                Me.cbOptions.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("").ToString()), ds.Tables(0).Rows(i)("").ToString()))
            Next
        Else
            ' With no rows, a TableData with id 0 is added so the combo always has a selection.
            ' update_action treats an id of 0 or less as no choice where it checks the id.
            Me.cbOptions.Items.Add(New Utils.TableData(0, ""))
        End If
        ' Selecting the first entry fires cbOptions_SelectedIndexChanged, which rebuilds txAction.
        If Me.cbOptions.Items.Count > 0 Then Me.cbOptions.SelectedIndex = 0
        ds.Dispose()
        query = Nothing
        count = 0
    End Sub

    ''' <summary>
    ''' Same fill as load_options_1, but with no placeholder. Zero rows leave cbOptions empty and
    ''' SelectedItem stays Nothing, which the plugin CategoryOptions branch of update_action checks
    ''' for.
    ''' </summary>
    Private Sub load_options_2()
        Me.cbOptions.Items.Clear()
        Dim sql As New MysqlClass
        Dim ds As New DataSet
        Dim query As String = ""
        Dim count As Integer = sql.MysqlQuery(query, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                Me.cbOptions.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("").ToString()), ds.Tables(0).Rows(i)("").ToString()))
            Next
        End If
        ds.Dispose()
        query = Nothing
        count = 0
        If Me.cbOptions.Items.Count > 0 Then Me.cbOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same fill as load_options_2. The first entry is selected before the local variables are
    ''' reset, which has no effect on the result.
    ''' </summary>
    Private Sub load_options_3()
        Me.cbOptions.Items.Clear()
        Dim sql As New MysqlClass
        Dim ds As New DataSet
        Dim query As String = ""
        Dim count As Integer = sql.MysqlQuery(query, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                Me.cbOptions.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("").ToString()), ds.Tables(0).Rows(i)("").ToString()))
            Next
        End If
        ds.Dispose()
        If Me.cbOptions.Items.Count > 0 Then Me.cbOptions.SelectedIndex = 0
        query = Nothing
        count = 0
    End Sub

    ''' <summary>
    ''' Converts the fields with CInt and CStr directly instead of through ToString. Each id must
    ''' convert to Integer and each name to String, and a DBNull in either throws.
    ''' </summary>
    Private Sub load_options_4()
        Me.cbOptions.Items.Clear()
        Dim sql As New MysqlClass
        Dim ds As New DataSet
        Dim query As String = ""
        Dim count As Integer = sql.MysqlQuery(query, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                Me.cbOptions.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("")), CStr(ds.Tables(0).Rows(i)(""))))
            Next
        End If
        ds.Dispose()
        query = Nothing
        count = 0
        If Me.cbOptions.Items.Count > 0 Then Me.cbOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same fill as load_options_4, with the DataSet disposed after the query text is cleared.
    ''' </summary>
    Private Sub load_options_5()
        Me.cbOptions.Items.Clear()
        Dim sql As New MysqlClass
        Dim ds As New DataSet
        Dim query As String = ""
        Dim count As Integer = sql.MysqlQuery(query, ds)
        If count > 0 Then
            For i As Integer = 0 To count - 1
                Me.cbOptions.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i)("")), CStr(ds.Tables(0).Rows(i)(""))))
            Next
        End If
        query = Nothing
        ds.Dispose()
        count = 0
        If Me.cbOptions.Items.Count > 0 Then Me.cbOptions.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Rebuilds txAction from the first selected lsActions item's Tag and does nothing when no item
    ''' is selected. Each case joins fixed text with current inputs: the track combo's index and
    ''' text, the TableData id and name from cbOptions, the path and arguments boxes, or
    ''' ActionString. Some cases clear the box instead when a needed input is missing, which turns
    ''' it gold through txAction_TextChanged.
    ''' </summary>
    Private Sub update_action()
        If Me.lsActions.SelectedItems.Count > 0 Then
            Select Case Me.lsActions.SelectedItems(0).Tag.ToString()
                Case ""
                    ' Reads cbOptions.SelectedItem as TableData, so an option must be selected.
                    ' The load_options methods only add TableData items.
                    Me.txAction.Text = "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = "" & Me.txArguments.Text
                Case ""
                    Me.txAction.Text = "" & Me.txPath.Text
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    ' Both the index and the text of the load-track entry are embedded, so
                    ' cbLoadTrack must have a selection. Load selects entry 0 when the combo has
                    ' items.
                    Me.txAction.Text = "" & Me.txPath.Text & "" & Me.txArguments.Text & "" & Me.cbLoadTrack.SelectedIndex & "" & Me.cbLoadTrack.SelectedItem.ToString()
                Case ""
                    ' Needs both a path and arguments. Example: a path set with empty arguments
                    ' clears txAction, and butAddAction then closes without returning anything.
                    If Me.txArguments.Text.Length > 0 And Me.txPath.Text.Length > 0 Then
                        Me.txAction.Text = "" & Me.txPath.Text & "" & Me.txArguments.Text
                    Else
                        Me.txAction.Clear()
                    End If
                Case ""
                    If Me.txPath.Text.Length > 0 Then
                        Me.txAction.Text = "" & Me.txPath.Text
                    Else
                        Me.txAction.Clear()
                    End If
                Case ""
                    ' An id of 0 or less, such as the placeholder added by load_options_1, leaves
                    ' txAction empty.
                    If DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID <= 0 Then
                        Me.txAction.Clear()
                    Else
                        Me.txAction.Text = "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                    End If
                Case ""
                    Me.txAction.Text = ""
                    ' The fixed prefix is written first and the arguments are appended to it.
                    Me.txAction.Text &= "" & Me.txArguments.Text
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = "" & Me.txPath.Text & "" & Me.cbLoadTrack.SelectedIndex & "" & Me.cbLoadTrack.SelectedItem.ToString()
                Case ""
                    Me.txAction.Text = "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                Case ""
                    Me.txAction.Text = "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Clear()
                Case ""
                    Me.txAction.Clear()
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    ' ActionString sits between the track index and the track text. Before
                    ' ActionTemplate has been set, that part is empty.
                    Me.txAction.Text = "" & Me.cbLoadTrack.SelectedIndex & "" & ActionString & "" & Me.cbLoadTrack.SelectedItem.ToString()
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = "" & Me.cbLoadTrack.SelectedIndex & "" & ActionString & "" & Me.cbLoadTrack.SelectedItem.ToString()
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = ""
                Case ""
                    Me.txAction.Text = "" & Me.cbLoadTrack.SelectedIndex & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName & "" & Me.cbLoadTrack.SelectedItem.ToString()
                Case ""
                    Me.txAction.Text = ""
                ' The plugin header uses the plugin name and action name of the ActionList entry
                ' at the plugin list's selected index. Types without a case below, such as
                ' NoParameters and Simple, get only this header.
                Case ""
                    ' plugin actions
                    If Me.lsPlugins.SelectedIndex < 0 Then
                        Me.txAction.Clear()
                        Exit Select
                    End If
                    Me.txAction.Text = "" & Vars.ActionList(Me.lsPlugins.SelectedIndex).PluginName & "" & Vars.ActionList(Me.lsPlugins.SelectedIndex).ActionName
                    Dim actionType As PluginActionTypes = Vars.ActionList(Me.lsPlugins.SelectedIndex).ActionType
                    Select Case actionType
                        Case PluginActionTypes.SearchTrack
                            Me.txAction.Text &= "" & ActionString & "" & Me.txArguments.Text & "" & Me.cbLoadTrack.SelectedItem.ToString()
                        Case PluginActionTypes.SelectFile
                            Me.txAction.Text &= "" & ActionString & "" & Me.txArguments.Text & "" & Me.cbLoadTrack.SelectedItem.ToString()
                        Case PluginActionTypes.SelectFolder
                            Me.txAction.Text &= "" & Me.txPath.Text & "" & Me.txArguments.Text
                        Case PluginActionTypes.PathAndArguments
                            Me.txAction.Text &= "" & Me.txPath.Text & "" & Me.txArguments.Text
                        Case PluginActionTypes.CategoryOptions
                            ' The option is appended only when one is selected with a positive id;
                            ' otherwise the header stands alone.
                            If Me.cbOptions.SelectedItem IsNot Nothing AndAlso DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                                Me.txAction.Text &= "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                            End If
                        Case PluginActionTypes.GroupOptions
                            If Me.cbOptions.SelectedItem IsNot Nothing AndAlso DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID > 0 Then
                                Me.txAction.Text &= "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableID & "" & DirectCast(Me.cbOptions.SelectedItem, Utils.TableData).TableName
                            End If
                        Case PluginActionTypes.TextArgument
                            Me.txAction.Text &= "" & Me.txArguments.Text
                        Case PluginActionTypes.NumericArgument
                            Me.txAction.Text &= "" & Me.txArguments.Text
                        Case PluginActionTypes.ValueArgument
                            Me.txAction.Text &= "" & Me.txArguments.Text
                        Case PluginActionTypes.CommandArgument
                            Me.txAction.Text &= "" & Me.txArguments.Text
                        Case PluginActionTypes.TimeArgument
                            Me.txAction.Text &= "" & Me.txArguments.Text
                        Case PluginActionTypes.CategoryTrack
                            ' The track text comes before the arguments here, the reverse of the
                            ' SearchTrack and SelectFile order.
                            Me.txAction.Text &= "" & Me.cbLoadTrack.SelectedItem.ToString() & "" & Me.txArguments.Text
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each input's change handler below rebuilds the action text, so txAction always matches the
    ''' current inputs. A dialog that writes txPath.Text also triggers a rebuild this way.
    ''' </summary>
    Private Sub cbLoadTrack_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLoadTrack.SelectedIndexChanged
        update_action()
    End Sub

    Private Sub cbOptions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbOptions.SelectedIndexChanged
        update_action()
    End Sub

    Private Sub txPath_TextChanged(sender As Object, e As EventArgs) Handles txPath.TextChanged
        update_action()
    End Sub

    Private Sub txArguments_TextChanged(sender As Object, e As EventArgs) Handles txArguments.TextChanged
        update_action()
    End Sub

    ''' <summary>
    ''' Only non-empty action text is handed back, and only when the parent's Name equals the
    ''' compared literal. The form closes in every case, so empty text is simply discarded.
    ''' </summary>
    Private Sub butAddAction_Click(sender As Object, e As EventArgs) Handles butAddAction.Click
        If Not String.IsNullOrEmpty(Me.txAction.Text) Then
            Dim pname As String = parentform.Name
            If pname = "" Then
                ' CType throws if the parent is not an EventEditorForm.
                CType(parentform, EventEditorForm).LogLine = Me.txAction.Text
            End If
        End If
        Me.Close()
    End Sub

    Private Sub butClose_Click(sender As Object, e As EventArgs) Handles butClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Gold marks an empty action and white a filled one. This runs after every update_action
    ''' write, including Clear.
    ''' </summary>
    Private Sub txAction_TextChanged(sender As Object, e As EventArgs) Handles txAction.TextChanged
        If String.IsNullOrEmpty(Me.txAction.Text) Then
            Me.txAction.BackColor = Color.Gold
        Else
            Me.txAction.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Enables the inputs the selected Tag needs, may refill cbOptions or open a dialog modally,
    ''' then rebuilds the action. Because ShowDialog blocks, the update_action call at the end sees
    ''' whatever the dialog produced.
    ''' </summary>
    Private Sub lsActions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsActions.SelectedIndexChanged
        If Me.lsActions.SelectedItems.Count > 0 Then
            Dim tag As String = Me.lsActions.SelectedItems(0).Tag.ToString()
            Select Case tag
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    ' The search form is shown modally with this form as owner and is disposed
                    ' once it closes.
                    Dim searchForm As New TrackSearchForm("", Me)
                    searchForm.ShowDialog(Me)
                    searchForm.Dispose()
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    ' Filling cbOptions already triggers a rebuild through its selection change;
                    ' the final update_action repeats it with the combo enabled.
                    load_options_1()
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    load_options_4()
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    load_options_5()
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    load_options_5()
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    Dim catForm As New AddCatTrackForm(Me)
                    catForm.ShowDialog(Me)
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                ' Only the plugin list and argument box are set here; the other inputs keep their
                ' previous enabled state. Setting txPath.Text triggers a rebuild through
                ' txPath_TextChanged.
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.txArguments.Enabled = False
                    Me.txPath.Text = ""
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    load_options_3()
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.txPath.Enabled = True
                    ' A cancelled folder dialog leaves txPath unchanged.
                    If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.FolderBrowserDialog1.SelectedPath
                    End If
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.txPath.Enabled = True
                    Me.txArguments.Enabled = True
                    ' The path is cleared before the dialog, so cancelling leaves it empty rather
                    ' than holding an earlier file.
                    Me.txPath.Clear()
                    ' DefaultExt and Filter are reset on each use because openFileDialog1 is
                    ' shared by several cases and by the plugin handler.
                    With Me.openFileDialog1
                        .DefaultExt = ""
                        .Filter = ""
                    End With
                    If Me.openFileDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.openFileDialog1.FileName
                    End If
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    With Me.openFileDialog1
                        .DefaultExt = ""
                        .Filter = ""
                    End With
                    ' This case does not clear txPath first, so cancelling keeps the previous
                    ' path.
                    If Me.openFileDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.openFileDialog1.FileName
                    End If
                Case ""
                    Me.lsPlugins.Enabled = False
                    Me.txPath.Enabled = True
                    Me.txArguments.Enabled = False
                    Me.txPath.Clear()
                    With Me.openFileDialog1
                        .DefaultExt = ""
                        .Filter = ""
                    End With
                    If Me.openFileDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.openFileDialog1.FileName
                    End If
                ' Enables the plugin list and disables the other inputs only when plugins exist.
                ' The plugin-specific inputs are set only when the plugin selection changes,
                ' through lsPlugins_SelectedIndexChanged.
                Case ""
                    ' plugin actions
                    Me.lsPlugins.Enabled = True
                    If Me.lsPlugins.Items.Count > 0 Then
                        Me.cbLoadTrack.Enabled = False
                        Me.cbOptions.Enabled = False
                        Me.txPath.Enabled = False
                        Me.txArguments.Enabled = False
                    End If
            End Select
            ' Runs after every Tag case, so dialog results and freshly loaded options are
            ' included.
            update_action()
        End If
    End Sub

    ''' <summary>
    ''' Runs only after Load has finished. It reads the ActionList entry at the same index as the
    ''' plugin selection, enables that action type's inputs, may load options or open a dialog, then
    ''' rebuilds the action.
    ''' </summary>
    Private Sub lsPlugins_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lsPlugins.SelectedIndexChanged
        If LoadPlugins Then
            Select Case Vars.ActionList(Me.lsPlugins.SelectedIndex).ActionType
                Case PluginActionTypes.NoParameters
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    ' Fills cbOptions with load_options_1, which adds a placeholder when there are
                    ' no rows.
                    load_options_1()
                Case PluginActionTypes.SearchTrack
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                    Dim searchForm As New TrackSearchForm("", Me)
                    searchForm.ShowDialog(Me)
                Case PluginActionTypes.SelectFile
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                    ' txPath stays disabled, so the file path comes only from this dialog;
                    ' cancelling keeps the previous path.
                    If Me.openFileDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.openFileDialog1.FileName
                    End If
                Case PluginActionTypes.SelectFolder
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    ' The folder path also reaches txPath only through the dialog; cancelling
                    ' keeps the previous value.
                    If Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                        Me.txPath.Text = Me.FolderBrowserDialog1.SelectedPath
                    End If
                Case PluginActionTypes.PathAndArguments
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case PluginActionTypes.CategoryOptions
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    load_options_2()
                Case PluginActionTypes.GroupOptions
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = True
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = False
                    load_options_3()
                Case PluginActionTypes.TextArgument
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case PluginActionTypes.NumericArgument
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case PluginActionTypes.ValueArgument
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case PluginActionTypes.CommandArgument
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                Case PluginActionTypes.TimeArgument
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                ' The argument box keeps whatever enabled state it had before.
                Case PluginActionTypes.Simple
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                Case PluginActionTypes.CategoryTrack
                    Me.cbLoadTrack.Enabled = True
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
                    ' The category form is shown modally and disposed once it closes, before the
                    ' action is rebuilt.
                    Dim catForm As New AddCatTrackForm(Me)
                    catForm.ShowDialog(Me)
                    catForm.Dispose()
                ' Any other action type gets only the argument box.
                Case Else
                    Me.cbLoadTrack.Enabled = False
                    Me.cbOptions.Enabled = False
                    Me.txPath.Enabled = False
                    Me.txArguments.Enabled = True
            End Select
            ' Rebuilds txAction with the chosen plugin's header and the inputs its type uses.
            update_action()
        End If
    End Sub

End Class

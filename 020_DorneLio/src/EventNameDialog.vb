Imports garraVan

Public Class EventNameDialog
    ''' <summary>
    ''' Rotation list being edited; on OK the chosen category is written into it at the index held
    ''' in lookup.
    ''' </summary>
    Private rotations As RotationEditor = Nothing
    ''' <summary>
    ''' A value above zero is the index of an existing rule to modify; zero or the default of -1
    ''' means a new rule is added.
    ''' </summary>
    Private lookup As Integer = -1
    Private LangFile As String = "Files\English.lng"

    Public Sub New(ByVal rs As RotationEditor, ByVal looknum As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        rotations = rs
        lookup = looknum
        ' The dialog follows the program-wide always-on-top setting.
        Me.TopMost = Vars.AlwaysOnTop
    End Sub

    Private Sub SelSubcatDlg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If lookup > 0 Then
            'MODIFY RULE
            PopulateCombo(rotations.Rotations(lookup).SubcategoryID)
        Else
            'ADD RULE
            PopulateCombo(-1)
        End If
        lbEventName.Text = Lang.GetString(LangFile, "Name", "")
        butOK.Text = Lang.GetString(LangFile, "OK", "")
        butCancel.Text = Lang.GetString(LangFile, "butCancel", "")
        Me.Text = Lang.GetString(LangFile, "ModifyEvent", "")
    End Sub

    Private Sub PopulateCombo(ByVal lookup As Integer)
        ' /// Populate combobox with subcategories ///
        Dim dc As New MysqlClass
        Dim ds As New DataSet
        Dim tblname As String = "tblCategories"
        ' The returned count is used as the number of rows in ds.Tables(0), which are read by
        ' index from 0 to count - 1.
        Dim query_count As Integer = dc.MysqlQuery(tblname, ds)

        cbEventName.Items.Clear()
        If query_count > 0 Then
            For i As Integer = 0 To query_count - 1
                ' Each item keeps the category ID with its name, and the name is later used as the
                ' rule's display text.
                cbEventName.Items.Add(New Utils.TableData(CInt(ds.Tables(0).Rows(i).Item("ID").ToString()), ds.Tables(0).Rows(i).Item("Name").ToString()))
            Next
        Else
            ' With no categories, a placeholder with ID -1 is listed so the OK check, which needs
            ' a positive ID, rejects it.
            cbEventName.Items.Add(New Utils.TableData(-1, Lang.GetString(LangFile, "None", "")))
        End If

        If cbEventName.Items.Count > 0 Then
            ' Selects the first item by default; it stays selected when the rule's category ID
            ' matches no item.
            cbEventName.SelectedIndex = 0
        End If

        If lookup > 0 Then
            'MODIFY RULE - SELECTED
            For i As Integer = 0 To cbEventName.Items.Count - 1
                ' Matches by ID: a rule with SubcategoryID 7 selects the item whose TableID is 7.
                If DirectCast(cbEventName.Items(i), Utils.TableData).TableID = lookup Then
                    cbEventName.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        tblname = Nothing
        ds.Dispose()
        query_count = 0
    End Sub

    Private Sub butOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        ' Editing keeps the existing rule's RepeatRules, while adding passes False; every other
        ' field is rebuilt from the selected item.
        If Not rotations Is Nothing AndAlso DirectCast(cbEventName.SelectedItem, Utils.TableData).TableID > 0 Then
            If lookup > 0 Then
                'EDIT
                rotations(lookup) = New RotationEditor.RotationRow(-10, cbEventName.SelectedItem.ToString(), DirectCast(cbEventName.SelectedItem, Utils.TableData).TableID, "", DirectCast(cbEventName.SelectedItem, Utils.TableData).TableID, "", "", "", "", 0, 0, 0, "", 0, rotations.Rotations(lookup).RepeatRules, "", 0, 0, 0, 0)
            Else
                'ADD
                rotations(lookup) = New RotationEditor.RotationRow(-10, cbEventName.SelectedItem.ToString(), DirectCast(cbEventName.SelectedItem, Utils.TableData).TableID, "", DirectCast(cbEventName.SelectedItem, Utils.TableData).TableID, "", "", "", "", 0, 0, 0, "", 0, False, "", 0, 0, 0, 0)
            End If
        Else
            MsgBox(Lang.GetString(LangFile, "Error", ""), MsgBoxStyle.Exclamation, Lang.GetString(LangFile, "Error", ""))
        End If
        ' Closes in every case, even after the error message; no DialogResult is set, so the
        ' caller sees the outcome only through rotations.
        Me.Close()
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

End Class

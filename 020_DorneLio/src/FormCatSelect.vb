' A dialog lets the user pick a category, subcategory, genre, selection type, item count and
' repeat flag. On Add it packs these into one pipe-separated string, hands it to the host form's
' SetFileId and closes. The subcategory list is refilled whenever the category changes.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports garraVan
Imports garraVan.Utils
Imports garraVan.Categories

Public Partial Class FormCatSelect
    '
    ' Creates new form
    '
    Private xForm As Form
    ''' <summary>
    ''' The host must be a FormEventActions, because the Add handler casts it to that type when
    ''' clicked.
    ''' </summary>
    Public Sub New(ByVal xHost As Form)
        ' The InitializeComponent() call is required for Windows Forms designer support.
        InitializeComponent()
        xForm = xHost
    End Sub
    '
    Private Sub FormCatSelectLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = Vars.AlwaysOnTop
        ' This must run before cbSelType.SelectedIndex is set, since it clears and refills that
        ' list; setting index 0 on an empty list would throw.
        LoadLanguage()
        PopulateCatList(cbCategory, False)
        PopulateGenreList(cbGenre, True)
        cbSelType.SelectedIndex = 0
    End Sub
	'
	' Load language into form controls
	'
    Dim newFile As String = "Category Select.xml"
	Private Sub LoadLanguage()
        Dim c As Control = Me.GetNextControl(Me, True)
        Try
            While (Not c Is Nothing)
                ' A control keeps its designer text unless the language file has a non-empty
                ' string under that control's name.
                If ((TypeOf c Is Button Or TypeOf c Is Label Or TypeOf c Is GroupBox) AndAlso _
                    Lang.GetString(newFile, c.Name, "").Length > 0) Then
                    c.Text = Lang.GetString(newFile, c.Name, "")
                End If
                c = Me.GetNextControl(c, True)
            End While
        Catch ex As Exception
            ' An exception ends the walk early, so later controls keep designer text, but the
            ' custom strings below are still applied.
            LogMe(ex.Message, True)
        Finally
            c = Nothing
        End Try

        ' Custom
        Me.Text = Lang.GetString(newFile, "topLabel", "")
        cbSelType.Items.Clear()
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType0", ""))
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType1", ""))
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType2", ""))
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType3", ""))
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType4", ""))
        cbSelType.Items.Add(Lang.GetString(newFile, "cbSelType5", ""))
	End Sub
	
	' Populates Subcategory combo with values in 'subcategory' table
	Private Function PopulateSubcategory( ByVal sid As Integer) As Boolean
		PopulateSubCatList(sid, cbSubcategory, False)
		' The result is always False and the caller ignores it.
		Return False
	End Function

    Private Sub CbCategorySelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged
        ' Call PopulateSubcategory and display data in the ComboBox
        PopulateSubcategory(DirectCast(cbCategory.SelectedItem, TableData).TableID)
        ' Subcategories may be empty for a category, and setting index 0 on an empty list would
        ' throw.
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        End If
    End Sub

    Private Sub BAddCatTrackClick(sender As Object, e As EventArgs) Handles bAddCatTrack.Click
        Dim actionsForm As FormEventActions = DirectCast(xForm, FormEventActions)
        ' Field order is subcategory id, genre id, type index, count, repeat, subcategory name,
        ' genre name, type text, e.g. "5|2|0|10|True|Rock|Pop|Random".
        actionsForm.SetFileId = DirectCast(cbSubcategory.SelectedItem, TableData).TableID & "|" & _
            DirectCast(cbGenre.SelectedItem, TableData).TableID & "|" & _
            cbSelType.SelectedIndex & "|" & _
            nmItems.Value.ToString & "|" & _
            ckRepeat.Checked.ToString & "|" & _
            DirectCast(cbSubcategory.SelectedItem, TableData).TableName & "|" & _
            DirectCast(cbGenre.SelectedItem, TableData).TableName & "|" & _
            cbSelType.SelectedItem.ToString
        Me.Close()
    End Sub

End Class

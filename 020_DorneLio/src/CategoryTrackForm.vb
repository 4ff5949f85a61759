Imports garraVan

Public Class CategoryTrackForm
    Dim frm As Form 'the parent form
    Dim strSection As String = "filtertracks"

    Public Sub New(ByVal RDJparentFrm As Form)
        InitializeComponent()

        ' This replaces the designer's TopMost value with the user setting.
        Me.TopMost = garraVan.Vars.AlwaysOnTop

        'set the reference to the main form
        frm = RDJparentFrm
    End Sub

    Private Sub LoadForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Translate clears and refills the selection list, so the index is set only after it.
        Translate()
        'Category list
        Categories.PopulateCatList(cbCategory, False)
        'Genre list
        Categories.PopulateGenreList(cbGenre, True)
        'Select item
        cbSelType.SelectedIndex = 0
    End Sub

#Region "UI Translation"
    Private Sub Translate()
        ' lets go over all the controls in the form and assign a translation string
        Dim ctr As Control = Me.GetNextControl(Me, True)
        Try
            Do While ctr IsNot Nothing
                If TypeOf ctr Is Button Or TypeOf ctr Is Label Or TypeOf ctr Is GroupBox Then
                    ' An empty translation keeps the designer text.
                    If Lang.GetString(strSection, ctr.Name, "").Length > 0 Then
                        ' assign the control's translation string
                        ctr.Text = Lang.GetString(strSection, ctr.Name, "")
                    End If
                End If
                ' Continue with the next control.
                ctr = Me.GetNextControl(ctr, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            ctr = Nothing
        End Try
        '
        Me.Text = Lang.GetString(strSection, "title", "Filter Tracks")
        '
        cbSelType.Items.Clear()
        ' The order of these items fixes the selection index written to the filter line, which
        ' the auto DJ reads as its sort order (0 to 5), so keep it matching the designer list.
        cbSelType.Items.Add(Lang.GetString(strSection, "leastrecent", "Least Recently Played"))
        cbSelType.Items.Add(Lang.GetString(strSection, "mostrecent", "Most Recently Played"))
        cbSelType.Items.Add(Lang.GetString(strSection, "leastplayed", "Least Times Played"))
        cbSelType.Items.Add(Lang.GetString(strSection, "mostplayed", "Most Times Played"))
        cbSelType.Items.Add(Lang.GetString(strSection, "priority", "Priority"))
        cbSelType.Items.Add(Lang.GetString(strSection, "random", "Random"))
        '
    End Sub
#End Region

    Private Function GetSubCatList(ByVal MainCatID As Integer) As Boolean
        Categories.PopulateSubCatList(MainCatID, cbSubcategory, False)
    End Function

    Private Sub cbCategory_SelectedIndexChanged(ByVal sender As Object,
                                                ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged

        ' Changing category reloads subcategories and selects the first one, if any.
        GetSubCatList(CType(cbCategory.SelectedItem, Utils.TableData).TableID)
        If cbSubcategory.Items.Count > 0 Then cbSubcategory.SelectedIndex = 0
    End Sub

    Private Sub bAddCatTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddCatTrack.Click
        Dim frm As RotationForm = CType(Me.frm, RotationForm)
        ' Filter line fields are joined by "||": subcategory ID, genre ID, selection index, item
        ' count, repeat flag, then subcategory, genre and selection names. Example: IDs 12 and 3,
        ' Random, 1 item, no repeat gives "12||3||5||1||False||...". The parent must be a
        ' RotationForm.
        If cbSubcategory.SelectedItem Is Nothing Then Exit Sub
        frm.filtstr = CStr(CType(cbSubcategory.SelectedItem, Utils.TableData).TableID) + "||" +
                      CStr(CType(cbGenre.SelectedItem, Utils.TableData).TableID) + "||" +
                      CStr(cbSelType.SelectedIndex) + "||" + ItemsCount.Value.ToString() + "||" + RepeatCheck.Checked.ToString() + "||" +
                      CStr(CType(cbSubcategory.SelectedItem, Utils.TableData).TableName) + "||" +
                      CStr(CType(cbGenre.SelectedItem, Utils.TableData).TableName) + "||" + cbSelType.SelectedItem.ToString()
        Me.Close()
    End Sub
End Class

' A dialog that collects a subcategory, a genre, a selection type, a count and a repeat flag, then
' hands them back to the form that opened it as one pipe-delimited string. On load it translates
' its controls and fills the category, genre and selection-type combos, and choosing a category
' refills the subcategory combo. The Add button builds the string only when subcategory, genre and
' selection type are all selected, and the opening form must be an ActionEditorForm for the result
' to be written.
Imports garraVan

Partial Public Class AddCatTrackForm
    Private parentForm As Form

    Private langSection As String = "dlgAddCatTracks"

    Public Sub New(psender As Form)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        TopMost = Vars.AlwaysOnTop

        ' Kept so the Add button can write its result into the opening form.
        parentForm = psender

    End Sub


    Private Sub AddCatTrackForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TranslateForm()

        'By default fill list with categories
        Categories.PopulateCatList(cbCategory, False)
        Categories.PopulateGenreList(cbGenre, True)
        ' TranslateForm has already refilled this combo, so index 0 picks its first entry, the
        ' last-x-days option.
        cbSelType.SelectedIndex = 0

    End Sub

    Private Sub TranslateForm()
        Dim pAux As Control = GetNextControl(Me, True)
        Try
            While Not pAux Is Nothing
                ' Only buttons, labels and group boxes are translated, and a control keeps its
                ' designer text when the lookup for its name returns an empty string.
                If TypeOf pAux Is Button = True Or TypeOf pAux Is Label = True Or TypeOf pAux Is GroupBox = True Then
                    If Lang.GetString(langSection, pAux.Name, "").Length > 0 Then
                        pAux.Text = Lang.GetString(langSection, pAux.Name, "")
                    End If
                End If

                pAux = GetNextControl(pAux, True)
            End While
        Catch pEx As Exception
            Utils.LogMe(pEx.Message, True)
        Finally
            pAux = Nothing
        End Try

        Text = Lang.GetString(langSection, "dlgTitle", "")

        'Fill Combos
        cbSelType.Items.Clear()
        ' The order matters because the selected index goes into the result string: 0 days, 1
        ' hours, 2 minutes, 3 items, 4 months, 5 none.
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsLastxDays", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsLastxHours", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsLastxMinutes", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsLastxItems", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsLastxMonths", ""))
        cbSelType.Items.Add(Lang.GetString(langSection, "cbSelType.ItemsNone", ""))
    End Sub

    Private Function PopulateSubCategories(pID As Integer) As Boolean
        Categories.PopulateSubCatList(pID, cbSubcategory, False)
        Return False
    End Function

    Private Sub cbCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCategory.SelectedIndexChanged
        ' The selected item's TableID keys the subcategory lookup.
        PopulateSubCategories(CType(cbCategory.SelectedItem, Utils.TableData).TableID)
        If cbSubcategory.Items.Count > 0 Then
            cbSubcategory.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Fields are subcategory ID, genre ID, selection index, count, repeat flag, then the three
    ''' display texts, so IDs 12 and 3, hours, count 5 and repeat unchecked give "12|3|1|5|False|"
    ''' followed by those texts.
    ''' </summary>
    Private Sub bAddCatTrack_Click(sender As Object, e As EventArgs) Handles bAddCatTrack.Click
        ' If any of the three selections is missing, the click does nothing and the dialog stays
        ' open.
        If Me.cbSubcategory.SelectedItem Is Nothing OrElse Me.cbGenre.SelectedItem Is Nothing OrElse Me.cbSelType.SelectedItem Is Nothing Then
            Return
        End If

        'Return results
        CType(parentForm, ActionEditorForm).ActionTemplate = CStr(CType(Me.cbSubcategory.SelectedItem, Utils.TableData).TableID) &
                       "|" & CStr(CType(Me.cbGenre.SelectedItem, Utils.TableData).TableID) &
                       "|" & CStr(Me.cbSelType.SelectedIndex) &
                       "|" & Me.ItemsNumeric.Value.ToString() &
                       "|" & Me.RepeatCheckBox.Checked.ToString() &
                       "|" & CType(Me.cbSubcategory.SelectedItem, Utils.TableData).TableName &
                       "|" & CType(Me.cbGenre.SelectedItem, Utils.TableData).TableName &
                       "|" & Me.cbSelType.SelectedItem.ToString()

        Me.Close()
    End Sub

End Class

''' <summary>
''' Builds a category rule for the event editor. On load it translates the captions and fills the
''' category, genre and selection-type lists. Choosing a category refills the subcategories, and
''' Apply writes the rule into the calling form's CurrentPathValue and closes the dialog. The caller
''' given to the constructor must be an ActionEditorForm, because Apply casts it to one.
''' </summary>
Public Class TrackCategoryForm
    Dim callerForm As Form
    Dim langSection As String = CfgFileKey
    Sub New(ByVal p_Form As Form)
        InitializeComponent()

        Me.TopMost = garraVan.Vars.AlwaysOnTop
        callerForm = p_Form
    End Sub
    Private Sub TrackCategoryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ApplyLanguage()
        garraVan.Categories.PopulateCatList(cbCategory, False)
        garraVan.Categories.PopulateGenreList(cbGenre, True)
        ' ApplyLanguage has already replaced the designer's items with the translated ones, so
        ' index 0 selects the translated songs entry.
        cbSelType.SelectedIndex = 0
    End Sub
    Private Sub ApplyLanguage()
        Dim ctl As Control = GetNextControl(Me, True)
        Try
            Do Until ctl Is Nothing
                ' The lookup key is the control's Name, not its field name, so the Apply button is
                ' looked up as "Button1".
                If TypeOf ctl Is Button Or TypeOf ctl Is Label Or TypeOf ctl Is GroupBox Then
                    If garraVan.Lang.GetString(langSection, ctl.Name, "").Length > 0 Then ' keep the designer text if not defined in the language file
                        ctl.Text = garraVan.Lang.GetString(langSection, ctl.Name, "")
                    End If
                End If
                ctl = GetNextControl(ctl, True)
            Loop
        Catch ex As Exception
            garraVan.Utils.LogMe(ex.Message, True)
        Finally
            ctl = Nothing
        End Try
        Me.Text = garraVan.Lang.GetString(langSection, "mn_templates", "")
        ' Keep this order, because the rule stores cbSelType's index (0 songs through 5 durations)
        ' and not its text.
        cbSelType.Items.Clear()
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "songs", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "artists", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "categories", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "genres", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "tags", ""))
        cbSelType.Items.Add(garraVan.Lang.GetString(langSection, "durations", ""))
    End Sub
    Private Function FillSubcategories(ByVal p_Val As Integer) As Boolean
        garraVan.Categories.PopulateSubCatList(p_Val, cbSubcategory, False)
    End Function
    Private Sub cbCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCategory.SelectedIndexChanged
        FillSubcategories(CType(cbCategory.SelectedItem, garraVan.Utils.TableData).TableID)
        ' Preselecting the first subcategory means Apply has a subcategory to read unless the list
        ' is empty.
        If cbSubcategory.Items.Count > 0 Then cbSubcategory.SelectedIndex = 0
    End Sub
    Private Sub bAddCatTrack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAddCatTrack.Click
        If cbSubcategory.SelectedItem Is Nothing OrElse cbGenre.SelectedItem Is Nothing Then Exit Sub
        ' Fields sit in fixed positions, IDs and codes first and display names last. For example,
        ' subcategory 12, genre 3, Artists, 5 items and repeat off give "12;3;1;5;False;" followed
        ' by the three names.
        CType(callerForm, ActionEditorForm).CurrentPathValue = CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableID & _
      ";" & CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableID & _
      ";" & cbSelType.SelectedIndex & _
      ";" & ItemsUpDown.Value.ToString & _
      ";" & RepeatCheck.Checked.ToString & _
      ";" & CType(cbSubcategory.SelectedItem, garraVan.Utils.TableData).TableName & _
      ";" & CType(cbGenre.SelectedItem, garraVan.Utils.TableData).TableName & _
      ";" & cbSelType.SelectedItem.ToString
        Me.Close()
    End Sub
End Class

' Settings dialog that fills category and subcategory combo boxes for the intro, separator and
' ending choices, selects the entries whose TableID matches values held in Var, and writes the
' user's picks back to Var and to the plugin's settings when OK is pressed. Load fills each
' category list and selects the stored category, then builds that category's subcategory list and
' selects the stored subcategory. The IsLoaded flag keeps the SelectedIndexChanged handlers from
' rebuilding subcategory lists while Load is making these selections. The filter pair is active
' only when Vars.IsPro is true; otherwise both boxes are disabled and saved as -1.
Imports garraVan

Public Class FormSettings

#Region " Load and Initialize "

	''' <summary>
	''' Starts as False and becomes True only at the end of Load; every handler below checks it
	''' before acting.
	''' </summary>
	Private IsLoaded As New Boolean

	''' ==============================================================
	''' 
	''' <summary>
	''' Load information into the elements of the form.
	''' </summary>
	''' 
	''' <history>
	'''		19-Dec-2020 - Custom Elements
	''' </history>
	''' 
	''' ==============================================================
	Private Sub FormSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		' All three category lists are filled before any selection is made, because each search
		' below walks these items.
		Categories.PopulateCatList(cbIntroCat, False)
		Categories.PopulateCatList(cbSepCat, False)
		Categories.PopulateCatList(cbEndingsCat, False)

		' Intro Category
		For n As Integer = 0 To cbIntroCat.Items.Count - 1
			' Linear search for the item whose TableID equals the stored category; Exit For stops
			' at the first match, so if IDs repeat, the earliest one wins.
			If (CType(cbIntroCat.Items(n), Utils.TableData).TableID = Var.IntroCat) Then
				cbIntroCat.SelectedIndex = n
				Exit For
			End If
		Next

		' Intro Subcategory
		Categories.PopulateSubCatList(CType(cbIntroCat.SelectedItem, Utils.TableData).TableID, cbIntroSubcat, False)

		' This list was just built from the selected intro category, so the stored subcategory is
		' searched only inside that category.
		For n As Integer = 0 To cbIntroSubcat.Items.Count - 1
			If (CType(cbIntroSubcat.Items(n), Utils.TableData).TableID = Var.IntroSubcat) Then
				cbIntroSubcat.SelectedIndex = n
				Exit For
			End If
		Next


		' Separator Category
		For n As Integer = 0 To cbSepCat.Items.Count - 1
			If (CType(cbSepCat.Items(n), Utils.TableData).TableID = Var.SeparatorCat) Then
				cbSepCat.SelectedIndex = n
				Exit For
			End If
		Next

		' Separator Subcategory
		Categories.PopulateSubCatList(CType(cbSepCat.SelectedItem, Utils.TableData).TableID, cbSepSubcat, False)

		For n As Integer = 0 To cbSepSubcat.Items.Count - 1
			If (CType(cbSepSubcat.Items(n), Utils.TableData).TableID = Var.SeparatorSubcat) Then
				cbSepSubcat.SelectedIndex = n
				Exit For
			End If
		Next

		' Ending Category
		For n As Integer = 0 To cbEndingsCat.Items.Count - 1
			If (CType(cbEndingsCat.Items(n), Utils.TableData).TableID = Var.EndingsCat) Then
				cbEndingsCat.SelectedIndex = n
				Exit For
			End If
		Next

		' Ending Subcategory
		Categories.PopulateSubCatList(CType(cbEndingsCat.SelectedItem, Utils.TableData).TableID, cbEndingsSubcat, False)

		For n As Integer = 0 To cbEndingsSubcat.Items.Count - 1
			If (CType(cbEndingsSubcat.Items(n), Utils.TableData).TableID = Var.EndingsSubcat) Then
				cbEndingsSubcat.SelectedIndex = n
				Exit For
			End If
		Next

		' Plain values are copied straight from Var with no lookup.
		nmMaxTraks.Value = Var.MaxTracks
		ckShuffle.Checked = Var.ShufflePreview

		' Filter
		If (Vars.IsPro) Then
			CBCategory.Items.Clear()
			' The list is cleared first so the "--" entry with TableID -1 sits at index 0, ahead
			' of the real categories. A stored Filter_Category of -1 therefore selects it.
			CBCategory.Items.Add(New Utils.TableData(-1, "--"))
			Categories.PopulateCatList(CBCategory, True)
			For n As Integer = 0 To CBCategory.Items.Count - 1
				If (CType(CBCategory.Items(n), Utils.TableData).TableID = Var.Filter_Category) Then
					CBCategory.SelectedIndex = n
					Exit For
				End If
			Next

			' Subcategory
			Categories.PopulateSubCatList(CType(CBCategory.SelectedItem, Utils.TableData).TableID, CBSubcategory, False)
			For n As Integer = 0 To CBSubcategory.Items.Count - 1
				If (CType(CBSubcategory.Items(n), Utils.TableData).TableID = Var.Filter_Subcategory) Then
					CBSubcategory.SelectedIndex = n
					Exit For
				End If
			Next
		Else
			' For non-pro use the filter boxes stay disabled, and ButOK saves -1 for both.
			CBCategory.Enabled = False
			CBSubcategory.Enabled = False
		End If

		' Set last, so the selection changes made above did not trigger subcategory rebuilds in
		' the handlers.
		IsLoaded = True

	End Sub


#End Region


#Region " Events "


	''' <summary>
	''' Change the subcategories when the categories are modified
	''' </summary>
	Private Sub CbIntroCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbIntroCat.SelectedIndexChanged
		' After load, choosing a new category rebuilds its subcategory list, so the earlier
		' subcategory choice is not kept.
		If (IsLoaded = True) Then
			Categories.PopulateSubCatList(CType(cbIntroCat.SelectedItem, Utils.TableData).TableID, cbIntroSubcat, False)
		End If
	End Sub
	Private Sub CbSepCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSepCat.SelectedIndexChanged
		If (IsLoaded = True) Then
			Categories.PopulateSubCatList(CType(cbSepCat.SelectedItem, Utils.TableData).TableID, cbSepSubcat, False)
		End If
	End Sub
	Private Sub CbEndingsCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEndingsCat.SelectedIndexChanged
		If (IsLoaded = True) Then
			Categories.PopulateSubCatList(CType(cbEndingsCat.SelectedItem, Utils.TableData).TableID, cbEndingsSubcat, False)
		End If
	End Sub


	' Filter
	Private Sub CBCategory_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBCategory.SelectedIndexChanged
		' The IsPro check matches the disabled filter boxes set in Load.
		If (IsLoaded = True AndAlso Vars.IsPro) Then Categories.PopulateSubCatList(CType(CBCategory.SelectedItem, Utils.TableData).TableID, CBSubcategory, False)

	End Sub

#End Region

#Region " Button Functions "


	''' <summary>
	''' Save the selected settings
	''' </summary>
	Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click

		' Each choice is stored as the TableID of the selected item, which is the same key that
		' Load searches for.
		Var.IntroCat = CType(Me.cbIntroCat.SelectedItem, Utils.TableData).TableID
		Var.IntroSubcat = CType(Me.cbIntroSubcat.SelectedItem, Utils.TableData).TableID
		Var.SeparatorCat = CType(Me.cbSepCat.SelectedItem, Utils.TableData).TableID
		Var.SeparatorSubcat = CType(Me.cbSepSubcat.SelectedItem, Utils.TableData).TableID
		Var.EndingsCat = CType(Me.cbEndingsCat.SelectedItem, Utils.TableData).TableID
		Var.EndingsSubcat = CType(Me.cbEndingsSubcat.SelectedItem, Utils.TableData).TableID

		' Value is a Decimal, so CInt rounds it; for example, 3.5 becomes 4 under banker's
		' rounding.
		Var.MaxTracks = CInt(Me.nmMaxTraks.Value)
		Var.ShufflePreview = Me.ckShuffle.Checked
		If (Vars.IsPro) Then
			Var.Filter_Category = CType(CBCategory.SelectedItem, Utils.TableData).TableID
			Var.Filter_Subcategory = CType(CBSubcategory.SelectedItem, Utils.TableData).TableID
		Else
			Var.Filter_Category = -1
			Var.Filter_Subcategory = -1
		End If

		' Var is updated first and then each value is written as a string under its own key for
		' Var.PluginFileName, so memory and stored settings agree.
		Settings.Item(Var.PluginFileName, "IntroCat", "") = Var.IntroCat.ToString()
		Settings.Item(Var.PluginFileName, "IntroSubcat", "") = Var.IntroSubcat.ToString()
		Settings.Item(Var.PluginFileName, "SeparatorCat", "") = Var.SeparatorCat.ToString()
		Settings.Item(Var.PluginFileName, "SeparatorSubcat", "") = Var.SeparatorSubcat.ToString()
		Settings.Item(Var.PluginFileName, "EndingsCat", "") = Var.EndingsCat.ToString()
		Settings.Item(Var.PluginFileName, "EndingsSubcat", "") = Var.EndingsSubcat.ToString()

		Settings.Item(Var.PluginFileName, "MaxTracks", "") = Var.MaxTracks.ToString()
		Settings.Item(Var.PluginFileName, "ShufflePreview", "") = Var.ShufflePreview.ToString()

		Settings.Item(Var.PluginFileName, "Filter_Category", "") = Var.Filter_Category.ToString()
		Settings.Item(Var.PluginFileName, "Filter_Subcategory", "") = Var.Filter_Subcategory.ToString()

		' The form closes only after everything is saved.
		Me.Close()

	End Sub

	''' <summary>
	''' Cancel closes without touching Var or the stored settings.
	''' </summary>
	Private Sub ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
		Me.Close()
	End Sub


#End Region


End Class

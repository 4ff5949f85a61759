' A user control that shows a grid of numbered cart buttons and lets the user load, save and
' delete named cart sets kept in two MySQL tables, `carts` for names and `carts_list` for button
' rows. AssignSweepers rebuilds the grid from Var.swColumns and Var.swRows, and LoadCarts then
' fills buttons found by their Tag. CartsChanged rebuilds the shared CartsList from the grid and
' flags the host after every change. Choosing a set in cbCarts stores it in Var.DefaultCartID,
' saves it as a setting and reloads the grid. AssignSweepers must run before LoadCarts, since
' loading needs the fresh buttons in cartsPanel.
Imports garraVan
Imports garraVan.Utils
Imports garraVan.Vars

Public Class CartControl
    ''' <summary>
    ''' Replaced by each AssignSweepers call and Nothing until the first one, which is why
    ''' SweeperStarted and CartsChanged check it before use.
    ''' </summary>
    Private cartsPanel As TableLayoutPanel = Nothing
    Dim newSweeperPlayer As CartButtonControl
    ''' <summary>
    ''' Tag of the button that last asked for a track; AssignSweeper puts the chosen track on this
    ''' button.
    ''' </summary>
    Dim selectedButton As Integer
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Setting True rebuilds an empty grid, reapplies tooltips and loads the set in
    ''' Var.DefaultCartID; setting False does nothing.
    ''' </summary>
    Friend WriteOnly Property ReloadCarts As Boolean
        Set(value As Boolean)
            If value Then
                AssignSweepers()
                LoadLanguage()
                LoadCarts(Var.DefaultCartID)
            End If
        End Set
    End Property
    Friend WriteOnly Property ReloadLanguage As Boolean
        Set(value As Boolean)
            If value Then LoadLanguage()
        End Set
    End Property
    ''' <summary>
    ''' Selecting a matching item raises SelectedIndexChanged, which loads and saves that set. Zero,
    ''' negative values and IDs not in the list change nothing. The loop does not stop at a match.
    ''' </summary>
    Friend WriteOnly Property LoadCartSet As Integer
        Set(value As Integer)
            If value > 0 Then
                For Each o As TableData In cbCarts.Items
                    If o.TableID = value Then cbCarts.SelectedItem = o
                Next
            End If
        End Set
    End Property
    Private Sub LoadLanguage()
        butSave.ToolTipText = Lang.GetString(Var.PluginFileName, "tip_Save", "")
        butDelete.ToolTipText = Lang.GetString(Var.PluginFileName, "tip_Delete", "")
        butContinuous.ToolTipText = Lang.GetString(Var.PluginFileName, "tip_Continuous", "")
        butFade.ToolTipText = Lang.GetString(Var.PluginFileName, "tip_Fade", "")
        butStop.ToolTipText = Lang.GetString(Var.PluginFileName, "tip_Stop", "")
    End Sub
    Friend Sub ReloadGui()
        LoadLanguage()
        SweepersPanel.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        tableLayoutPanel1.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        cartsPanel.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        PanelStatus.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        cbCarts.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        cbCarts.ForeColor = Color.FromArgb(ColorScheme.Lists.ColorListText)
        lbCartName.ForeColor = Color.FromArgb(ColorScheme.ColorMainText)

        ColorScheme.SetControlStyle(butSave, False)
        ColorScheme.SetControlStyle(butDelete, False)
        ColorScheme.SetControlStyle(butFade, False)
        ColorScheme.SetControlStyle(butContinuous, False)
        ColorScheme.SetControlStyle(butStop, False)
        ColorScheme.SetControlStyle(butPrevious, False)
        ColorScheme.SetControlStyle(butNext, False)

        ' Only buttons with SweeperID 0 (no track assigned) are restyled, so buttons holding a
        ' track keep their own look.
        For Each p As CartButtonControl In cartsPanel.Controls
            If p.SweeperID = 0 Then p.ReloadGUI()
        Next
    End Sub
    Private Sub CartControlLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        AssignSweepers()
        LoadLanguage()
        LoadCarts(Var.DefaultCartID)
        ' Selecting the kept DefaultCartID set (else the first by name) raises SelectedIndexChanged,
        ' which shows its name.
        LoadCartsList()
        ReloadGui()
    End Sub
    ''' <summary>
    ''' Each number key plays the button whose Tag equals that digit; a digit with no matching
    ''' button does nothing.
    ''' </summary>
    Friend Sub CartKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.NumPad1 Then PlayCart(1)
        If e.KeyCode = Keys.NumPad2 Then PlayCart(2)
        If e.KeyCode = Keys.NumPad3 Then PlayCart(3)
        If e.KeyCode = Keys.NumPad4 Then PlayCart(4)
        If e.KeyCode = Keys.NumPad5 Then PlayCart(5)
        If e.KeyCode = Keys.NumPad6 Then PlayCart(6)
        If e.KeyCode = Keys.NumPad7 Then PlayCart(7)
        If e.KeyCode = Keys.NumPad8 Then PlayCart(8)
        If e.KeyCode = Keys.NumPad9 Then PlayCart(9)
        If e.KeyCode = Keys.NumPad0 Then PlayCart(0)
    End Sub
    Private Sub LoadCartsList()
        Dim ds As New DataSet
        ' Sorting by name orders the combo alphabetically, so the previous and next buttons step
        ' through sets in name order.
        Dim q As String = "SELECT `ID`, `name` FROM `carts` ORDER BY `name` ASC;"
        Dim num As Integer = Var.MyHost.MysqlQuery(q, ds)
        cbCarts.Items.Clear()
        If num > 0 Then
            For count As Integer = 0 To num - 1
                ' Each row becomes a TableData holding the set's ID, parsed from its string form,
                ' and its name.
                cbCarts.Items.Add(New TableData(CInt(ds.Tables(0).Rows(count).Item("ID").ToString), ds.Tables(0).Rows(count).Item("name").ToString))
            Next
        End If
        ' FindIndex returns -1 when the ID is absent, and Math.Max turns that into 0. For example,
        ' with IDs 3, 7, 9 in name order, a default of 7 selects index 1, while a default of 5
        ' selects index 0.
        If cbCarts.Items.Count > 0 Then cbCarts.SelectedIndex = Math.Max(0, cbCarts.Items.Cast(Of TableData).ToList.FindIndex(Function(o) o.TableID = Var.DefaultCartID))
        ds.Dispose()
        q = Nothing
        num = 0
    End Sub
    Private Sub CbCartsSelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCarts.SelectedIndexChanged
        ' Runs on every index change, including those made by code, so each selection reloads the
        ' grid and rewrites the DefaultCartID setting.
        Var.DefaultCartID = CType(cbCarts.SelectedItem, TableData).TableID
        LoadCarts(Var.DefaultCartID)
        Var.MyHost.SaveSetting(Var.PluginFileName, "DefaultCartID", Var.DefaultCartID.ToString)
        lbCartName.Text = CType(cbCarts.SelectedItem, TableData).TableName
        ' Once a set is chosen, the combo hides behind the label; LbCartName_Click shows the combo
        ' again.
        cbCarts.Visible = False
        lbCartName.Visible = True
    End Sub
    Private Sub ButDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click
        ' Only a user with the Modify Plugin Options right can delete, and only after confirming
        ' Yes.
        If currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) Then
            If MessageBox.Show(Lang.GetString(Var.PluginFileName, "DeleteCartMsg", ""), Lang.GetString(Var.PluginFileName, "DeleteCartTitle", ""), MessageBoxButtons.YesNo) = DialogResult.Yes Then
                ' The set's button rows and then its name row are removed, and both statements go
                ' in one batch.
                Dim q As String = "DELETE FROM `carts_list` WHERE `pID`=" & CType(cbCarts.SelectedItem, TableData).TableID & ";"
                q &= "DELETE FROM `carts` WHERE `ID`=" & CType(cbCarts.SelectedItem, TableData).TableID & ";"
                Var.MyHost.MysqlInsert(q)
                q = Nothing
                ' Reloading the list selects the first remaining set, as the deleted one is gone.
                LoadCartsList()
            End If
        End If
    End Sub
    Private Sub ButSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles butSave.Click
        If currentUser.ACLExists("Plugin Carts", "Modify Plugin Options", True) Then
            Dim sForm As New FormSave(Me)
            ' The dialog is modal, so the handler returns only after the form closes.
            sForm.ShowDialog()
        End If
    End Sub
    Private Sub ButFadeClick(ByVal sender As Object, ByVal e As EventArgs) Handles butFade.Click
        For Each sweeper As CartButtonControl In cartsPanel.Controls
            ' Copies butFade's toggle state to every button; AddtoCarts applies the same state to
            ' buttons that get a new track.
            sweeper.FadeStop = butFade.Selected
        Next
    End Sub
    Private Sub ButStopClick(ByVal sender As Object, ByVal e As EventArgs) Handles butStop.Click
        For Each sweeper As CartButtonControl In cartsPanel.Controls
            sweeper.StopCart = True
        Next
    End Sub
    Public Sub LoadMySweeper(sender As Object, PlayerID As Integer)
        ' PlayerID 0 marks an empty button. A filled button is cleared first; in both cases its
        ' Tag is recorded and the tracks window opens for the choice.
        If PlayerID = 0 Then
            selectedButton = CInt(CType(sender, CartButtonControl).Tag.ToString)
            Var.MyHost.ShowTracksWindow(Var.PluginName, -1, 0, -1)
        Else
            Dim clearSweeper As New CartButtonControl
            CType(sender, CartButtonControl).ClearCart = True
            selectedButton = CInt(CType(sender, CartButtonControl).Tag.ToString)
            Var.MyHost.ShowTracksWindow(Var.PluginName, -1, 0, -1)
        End If
    End Sub
    Public Sub ClearMySweeper(sender As Object, PlayerID As Integer)
        Dim clearSweeper As New CartButtonControl
        ' The button is emptied and CartsList is rebuilt at once so the host sees the change.
        CType(sender, CartButtonControl).ClearCart = True
        CartsChanged()
    End Sub
    Friend Sub SaveNewCart(cartID As Integer)
        If cartID > 0 Then SaveCarts(cartID)
    End Sub
    ''' <summary>
    ''' Rewrites set pID: all its rows are deleted, then one row is inserted per button with a
    ''' track, as a single batch. swButton stores the Tag, and color stores the ARGB integer that
    ''' AddtoCarts turns back into a Color. Setting DefaultCartID before LoadCartsList makes the
    ''' saved set the one selected.
    ''' </summary>
    Friend Function SaveCarts(pID As Integer) As Boolean
        Dim query As String = Nothing
        query = "DELETE FROM `carts_list` WHERE `pID`=" & pID & ";"
        For Each sweeper As CartButtonControl In cartsPanel.Controls
            If CInt(sweeper.SweeperID.ToString) > 0 Then
                query &= "INSERT INTO `carts_list` SET "
                query &= "`pID`=" & pID & ", "
                query &= "`swID`=" & sweeper.SweeperID.ToString & ", "
                query &= "`swButton`=" & sweeper.Tag.ToString & ", "
                query &= "`color`=" & sweeper.UserSetColor.ToArgb.ToString & ";"
            End If
        Next
        Var.MyHost.MysqlInsert(query)
        query = Nothing
        Var.DefaultCartID = pID
        LoadCartsList()
        Return Nothing
    End Function
    Private Function LoadCarts(pID As Integer) As Boolean
        AssignSweepers()
        Dim ds As New DataSet
        ' Rows are read in ID order; if two rows name the same button, the later one wins, because
        ' AddtoCarts overwrites the button.
        Dim q As String = "SELECT `swID`, `swButton`, `color` FROM `carts_list` WHERE `pID`=" & pID & " ORDER BY `ID` ASC;"
        Dim num As Integer = Var.MyHost.MysqlQuery(q, ds)
        If num > 0 Then
            For count As Integer = 0 To num - 1
                ' An empty color is passed as 0, which Color.FromArgb reads as fully transparent
                ' black.
                If String.IsNullOrEmpty(ds.Tables(0).Rows(count).Item("color").ToString) Then
                    AddtoCarts(CInt(ds.Tables(0).Rows(count).Item("swButton").ToString), CInt(ds.Tables(0).Rows(count).Item("swID").ToString), 0)
                Else
                    AddtoCarts(CInt(ds.Tables(0).Rows(count).Item("swButton").ToString), CInt(ds.Tables(0).Rows(count).Item("swID").ToString), CInt(ds.Tables(0).Rows(count).Item("color").ToString))
                End If
            Next
        End If
        ds.Dispose()
        q = Nothing
        num = 0
        ' AddtoCarts already publishes after each row; this call also covers a set with no rows,
        ' so the host sees the emptied grid.
        CartsChanged()
        Return Nothing
    End Function
    Friend Sub RefreshCarts()
        LoadCartsList()
    End Sub
    Private Sub SweeperStarted(butID As Integer)
        ' In continuous mode, starting one button stops all others; otherwise several carts can
        ' play at once.
        If butContinuous.Selected Then
            Try
                If cartsPanel IsNot Nothing Then
                    For Each c As CartButtonControl In cartsPanel.Controls
                        If CInt(c.Tag.ToString) <> butID Then
                            c.StopCart = True
                        End If
                    Next
                End If
            Catch ex As Exception
                LogMe(ex.Message & ": " & ex.StackTrace, False)
            End Try
        End If
    End Sub

    Private Function AssignSweepers() As Boolean
        Try
            ' On the first call cartsPanel is Nothing, so the loop throws and the empty Catch lets
            ' the rebuild go on.
            For Each sw As CartButtonControl In cartsPanel.Controls
                sw.ClearCart = True
            Next
        Catch ex As Exception

        End Try
        For count As Integer = 0 To SweepersPanel.Controls.Count - 1
            SweepersPanel.Controls(count).Dispose()
        Next
        cartsPanel = New TableLayoutPanel With {.Name = "CartsPanel", .Location = New Point(0, 0), .Size = New Size(400, 300), .TabIndex = 0, .Dock = DockStyle.Fill}
        cartsPanel.ColumnCount = Var.swColumns
        cartsPanel.RowCount = Var.swRows
        For c As Integer = 0 To Var.swColumns
            ' Each column and row gets an equal percentage; with 4 columns, each takes 25 percent
            ' of the width.
            cartsPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CType(100 / Var.swColumns, Single)))
        Next
        For r As Integer = 0 To Var.swRows
            cartsPanel.RowStyles.Add(New RowStyle(SizeType.Percent, CType(100 / Var.swRows, Single)))
        Next
        ' Buttons are numbered row by row from 1. In a 4-column grid, row 1, column 0 gets Tag 5.
        ' This Tag is the number used by the keys, PlayCart and the stored swButton.
        Dim Incr As Integer = 1
        For r As Integer = 0 To Var.swRows - 1
            For c As Integer = 0 To Var.swColumns - 1
                newSweeperPlayer = New CartButtonControl
                With newSweeperPlayer
                    .Size = New Size(5, 5)
                    .Dock = DockStyle.Fill
                    .Cursor = Cursors.Hand
                    .TabIndex = Incr
                    .Margin = New Padding(0)
                    .Tag = Incr
                    .CartText = Incr.ToString
                    .Name = "swBut" & r & c
                    ' A new button starts with no track, which also makes ReloadGui restyle it.
                    .SweeperID = 0 'No Sweeper Assigned
                End With
                AddHandler newSweeperPlayer.LoadSweeper, AddressOf LoadMySweeper
                AddHandler newSweeperPlayer.ClearSweeper, AddressOf ClearMySweeper
                AddHandler newSweeperPlayer.SweeperStarted, AddressOf SweeperStarted
                cartsPanel.Controls.Add(newSweeperPlayer, c, r)
                Incr += 1
            Next
        Next
        SweepersPanel.Controls.Add(cartsPanel)
        Return Nothing
    End Function
    Public Sub CartsChanged()
        ' The list is rebuilt from scratch on each call, so it always mirrors the grid's current
        ' order and contents.
        CartsList.Clear()
        Try
            If cartsPanel IsNot Nothing Then
                For Each sweeper As CartButtonControl In cartsPanel.Controls
                    ' Empty buttons have SweeperID 0 and so are also listed, each with its Tag as
                    ' ID.
                    If sweeper.SweeperID >= 0 Then
                        CartsList.Add(New Cart() With {.Duration = sweeper.Duration, .Title = sweeper.Title, .Artist = sweeper.Artist, .ID = CInt(sweeper.Tag.ToString)})
                    End If
                Next
            End If
        Catch ex As Exception
            LogMe(ex.Message & ": " & ex.StackTrace, False)
        End Try
        Var.MyHost.CartsChanged = True
    End Sub
    ''' <summary>
    ''' Toggles the cart whose button number (Tag) is cartNumber; no such button does nothing.
    ''' </summary>
    Friend Sub PlayCart(cartNumber As Integer)
        For Each c As CartButtonControl In cartsPanel.Controls
            If CInt(c.Tag.ToString) = cartNumber Then c.PlayCart = True : Exit For
        Next
    End Sub
    Friend Sub AssignSweeper(sID As Integer)
        ' Puts the chosen track on the button recorded by LoadMySweeper, with color 0.
        AddtoCarts(selectedButton, sID, 0)
    End Sub
    Private Sub AddtoCarts(butID As Integer, trackID As Integer, bColor As Integer)
        For Each clearSweeper As CartButtonControl In cartsPanel.Controls
            ' Buttons are matched by Tag. An unknown butID changes no button, but CartsChanged
            ' still runs.
            If CInt(clearSweeper.Tag.ToString) = butID Then
                clearSweeper.SweeperID = trackID
                clearSweeper.UserSetColor = Color.FromArgb(bColor)
                clearSweeper.FadeStop = butFade.Selected
                Exit For
            End If
        Next
        CartsChanged()
    End Sub
    Private Sub ButPrevious_Click(sender As Object, e As EventArgs) Handles butPrevious.Click
        ' Previous and next stop at the ends of the list. Each step raises SelectedIndexChanged,
        ' which loads the new set.
        If cbCarts.SelectedIndex > 0 Then
            cbCarts.SelectedIndex -= 1
        End If
    End Sub
    Private Sub ButNext_Click(sender As Object, e As EventArgs) Handles butNext.Click
        If cbCarts.SelectedIndex < (cbCarts.Items.Count - 1) Then
            cbCarts.SelectedIndex += 1
        End If
    End Sub
    Private Sub LbCartName_Click(sender As Object, e As EventArgs) Handles lbCartName.Click
        lbCartName.Visible = False
        cbCarts.Visible = True
    End Sub

    Private Sub CbCarts_Leave(sender As Object, e As EventArgs) Handles cbCarts.Leave
        ' Leaving the combo without choosing restores the label, which still shows the last
        ' selected set.
        cbCarts.Visible = False
        lbCartName.Visible = True
    End Sub
End Class

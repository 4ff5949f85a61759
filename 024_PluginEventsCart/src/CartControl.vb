' Shows the event categories from the host's MySQL database in a combo box, and below it a grid of
' cart buttons for the events in the chosen category. Loading the control, ReloadCarts and the
' refresh button all refill the categories and reselect DefaultCartID. Picking a category saves it
' as the new default and rebuilds the grid, sized by the shared swRows and swColumns values.
' ReloadGUI then reapplies the colour scheme to the panels and to every button.
Imports System.ComponentModel
Imports garraVan.Utils
Imports garraVan.Vars
Imports garraVan.Evritec.Forms.Controls

Public Class CartControl

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Called after each grid rebuild and by the plugin on a skin change; each button restyles
    ''' itself through its own ReloadGUI.
    ''' </summary>
    Friend Sub ReloadGUI()

        Me.SweepersPanel.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        Me.tableLayoutPanel1.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        Me.cartsPanel.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        Me.cbEventsCategory.BackColor = Color.FromArgb(ColorScheme.Lists.ColorBackLists)
        Me.cbEventsCategory.ForeColor = Color.FromArgb(ColorScheme.Lists.ColorListText)

        ColorScheme.SetControlStyle(Me.butRefresh, False)

        For Each Control As CartButtonControl In Me.cartsPanel.Controls

            Control.ReloadGUI()
        Next

    End Sub

    Private Sub CartControlLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PopulateCategories(DefaultCartID)
    End Sub

    Friend Sub ReloadCarts()
        PopulateCategories(DefaultCartID)
    End Sub

    ''' <summary>
    ''' Items are TableData pairs of ID and name, sorted by name. Setting SelectedIndex below raises
    ''' CbCartsSelectedIndexChanged, which is what rebuilds the grid.
    ''' </summary>
    Private Sub PopulateCategories(Optional ByVal catID As Integer = 0)
        Dim ds As New DataSet
        Dim query As String = "SELECT `ID`, `name` FROM `events_categories` ORDER BY `name` ASC;"
        Dim rows As Integer = MyHost.MysqlQuery(query, ds)
        Dim count As Integer = 0

        Me.cbEventsCategory.Items.Clear()

        ' Stays 0 when no row matches catID, so the first category by name is chosen. Example: IDs
        ' 5, 2, 9 in name order and catID 9 give iSelection 2.
        Dim iSelection As Integer = 0

        If rows > 0 Then
            For count = 0 To rows - 1

                Me.cbEventsCategory.Items.Add(New TableData(CInt(ds.Tables(0).Rows(count).Item("ID").ToString), ds.Tables(0).Rows(count).Item("name").ToString))

                If CInt(ds.Tables(0).Rows(count).Item("ID").ToString) = catID Then
                    iSelection = count
                End If

            Next
        End If

        ' With no categories nothing is selected, so the grid is left as it was.
        If Me.cbEventsCategory.Items.Count > 0 Then

            If iSelection < Me.cbEventsCategory.Items.Count Then
                Me.cbEventsCategory.SelectedIndex = iSelection
            Else
                Me.cbEventsCategory.SelectedIndex = 0
            End If

        End If


        ds.Dispose()
        query = Nothing
        rows = Nothing
        count = Nothing
    End Sub

    ''' <summary>
    ''' The choice is stored under DefaultCartID in the plugin's settings section, so Initialize
    ''' restores it on the next start.
    ''' </summary>
    Private Sub CbCartsSelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEventsCategory.SelectedIndexChanged
        DefaultCartID = CType(Me.cbEventsCategory.SelectedItem, TableData).TableID
        MyHost.SaveSetting(PluginFileName, "DefaultCartID", DefaultCartID.ToString)
        AssignSweepers(DefaultCartID)

    End Sub

    ''' <summary>
    ''' Replaced by a new panel on every AssignSweepers call and Nothing until the first one.
    ''' </summary>
    Dim cartsPanel As TableLayoutPanel = Nothing

    ''' <summary>
    ''' Builds a fresh grid of numbered buttons, then gives the nth type-3 event of the category, by
    ''' name order, to the button tagged n.
    ''' </summary>
    Private Sub AssignSweepers(ByVal cartID As Integer)

        Dim I As Integer
        Dim cartButton As CartButtonControl

        ' On the first call cartsPanel is still Nothing; the exception this raises is caught here.
        Try
            For Each tControl As CartButtonControl In cartsPanel.Controls
                tControl.ClearCart()
            Next
        Catch ex As Exception

        End Try


        For I = 0 To SweepersPanel.Controls.Count - 1
            SweepersPanel.Controls(I).Dispose()
        Next

        cartsPanel = New TableLayoutPanel

        Me.cartsPanel.Name = "CartsPanel"
        Me.cartsPanel.Location = New System.Drawing.Point(0, 0)
        Me.cartsPanel.Size = New System.Drawing.Size(400, 300)
        Me.cartsPanel.TabIndex = 0
        Me.cartsPanel.Dock = DockStyle.Fill
        Me.cartsPanel.ColumnCount = swColumns
        Me.cartsPanel.RowCount = swRows

        For I = 0 To swColumns
            ' Each column takes an equal percentage share, e.g. 25 percent with 4 columns.
            cartsPanel.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, CSng(100 / swColumns)))
        Next
        For I = 0 To swRows
            cartsPanel.RowStyles.Add(New RowStyle(SizeType.Percent, CSng(100 / swRows)))
        Next


        ' Buttons are numbered row by row. With 4 columns, row 1 and column 2 gets 1×4+2+1 = 7,
        ' and that number is kept in Tag for matching events.
        Dim intSwCount As Integer = 1
        For x = 0 To swRows - 1
            For y = 0 To swColumns - 1

                cartButton = New CartButtonControl
                cartButton.Size = New System.Drawing.Size(5, 5)
                cartButton.Dock = DockStyle.Fill
                cartButton.Cursor = Cursors.Hand
                cartButton.TabIndex = intSwCount
                cartButton.Margin = New Padding(0, 0, 0, 0)
                cartButton.Tag = intSwCount
                cartButton.CartText = intSwCount.ToString
                cartButton.Name = "swBut" & x & y
                ' -1 marks a button with no event assigned.
                cartButton.EventID = -1
                cartsPanel.Controls.Add(cartButton, y, x)
                intSwCount += 1

            Next
        Next
        SweepersPanel.Controls.Add(cartsPanel)

        Dim ds As New DataSet
        Dim query As String = "SELECT * FROM `events` WHERE `type`=3 AND `catID`=" & cartID & " ORDER BY `name` ASC;"
        Dim rows As Integer = MyHost.MysqlQuery(query, ds)

        If rows > 0 Then

            ' An event whose position exceeds the button count finds no matching Tag and is not
            ' shown. With 24 buttons, events 25 to 30 are dropped.
            For I = 0 To rows - 1
                For Each cControl As CartButtonControl In cartsPanel.Controls


                    If CInt(cControl.Tag.ToString) = I + 1 Then
                        cControl.EventID = CInt(ds.Tables(0).Rows(I).Item("ID").ToString)
                        cControl.CartText = ds.Tables(0).Rows(I).Item("name").ToString

                    End If
                Next
            Next

        Else
            ' With no events in the category, every button is cleared.
            For Each cControl As CartButtonControl In cartsPanel.Controls

                cControl.ClearCart()

            Next
        End If

        ds.Dispose()
        query = Nothing
        ' Styles the newly created buttons.
        ReloadGUI()

    End Sub

    Private Sub butRefresh_Click(sender As Object, e As EventArgs) Handles butRefresh.Click
        PopulateCategories(DefaultCartID)
    End Sub

End Class

' Lets the user save the current carts either as a newly created cart row or over an existing one
' picked from a list, then passes the chosen ID back to the calling CartControl through
' SaveNewCart. On load it translates captions through Lang and fills the combo from the carts
' table. The OK handler inserts a new row when needed, reloads the list, and finds the new row by
' name before calling back. The two radio buttons switch which input is active.
Imports garraVan

Public Class FormSave
    ''' <summary>
    ''' The CartControl that opened the dialog; OK reports the chosen cart ID back to it.
    ''' </summary>
    Private callerForm As CartControl

    Public Sub New(ByVal sender As CartControl)
        ' Aquesta crida és exigida pel disenyador.
        InitializeComponent()

        ' Afegiu el codi d'inicialització després d'InitializeComponent().
        callerForm = sender
    End Sub

    Public Sub FormSaveLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Each lookup passes the designer text as the fallback, so a key with no translation keeps
        ' the current caption.
        Me.Text = Lang.GetString(Var.PluginFileName, "SaveCartTitle", Me.Text)

        rdNewCart.Text = Lang.GetString(Var.PluginFileName, "rdNewCart", rdNewCart.Text)
        rdReplaceCart.Text = Lang.GetString(Var.PluginFileName, "rdReplaceCart", rdReplaceCart.Text)
        butCancel.Text = Lang.GetString(Var.PluginFileName, "butCancel", butCancel.Text)
        butOk.Text = Lang.GetString(Var.PluginFileName, "butOk", butOk.Text)

        PopulateCarts()
    End Sub

    Private Sub PopulateCarts()
        Const sql = "SELECT `ID`, `name` FROM `carts` ORDER BY `name` ASC;"

        Dim ds = New DataSet
        ' The returned count sets the loop bound, so zero rows leaves the list empty.
        Dim iRecords As Integer = MyHost.MysqlQuery(sql, ds)

        cbCarts.Items.Clear()

        If iRecords > 0 Then
            For i = 0 To iRecords - 1
                ' The ID column's text goes to the constructor's Integer parameter and is
                ' converted on the call.
                cbCarts.Items.Add(New TableData(ds.Tables(0).Rows(i).Item("ID").ToString, ds.Tables(0).Rows(i).Item("name").ToString))
            Next
        End If

        If cbCarts.Items.Count > 0 Then cbCarts.SelectedIndex = 0

        ds.Dispose()
        iRecords = Nothing
        ds = Nothing

        ' Starts in new-cart mode, where the CheckedChanged handler enables the name box and
        ' disables the list.
        rdNewCart.checked = True
    End Sub

    Private Sub ButOkClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOk.Click
        ' An empty name skips creating a cart, and nothing is saved in new-cart mode.
        If rdNewCart.Checked = True AndAlso txNewCartsName.Text.Length > 0 Then
            ' Save new Cart
            Dim sql As String = "INSERT INTO `carts` SET `name` = '" & Utils.QueryFix(txNewCartsName.Text) & "';"
            MyHost.MysqlInsert(sql)

            ' Populate Carts
            Dim ds As DataSet
            ds = New DataSet
            sql = "SELECT `ID`, `name` FROM `carts` ORDER BY `name` ASC;"
            ' The list is reloaded so the freshly inserted row, whose ID the database assigns, can
            ' be found below.
            Dim iRecords As Integer = MyHost.MysqlQuery(sql, ds)

            cbCarts.Items.Clear()

            If iRecords > 0 Then
                For i = 0 To iRecords - 1
                    cbCarts.Items.Add(New TableData(ds.Tables(0).Rows(i).Item("ID").ToString, ds.Tables(0).Rows(i).Item("name").ToString))
                Next
            End If

            If cbCarts.Items.Count > 0 Then cbCarts.SelectedIndex = 0

            ' If no name matches, the first set by name stays selected and receives the save.
            ' Among sets sharing the name, the one with the highest ID is the row just inserted.
            Dim newestId As Integer = Integer.MinValue
            For Each tmpItem As TableData In cbCarts.Items
                If tmpItem.TableName = txNewCartsName.Text AndAlso tmpItem.TableId > newestId Then
                    cbCarts.SelectedItem = tmpItem
                    newestId = tmpItem.TableId
                End If
            Next

            ds.Dispose()
            sql = Nothing
            iRecords = Nothing
            ds = Nothing

            callerForm.SaveNewCart(CType(cbCarts.SelectedItem, TableData).TableId)

        End If

        ' Replace mode needs a selected cart, so with no carts listed nothing is saved.
        If rdReplaceCart.Checked = True AndAlso cbCarts.SelectedItem IsNot Nothing Then
            ' Replace CartID
            callerForm.SaveNewCart(CType(cbCarts.selectedItem, TableData).TableId)
        End If
    End Sub

    Private Sub ButCancelClick(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        ' Closes without calling back, so the caller's cart is left unchanged.
        Me.Close()
    End Sub

    Private Sub RdNewCartCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdNewCart.CheckedChanged
        If rdNewCart.Checked = True Then
            txNewCartsName.Enabled = True
            cbCarts.Enabled = False
        End If
    End Sub

    Private Sub RdReplaceCartCheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdReplaceCart.CheckedChanged
        If rdReplaceCart.Checked = True Then
            txNewCartsName.Enabled = False
            cbCarts.Enabled = True
        End If
    End Sub

    Friend Class TableData
        Public TableId As Integer
        Public TableName As String

        Public Sub New(ByVal newId As Integer, ByVal newTableName As String)
            TableId = newId
            TableName = newTableName
        End Sub

        Public Overrides Function ToString() As String
            ' For example, ID 7 named "Jingles" shows as "[7] Jingles" in the combo.
            Return "[" & CStr(TableId) & "] " & TableName
        End Function
    End Class
End Class

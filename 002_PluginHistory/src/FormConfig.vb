' Lets the user edit the history plugin's options. The load handler copies the current values from
' Var into the controls and fills the captions through garraVan.Lang. The OK handler writes the
' values back to host storage through Var.MyHost.SaveSetting and to Var, and passes the listeners
' flag to MyMaster. The browse button fills both the path box and Var.ListenersFile.
Imports System.Windows.Forms

Public Class FormConfig
	Dim MyMaster As PluginClass
	Public Sub New(master As PluginClass)
		MyMaster = master
		InitializeComponent()
		Me.TopMost = garraVan.Vars.AlwaysOnTop
	End Sub
    Private Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If a stored value lies outside a NumericUpDown's range, setting Value throws. The
        ' message is shown, the later assignments in this block are skipped, and the captions
        ' below are still set.
        Try
            Me.nmZone.Value = New Decimal(Var.PluginZone)
            Me.nmRows.Value = New Decimal(Var.RowsDisplay)
            Me.ckShowListeners.Checked = Var.ShowListeners
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Me.Text = garraVan.Lang.GetString(Var.PluginFileName, "HistoryOptions", "")
        Me.topLabel.Text = garraVan.Lang.GetString(Var.PluginFileName, "HistoryOptions", "")
        Me.grOptions.Text = garraVan.Lang.GetString(Var.PluginFileName, "grOptions", "")
        Me.lbZone.Text = garraVan.Lang.GetString(Var.PluginFileName, "lbZone", "")
        Me.lbRows2Display.Text = garraVan.Lang.GetString(Var.PluginFileName, "lbRows2Display", "")
        Me.ckShowListeners.Text = garraVan.Lang.GetString(Var.PluginFileName, "ShowListeners", "")

        lbListenersFile.Text = garraVan.Lang.GetString(Var.PluginFileName, "lbListenersFile", "Listeners Count File")
        txBrowseFile.Text = Var.ListenersFile
        Me.butOK.Text = garraVan.Lang.GetString(Var.PluginFileName, "butOK", "")
	End Sub
	Sub ButOKClick(sender As Object, e As EventArgs) Handles butOK.Click
        ' Starts True so that, with the box unticked, OK always closes the form.
        Dim FileExist As Boolean = True
        ' Settings are saved before the file check, so they are kept even when the warning below
        ' leaves the form open.
        Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", Me.nmZone.Value)
        Var.MyHost.SaveSetting(Var.PluginFileName, "RowsDisplay", Me.nmRows.Value)
        Var.MyHost.SaveSetting(Var.PluginFileName, "ShowListeners", ckShowListeners.Checked.ToString)
        If txBrowseFile.TextLength > 0 Then
            Var.MyHost.SaveSetting(Var.PluginFileName, "ListenersFile", txBrowseFile.Text)
        Else
            Var.MyHost.SaveSetting(Var.PluginFileName, "ListenersFile", "")
        End If
        Var.ListenersFile = txBrowseFile.Text
        Var.RowsDisplay = CInt(Me.nmRows.Value)
        Var.ShowListeners = ckShowListeners.Checked
        MyMaster.ShowListenersLabel = Var.ShowListeners
        ' With the box ticked, a path that is empty or names no existing file raises the warning
        ' below.
        If ckShowListeners.Checked Then
            If IO.File.Exists(txBrowseFile.Text) Then
                FileExist = True
                Var.ListenersFile = txBrowseFile.Text
            Else
                FileExist = False
            End If
        End If
        ' Comparing before overwriting means ReloadZones is raised only when the zone number
        ' changes, e.g. from 2 to 3, and not when 3 is saved again.
        If Not Var.PluginZone = CInt(Me.nmZone.Value) Then
            Var.PluginZone = CInt(Me.nmZone.Value)
            Var.MyHost.ReloadZones = True
        End If
        If FileExist Then
            Me.Close()
        Else
            MsgBox("Please set the path of file containing the listeners count if you enable this option!", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

    Private Sub ButBrowse_Click(sender As Object, e As EventArgs) Handles butBrowse.Click
        With SelectFile
            .DefaultExt = "txt"
            .Filter = "Text files (*.txt)|*.txt"
        End With
        If SelectFile.ShowDialog() = DialogResult.OK Then
            ' Var.ListenersFile changes as soon as a file is picked, so Cancel does not undo this.
            Var.ListenersFile = SelectFile.FileName
            txBrowseFile.Text = SelectFile.FileName
        End If
    End Sub

End Class

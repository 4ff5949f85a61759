' Edits the home page and zone held in the shared Var module, and can empty the history file. Load
' fills the controls from Var; OK copies any changed values back, persists both through the host
' and sets its ReloadZones flag; Cancel closes without saving.
Imports System.IO

Public Class FormConfig
	
	Sub FormConfigLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		Me.txHomepage.Text = Var.HomePage
		Me.nmZone.Value = Var.PluginZone
    End Sub
	
	
	Sub ButClearHistoryClick(sender As Object, e As EventArgs) Handles butClearHistory.Click
		If File.Exists(System.Environment.CurrentDirectory & Var.HistoryFile) Then
			' Append set to False truncates the existing file, so the empty write leaves it at
			' zero length.
			Dim StrmWrt2File As New StreamWriter(System.Environment.CurrentDirectory & Var.HistoryFile, False)
			Try
				StrmWrt2File.Write("")
				
			Catch ex As Exception
                MsgBox(ex.Message)
			Finally
				StrmWrt2File.Close()
			End Try
        End If
		
		
	End Sub
	
	
	Sub ButOkClick(sender As Object, e As EventArgs) Handles ButOk.Click
        If Var.PluginZone <> nmZone.Value OrElse Var.HomePage <> txHomepage.Text Then
            Var.HomePage = txHomepage.Text
            Var.PluginZone = Convert.ToInt32(nmZone.Value)
            Var.MyHost.SaveSetting(Var.PluginFileName, "PluginZone", Var.PluginZone.ToString)
            Var.MyHost.SaveSetting(Var.PluginFileName, "HomePage", Var.HomePage)
            Var.MyHost.ReloadZones = True
        End If
        Me.Close()
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        Close()
    End Sub
End Class

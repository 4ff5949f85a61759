''' <summary>
''' Holds the host reference, settings key and defaults shared by the plugin class and config form.
''' </summary>
Public Module Var
    Friend MyHost As garraVan.IHost
    Friend PluginFileName As String
    Friend HomePage As String = "https://google.com"
    Friend PluginZone As Integer = 2
    Friend HistoryFile As String = "\Plugins\Plugin_WebBrowser_Hist.txt"
End Module

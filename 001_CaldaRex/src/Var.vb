' Holds the host reference and plugin identity values shared across the plugin.
Imports garraVan

Friend Module Var
	Friend MyHost As IHost
	Friend PluginFileName As String
	Friend PluginName As String
	Friend PluginZone As Integer = 2
End Module

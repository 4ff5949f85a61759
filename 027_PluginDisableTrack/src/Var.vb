' Shared plugin state that Initialize fills and ShowAbout reads.
Imports garraVan

Module Var

  Friend MyHost As IHost
  Friend PluginFileName As String

  Friend PluginName As String ' AKA plugin title
  Friend PluginZone As Integer = 2
End Module

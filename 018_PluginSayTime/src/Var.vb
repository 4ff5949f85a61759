' Module-wide state shared by the plugin's classes: the host reference, the plugin's names and its
' zone number.
Imports System
Imports System.Reflection
Imports garraVan
Imports garraVan.Events
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports un4seen.Bass.AddOn.Mix
Imports un4seen.Bass

Module Var
    Friend MyHost As IHost

    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 2

End Module

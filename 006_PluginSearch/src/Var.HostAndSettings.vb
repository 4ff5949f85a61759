' Holds assembly-wide shared plugin state: the host reference, name strings and setting flags with
' their defaults.
Imports garraVan
Imports System.Runtime.CompilerServices

Public Module Var
    ''' <summary>
    ''' Nothing until assigned, as are both name strings below.
    ''' </summary>
    Friend MyHost As IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend RealTimeRefresh As Boolean = False
    Friend PluginZone As Integer = 2
    Friend AlbumSearch As Boolean = False
    Friend AdvancedFilters As Boolean = False
End Module

''' <summary>
''' Holds state shared across the plugin: the host reference, the plugin's file name and location
''' (defaulting to the application's base directory), and default setting values.
''' </summary>
Module Var

    Friend MyHost As garraVan.IHost

    Friend PluginFileName As String = ""
    Friend PluginName As String = ""
    Friend PluginLocation As String = AppDomain.CurrentDomain.BaseDirectory()

    Friend vRate As Integer = 0
    Friend Volume As Integer = 10
    Friend TTSonComments As Boolean = False
    Friend PluginZone As Integer = 2

End Module

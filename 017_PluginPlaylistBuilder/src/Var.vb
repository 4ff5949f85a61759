''' <summary>
''' Variables for the plug-in, set by PluginClass.Initialize and read by its forms.
''' </summary>
Public Module Var
    Friend MyHost As garraVan.IHost
    ''' <summary>
    ''' The assembly name: the file of the plug-in's settings and language texts.
    ''' </summary>
    Friend PluginFileName As String
    Friend PluginName As String
    Friend PluginZone As Integer = 0
    ''' <summary>
    ''' Recording device and its input chosen in FormRecorder (settings "soundcard" and "input"); -1
    ''' when none was chosen.
    ''' </summary>
    Friend recInput As Integer = -1
    Friend recInputChannel As Integer = -1
End Module

' Holds state shared across the plugin: the host reference and file name set in Initialize, and
' the options it loads, which GenPreview and the element queries then read.
Imports garraVan
Imports garraVan.Users
Imports garraVan.Settings

Module Var
   Friend MyHost As IHost
   Friend PluginFileName As String
   Friend PluginName As String

   Friend PluginZone As Integer = PluginZones.MainForm
   Friend IntroCat As Integer = -1
   Friend IntroSubcat As Integer = -1
   Friend SeparatorCat As Integer = -1
   Friend SeparatorSubcat As Integer = -1
   Friend EndingsCat As Integer = -1
   Friend EndingsSubcat As Integer = -1
   Friend ShufflePreview As Boolean = False
   Friend MaxTracks As Integer = 5
   Friend Filter_Category As Integer = -1
   Friend Filter_Subcategory As Integer = -1
End Module

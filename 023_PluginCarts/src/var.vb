' Holds the plugin's shared state, including the host interface, display settings and the list of
' carts, with Cart as a plain record of one button's track.
Imports garraVan

Public Module Var
    Friend MyHost As IHost
    Friend PluginFileName As String
    Friend PluginName As String
    Friend SepWindow As Boolean = False
    Friend pluginZone As Integer = 2

    ''' <summary>
    ''' The default grid is 4 rows by 8 columns, which gives 32 buttons.
    ''' </summary>
    Friend swRows As Integer = 4
    Friend swColumns As Integer = 8
    Friend DefaultCartID As Integer = 0
    Friend StopDurationFade As Integer = 0
    ''' <summary>
    ''' One entry per button, refilled by CartControl.CartsChanged.
    ''' </summary>
    Friend CartsList As New List(Of Cart)
End Module

Friend Class Cart
    Public ID As Integer
    Public Title As String
    Public Artist As String
    Public Duration As String
End Class

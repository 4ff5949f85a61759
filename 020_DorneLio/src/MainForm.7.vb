' Nests in MainForm a small holder that pairs a path with a Long position and a text description.
Imports System.ComponentModel
Imports garraVan
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.Misc

Partial Public Class MainForm
    Inherits Form

    Public Class Marker2
        Public Path As String = ""
        Public Position As Long = 0
        Public Description As String = "Idle"
        ''' <summary>
        ''' Sets only Path and Position, so Description stays "Idle" until a caller assigns it.
        ''' </summary>
        Public Sub New(markerPath As String, ByVal markerPosition As Long)
            Path = markerPath
            Position = markerPosition
        End Sub
    End Class

End Class

Partial Public Class CueEditorForm : Inherits Form

#Region "Properties"


#End Region

#Region "Methods"

    ' ET: Marker2
    ' ------------------------- 
    Public Class Marker2
        ' Params
        '----------
        Public Path As String = ""
        ''' <summary>
        ''' The only constructor always overwrites this zero default.
        ''' </summary>
        Public Offset As Long = 0
        ''' <summary>
        ''' The constructor never sets Label, so it stays empty until a caller assigns it.
        ''' </summary>
        Public Label As String = ""

        ' Funcs
        '----------
        Public Sub New(ByVal _path As String, ByVal _offset As Long)
            ' Stores both arguments as given, with no check on the path or offset.
            Path = _path
            Offset = _offset
        End Sub

    End Class

#End Region

End Class

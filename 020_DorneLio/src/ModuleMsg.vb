''' <summary>
''' Custom Formmessages
''' </summary>
Public Module ModuleMsg
    ''' <summary>
    ''' Returns True for every input.
    ''' </summary>
    Friend Function ShowMessage(ByVal title As String, ByVal msgText As String, ByVal iDuration As Int32, Optional ByVal iconPath As String = Nothing) As Boolean
        Return True
    End Function
End Module

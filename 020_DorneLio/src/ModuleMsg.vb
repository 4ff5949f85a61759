''' <summary>
''' Custom Formmessages
''' </summary>
Public Module ModuleMsg
    ''' <summary>
    ''' Shows the message as a FormMessage toast; returns True for every input.
    ''' </summary>
    Friend Function ShowMessage(ByVal title As String, ByVal msgText As String, ByVal iDuration As Int32, Optional ByVal iconPath As String = Nothing) As Boolean
        Call New FormMessage(title, msgText, iDuration, iconPath).Show()
        Return True
    End Function
End Module

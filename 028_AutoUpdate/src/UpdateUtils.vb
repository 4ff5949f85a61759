''' <summary>
''' The files the updater knows of: installed ones after ScanFiles, the newer ones after CheckUpdates.
''' </summary>
Public Module UpdateUtils

    Public Class MyFiles
        Public MyFileName As String
        Public MyFileVersion As String
        Public NewFilePath As String
        Public NewFileVersion As String
    End Class

    Public fListx As New List(Of MyFiles)

End Module

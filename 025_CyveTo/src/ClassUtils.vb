Imports System.IO

''' <summary>
''' Templates, files and the track-type names of the chosen template (META typemap).
''' </summary>
Public Class ClassUtils

    ''' <summary>
    ''' A sort field of the template: field is the column, display the name shown.
    ''' </summary>
    Public Class DbData
        Public field As String
        Public display As String

        Public Sub New(field As String, display As String)
            Me.field = field
            Me.display = display
        End Sub

        Public Overrides Function ToString() As String
            Return display
        End Function
    End Class

    ''' <summary>
    ''' The type names of the chosen template, in type-number order.
    ''' </summary>
    Public TrackTypesList As New List(Of String)

    Public Function GetTemplates(folder As String) As List(Of String)
        Dim names As New List(Of String)
        If Directory.Exists(folder) Then
            For Each f As String In Directory.GetFiles(folder, "*.html")
                names.Add(Path.GetFileNameWithoutExtension(f))
            Next
        End If
        Return names
    End Function

    Public Function ReadFile(fileName As String) As String
        Return File.ReadAllText(fileName)
    End Function

    Public Function GetTypeName(trackType As Integer) As String
        If trackType >= 0 AndAlso trackType < TrackTypesList.Count Then Return TrackTypesList(trackType)
        Return trackType.ToString
    End Function

End Class

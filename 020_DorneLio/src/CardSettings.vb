' Holds the shared helpers and the nested card type for an audio settings form: one helper reads
' which mouse button raised an event, the other shows a form modally, and CardSettings pairs a
' card id with its display name.
Partial Public Class AudioSettingsForm
    Inherits Form

    Friend Shared Function GetMouseButton(ByVal e As MouseEventArgs) As MouseButtons
        Return e.Button
    End Function

    Friend Shared Function ShowFormDialog(ByVal e As Form) As DialogResult
        ' Blocks until the given form closes and then returns its dialog result.
        Return e.ShowDialog()
    End Function

    Public Class CardSettings
        Private _name As String
        Private _value As String

        Public Property Name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property

        Public Property Value() As String
            Get
                Return _value
            End Get
            Set(ByVal value As String)
                _value = value
            End Set
        End Property

        ''' <summary>
        ''' The id goes into Value and cardName into Name, so New("3", "Speakers") gives Value "3"
        ''' and Name "Speakers".
        ''' </summary>
        Public Sub New(ByVal id As String, ByVal cardName As String)
            Name = ""
            Value = ""
            Value = id
            Name = cardName
        End Sub

        ''' <summary>
        ''' List and combo boxes show items through ToString, so they display the card name rather
        ''' than the id.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class
End Class

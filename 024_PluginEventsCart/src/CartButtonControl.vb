Imports garraVan

Public Class CartButtonControl
    ''' <summary>
    ''' Caption that ClearCart puts back on the button; it is set only through CartText.
    ''' </summary>
    Private DefText As String = ""
    ''' <summary>
    ''' -1 marks an empty cart; because the click handler runs only IDs above zero, an ID of 0 also
    ''' does nothing.
    ''' </summary>
    Friend EventID As Integer = -1

#Region "Property"
    Public WriteOnly Property CartText() As String
        Set(ByVal Value As String)
            DefText = Value
            butPlay.Text = Value
        End Set
    End Property
#End Region

#Region "Public Methods"
    Public Sub New()
        ' This call is required by the Windows Form Designer.

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Sub ClearCart()
        ' Clearing the ID to -1 makes later clicks do nothing until a new event is assigned.
        EventID = -1
        Me.butPlay.Text = DefText
    End Sub
    Public Sub ReloadGUI()
        ColorScheme.SetControlStyle(butPlay, False)
        BackColor = Color.FromArgb(ColorScheme.MainColor)
    End Sub
#End Region

#Region "Private Methods"
    Private Sub butPlay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPlay.Click
        ' Negative and zero IDs are skipped, so an empty cart never reaches MyHost.RunEvent.
        If (EventID > 0) Then MyHost.RunEvent(EventID)
    End Sub
#End Region

#Region "Public Events"
    Friend Event LoadSweeper(sender As Object, PlayerID As Integer)
    Friend Event ClearSweeper(sender As Object, PlayerID As Integer)
#End Region
End Class

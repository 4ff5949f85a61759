' Lets the user pick an enabled event of type 3 from the events table and hands it to the host
' form as a playlist track. On load, the combo box is filled with TableData items built from each
' row's ID and name. On Add, the chosen ID is queried again to fetch its data column. That data
' becomes the path of a new TrackPlayer, which is passed to the FormMain given at construction.
Imports garraVan
Imports garraVan.Utils
Imports garraVan.Tracks

Public Class FormEvents

#Region "Vars"

    ''' <summary>
    ''' Set once in the constructor; ButAdd_Click hands the built track to it through AddEvent.
    ''' </summary>
    Private fMain As FormMain

#End Region

    Public Sub New(HostForm As FormMain)
        InitializeComponent()
        fMain = HostForm
    End Sub

    Private Sub FormEvents_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ds As New DataSet
        Dim sQuery As String = "SELECT `ID`, `name` FROM `events` WHERE `type`=3 AND `enabled`='True' ORDER BY `name` ASC;"
        ' The returned count bounds the row loop, so a count of 3 reads rows 0 to 2.
        Dim iNum As Integer = MyHost.MysqlQuery(sQuery, ds)
        cbEvents.Items.Clear()
        If iNum > 0 Then
            For I = 0 To iNum - 1
                cbEvents.Items.Add(New TableData(CInt(ds.Tables(0).Rows(I).Item("ID").ToString), ds.Tables(0).Rows(I).Item("name").ToString))
            Next
            cbEvents.SelectedIndex = 0
        Else
            ' This placeholder has TableID 0, so ButAdd_Click closes without adding anything.
            cbEvents.Items.Add(New TableData(0, "No Manual Events Avaiable!"))
            cbEvents.SelectedIndex = 0
        End If
    End Sub

    Private Sub ButAdd_Click(sender As Object, e As EventArgs) Handles butAdd.Click
        If cbEvents.Items.Count > 0 Then
            If CType(cbEvents.SelectedItem, TableData).TableID > 0 Then
                Dim ds As New DataSet
                Dim sQuery As String = "SELECT `ID`, `name`, `data` FROM `events` WHERE `ID` = " & CType(cbEvents.SelectedItem, TableData).TableID & " LIMIT 1;"
                Dim iNum As Integer = MyHost.MysqlQuery(sQuery, ds)
                If iNum > 0 Then
                    Dim track As New garraVan.TrackPlayer
                    track.TrackData.Path = Nothing
                    track.TrackData.TrackType = garraVan.Tracks.TrackTypes.PlaylistEvent
                    ' The event's data column becomes the track path.
                    track.TrackData.Path = ds.Tables(0).Rows(0).Item("data").ToString
                    track.TrackData.ID = CInt(ds.Tables(0).Rows(0).Item("ID").ToString)
                    track.TrackData.Artist = "EVENT"
                    track.TrackData.Title = ds.Tables(0).Rows(0).Item("name").ToString
                    fMain.AddEvent = track
                End If
                ds.Dispose()
                sQuery = Nothing
            End If
        End If
        ' The form closes whether or not a track was handed over.
        Me.Close()
    End Sub

    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub

End Class

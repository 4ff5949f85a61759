Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.PluginDisableTrack

    ''' <summary>
    ''' The "Disable Track" button: TrackChanged keeps the playing track, ShowMain asks OK/Cancel and
    ''' on OK sets songs.enabled = 0 for it (test database on the local MariaDB, bash .ci/db).
    ''' </summary>
    Public Class DisableTrackTests
        Private Const Db As String = "dornelio_t027"
        Private ReadOnly Plugin As IPlugin
        Private ReadOnly Playing As New TrackPlayer

        Public Sub New()
            Database.Fresh(Db)
            Database.Scalar(Db, "INSERT INTO `songs` SET `path`='/music/rain.mp3', `artist`='Ann Lee', `title`='Rain', `enabled`=1")
            Playing.TrackData.ID = CInt(Database.Scalar(Db, "SELECT `ID` FROM `songs` WHERE `path`='/music/rain.mp3'"))
            Plugin = CType(Activator.CreateInstance(GetType(Plugin_DisableTrack.ClassPlugin)), IPlugin)
            Plugin.Initialize(New FakeHost)
        End Sub

        Private Function Enabled() As Long
            Return Database.Scalar(Db, "SELECT `enabled` FROM `songs` WHERE `ID`=" & Playing.TrackData.ID)
        End Function

        ''' <summary>Presses answer on each box ShowMain opens; returns the boxes' titles.</summary>
        Private Function ShowMain(answer As String) As List(Of String)
            Using boxes As New ModalAnswer(Sub(f) ModalAnswer.Press(f, answer))
                Plugin.ShowMain()
                Return boxes.Titles
            End Using
        End Function

        <Fact>
        Public Sub ShowMainOk_DisablesTheTrackLastReportedByTrackChanged()
            Assert.True(Plugin.NotifyOnTrackChange)
            Plugin.TrackChanged(Playing)

            Assert.Equal({"Confirmation Needed"}, ShowMain("OK"))
            Assert.Equal(0, Enabled())
        End Sub

        <Fact>
        Public Sub ShowMain_BeforeAnyTrackOrOnCancel_LeavesTheTrackEnabled()
            Assert.Empty(ShowMain("OK"))
            Assert.Equal(1, Enabled())

            Plugin.TrackChanged(Playing)
            Assert.Equal({"Confirmation Needed"}, ShowMain("Cancel"))
            Assert.Equal(1, Enabled())
        End Sub

    End Class

End Namespace

Imports System.IO
Imports System.Reflection
Imports garraVan
Imports Tests.Tests.Common
Imports Xunit

Namespace Tests.MainRotationsEvents

    ''' <summary>
    ''' The rotation and event windows of the main program (FormSongRotations, FormRotationSave,
    ''' FormQuery, FormEventsList, FormNewEvent, FormEventActions, FormEventCategories), opened and
    ''' clicked through their own handlers on a test database, with the main window started as the
    ''' program starts it so that its scheduler (EventTimer) and AutoDJ (ModuleAutoDJ.ChooseTrack)
    ''' act on what the windows saved.
    ''' </summary>
    Public Class RotationsEventsWindows
        Implements IDisposable

        Private Const Db As String = "dornelio_t020re"
        Private Const Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
        Private ReadOnly Music As String = Path.Combine(Application.StartupPath, "t020re")
        Private Window As Global.DorneLio.MainForm
        Private ReadOnly Opened As New List(Of Form)

        Public Sub New()
            Database.Fresh(Db)
            Directory.CreateDirectory(Music)
            ' Tracks 1-2 in subcategory Pop (1), 3-4 in Rock (50), all of genre 1.
            Database.Scalar(Db, "INSERT INTO `subcategory` (`ID`,`parentid`,`name`) VALUES (1,1,'Pop'),(50,1,'Rock')")
            For i As Integer = 1 To 4
                Dim file As String = Audio.Wav(Path.Combine(Music, "t" & i & ".wav"), 2)
                Database.Scalar(Db, "INSERT INTO `songs` (`ID`,`path`,`enabled`,`song_type`,`id_subcat`,`id_genre`,`duration`,`artist`,`title`) VALUES (" & i & ",'" & file & "',1,0," & If(i <= 2, 1, 50) & ",1,2,'Artist " & i & "','Title " & i & "')")
            Next
            Settings.Item("settings_database", "DbServer", "") = Database.Server
            Settings.Item("settings_database", "DbName", "") = Db
            Settings.Item("settings_database", "DbUsername", "") = Database.User
            Settings.Item("settings_database", "DbPass", "") = Database.Pass
            Settings.Item("settings_general", "AutoPlay", "") = "False"
            Settings.Item("settings_general", "AutoDJStart", "") = "False"
            Settings.Item("settings_general", "ColorPlayed", "") = "0"
            Settings.Item("settings_general", "ColorDisabled", "") = "0"
            Vars.EventID = 0
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each f As Form In Opened
                If Not f.IsDisposed Then f.Dispose()
            Next
            If Window IsNot Nothing Then Window.Dispose()
        End Sub

        ''' <summary>The main window as the program starts it, made the default instance (My.Forms.MainForm).</summary>
        Private Function Started() As Global.DorneLio.MainForm
            Window = New Global.DorneLio.MainForm()
            Dim forms As Object = GetType(Global.DorneLio.MainForm).Assembly.GetType("DorneLio.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing, Nothing)
            forms.GetType().GetField("m_MainForm", Flags).SetValue(forms, Window)
            Run(Window, "MainFormLoad", Window, EventArgs.Empty)
            Return Window
        End Function

        Private Function Shown(Of T As Form)(f As T) As T
            Opened.Add(f)
            f.Show()
            Application.DoEvents()
            Return f
        End Function

        Private Shared Sub [Set](o As Object, name As String, value As Object)
            o.GetType().GetField(name, Flags).SetValue(o, value)
        End Sub

        Private Shared Function C(Of T As Control)(f As Control, name As String) As T
            Return ModalAnswer.Find(Of T)(f, name)
        End Function

        ''' <summary>Clicks a control through its Click event, as a press does.</summary>
        Private Shared Sub Click(b As Object)
            b.GetType().GetMethod("OnClick", Flags, Nothing, {GetType(EventArgs)}, Nothing).Invoke(b, {EventArgs.Empty})
        End Sub

        Private Shared Function WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 10) As Boolean
            Dim until As Date = Now.AddSeconds(seconds)
            Do Until done() OrElse Now > until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Return done()
        End Function

        ''' <summary>Selects the entry with TableID id in a ComboBox or ListBox.</summary>
        Private Shared Sub Pick(list As ListControl, id As Integer)
            Dim items As IList = CType(CObj(list).Items, IList)
            CObj(list).SelectedItem = items.Cast(Of Utils.TableData).First(Function(t) t.TableID = id)
        End Sub

        ''' <summary>Runs act on each modal window that opens while body runs.</summary>
        Private Shared Sub Answering(act As Action(Of Form), body As Action)
            Using New ModalAnswer(act)
                body()
            End Using
        End Sub

        Private Shared Function Queue(w As Global.DorneLio.MainForm) As List(Of TrackPlayer)
            Return CType([Get](w, "Playlist"), List(Of TrackPlayer))
        End Function

        ''' <summary>One AutoDJ round of the main window (ModuleAutoDJ.ChooseTrack); returns the playlist.</summary>
        Private Shared Function AutoDJQueue(w As Global.DorneLio.MainForm) As List(Of TrackPlayer)
            GetType(Global.DorneLio.MainForm).Assembly.GetType("DorneLio.ModuleAutoDJ").GetMethod("ChooseTrack", Flags).Invoke(Nothing, Nothing)
            Return Queue(w)
        End Function

        ''' <summary>Selects the action whose Tag is tag in the action builder's list.</summary>
        Private Shared Sub SelectAction(act As Form, tag As String)
            C(Of ListView)(act, "lsActions").Items.Cast(Of ListViewItem).First(Function(i) CStr(i.Tag) = tag).Selected = True
            Application.DoEvents()
        End Sub

        Private Shared Function Grid(f As Form, name As String) As List(Of String)
            Return C(Of DataGridView)(f, name).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(x) CStr(x.Value)))).ToList()
        End Function

        Private Sub AddEvent(name As String, type As Integer, time As String, days As String, data As String, Optional cat As Integer = 0)
            Database.Scalar(Db, "INSERT INTO `events` (`name`,`type`,`time`,`day`,`data`,`catID`,`enabled`) VALUES ('" & name & "'," & type & ",'" & time & "','" & days & "','" & data & "'," & cat & ",'True')")
        End Sub

        <Fact>
        Public Sub Rotations_BuiltAndSavedUnderANewName_AutoDJPicksFromIt()
            Dim w = Started()
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            ' rows: Rock (random), a request, Music 2 (a category without subcategories: any track); the request removed
            Pick(C(Of ComboBox)(rot, "cbCategory"), 1)
            Pick(C(Of ComboBox)(rot, "cbSubcategory"), 50)
            C(Of ComboBox)(rot, "cbSelType").SelectedIndex = 5
            Click(C(Of Button)(rot, "butAdd"))
            C(Of RadioButton)(rot, "rdRequest").Checked = True
            Click(C(Of Button)(rot, "butAdd"))
            C(Of RadioButton)(rot, "rdCategory").Checked = True
            Pick(C(Of ComboBox)(rot, "cbCategory"), 2)
            Click(C(Of Button)(rot, "butAdd"))
            Dim grid = C(Of DataGridView)(rot, "dtClockWheel")
            Assert.Equal(3, grid.Rows.Count)
            grid.Rows(1).Selected = True
            Click(C(Of Button)(rot, "butRemove"))
            Assert.Equal(2, grid.Rows.Count)
            ' saved under a new name through FormRotationSave
            Answering(Sub(f)
                          C(Of TextBox)(f, "txRotationName").Text = "Rock hour"
                          Click(C(Of Button)(f, "butSave"))
                      End Sub, Sub() Click(C(Of Button)(rot, "butSaveRotationName")))
            Dim id As Integer = CInt(Database.Scalar(Db, "SELECT `ID` FROM `rotations` WHERE `name`='Rock hour'"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations_list` WHERE `pID`=" & id & " AND `ord`=0 AND `subID`=50 AND `selType`=5"))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations_list` WHERE `pID`=" & id & " AND `ord`=1 AND `catID`=2 AND `subID`=0"))
            ' OK hands the rotation to the main window, whose AutoDJ then picks a Rock track, then any
            Click(C(Of Button)(rot, "bSaveRotation"))
            Assert.Equal(id, Vars.RotationID)
            Dim queue = AutoDJQueue(w)
            Assert.Equal(2, queue.Count)
            Assert.InRange(queue(0).TrackData.ID, 3, 4)
        End Sub

        <Fact>
        Public Sub QueryRow_EditedAndTestedInFormQuery_IsKept_AndAutoDJQueuesWhatItReturns()
            Dim w = Started()
            Vars.RepeatTrackInterval = 30
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            C(Of RadioButton)(rot, "rdTrackFromQuery").Checked = True
            Click(C(Of Button)(rot, "butAdd"))
            Dim grid = C(Of DataGridView)(rot, "dtClockWheel")
            grid.Rows(0).Selected = True
            Dim sql As String = "SELECT `ID` FROM `songs` WHERE `id_subcat`=50 AND TIMESTAMPDIFF(MINUTE, `date_played`, NOW()) > $TrackRepeatInterval$"
            Dim tested As Integer = -1
            ' double-clicking the query row opens FormQuery: the query typed, tested, and kept
            Answering(Sub(f)
                          C(Of TextBox)(f, "txQuery").Text = sql
                          Click(C(Of Button)(f, "butRunQuery"))
                          tested = C(Of DataGridView)(f, "dtResults").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                          Click(C(Of Button)(f, "butOK"))
                      End Sub, Sub() Run(rot, "DTClockWheelCellDoubleClick", grid, New DataGridViewCellEventArgs(1, 0)))
            Assert.Equal(2, tested)
            Assert.Equal(sql, CStr(grid.Rows(0).Cells(12).Value))
            Answering(Sub(f)
                          C(Of TextBox)(f, "txRotationName").Text = "Query hour"
                          Click(C(Of Button)(f, "butSave"))
                      End Sub, Sub() Click(C(Of Button)(rot, "butSaveRotationName")))
            Click(C(Of Button)(rot, "bSaveRotation"))
            Assert.Equal(sql, Vars.RotationItems.Single().RotationData)
            Assert.Equal({3, 4}, AutoDJQueue(w).Select(Function(t) t.TrackData.ID).OrderBy(Function(i) i).ToArray())
        End Sub

        <Fact>
        Public Sub AdvancedRotation_TheLanguageListOffersNoGenderValues()
            Dim adv = Shown(New Global.DorneLio.FormAdvancedRotation())
            Dim genders = C(Of ComboBox)(adv, "cbGender").Items.Cast(Of Object).Select(Function(o) o.ToString())
            Assert.Empty(C(Of ComboBox)(adv, "cbLanguage").Items.Cast(Of Object).Select(Function(o) o.ToString()).Intersect(genders))
        End Sub

        <Fact>
        Public Sub EventsList_FiltersByCategory_Duplicates_Deletes_AndTheSchedulerFollows()
            AddEvent("News at the end", 1, "23:59:59", "&0&1&2&3&4&5&6", "Play!", 1)
            AddEvent("Jingle", 3, "00:00:00", "&", "Stop!")
            Started()
            Dim lst = Shown(New Global.DorneLio.FormEventsList())
            ' opens on the upcoming list (the scheduler's), then all events, then one category
            Assert.Equal({"News at the end"}, Grid(lst, "dtEvents").Select(Function(r) r.Split("|"c)(1)))
            C(Of CheckBox)(lst, "ckUpcomingOnly").Checked = False
            Assert.Equal(2, Grid(lst, "dtEvents").Count)
            Pick(C(Of ComboBox)(lst, "cbEventCategory"), 1)
            Dim rows = C(Of DataGridView)(lst, "dtEvents")
            Assert.Equal(1, rows.Rows.Count)
            rows.Rows(0).Selected = True
            CType([Get](lst, "duplicateEventToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            Assert.Equal(2, Database.Scalar(Db, "SELECT COUNT(*) FROM `events` WHERE `name`='News at the end'"))
            Assert.Equal(2, Vars.EventsList.Count)
            Pick(C(Of ComboBox)(lst, "cbEventCategory"), 0)
            rows.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Jingle").Selected = True
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(lst, "butDelete")))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `events` WHERE `name`='Jingle'"))
            Assert.Equal(2, Grid(lst, "dtEvents").Count)
        End Sub

        <Fact>
        Public Sub EventEditor_AnEventMadeWithTheActionBuilder_RunsWhenDue_AndAutoDJUsesItsRotation()
            Dim w = Started()
            Database.Scalar(Db, "INSERT INTO `rotations` (`ID`,`name`) VALUES (7,'Rock')")
            Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`genID`,`selType`,`sweeper`,`repeatRule`,`ord`) VALUES (7,1,50,0,5,0,'False',0)")
            Dim ev = Shown(New Global.DorneLio.FormNewEvent())
            C(Of TextBox)(ev, "txEventName").Text = "Rock now"
            C(Of ComboBox)(ev, "cbEventType").SelectedIndex = 0
            C(Of DateTimePicker)(ev, "txEventTime").Value = Now.AddSeconds(2)
            ' two actions from the action builder: load the rotation, then AutoDJ on
            For Each a As String In {"Load Rotation", "AutoDJ Enable!"}
                Click(C(Of Button)(ev, "butAddAction"))
                Dim act As Form = Application.OpenForms.OfType(Of Global.DorneLio.FormEventActions).Single()
                SelectAction(act, a)
                If a = "Load Rotation" Then Pick(C(Of ComboBox)(act, "cbOptions"), 7)
                Click(C(Of Button)(act, "butAddAction"))
                Application.DoEvents()
            Next
            Assert.Equal({"1|Load Rotation|7|Rock", "2|AutoDJ Enable!"}, Grid(ev, "lsEvData"))
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(ev, "bAddEvent")))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `events` WHERE `name`='Rock now' AND `type`=0 AND `date`=CURDATE() AND `catID`=1"))
            Assert.Contains(Vars.EventsList, Function(e) e.EventName = "Rock now")
            ' the main window's scheduler runs it when due; AutoDJ then fills the playlist from Rock
            Assert.True(WaitFor(Function() Vars.AutoDJEnabled AndAlso Vars.RotationID = 7, 15))
            Assert.True(WaitFor(Function() Queue(w).Count > 0, 10))
            Assert.All(Queue(w), Sub(t) Assert.InRange(t.TrackData.ID, 3, 4))
        End Sub

        <Fact>
        Public Sub ActionBuilder_TrackPickedInTheSearchWindow_GivesALineTheSchedulerRuns()
            Dim w = Started()
            Dim ev = Shown(New Global.DorneLio.FormNewEvent())
            Dim act = Shown(New Global.DorneLio.FormEventActions(ev))
            C(Of ComboBox)(act, "cbLoadTrack").SelectedIndex = 1
            Answering(Sub(f)
                          Pick(C(Of ComboBox)(f, "cbCategory"), 1)
                          Pick(C(Of ComboBox)(f, "cbSubcategory"), 1)
                          Run(f, "Timer1_Tick", f, EventArgs.Empty)
                          Dim res = C(Of DataGridView)(f, "dtResults")
                          res.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("cID").Value) = "2").Selected = True
                          Click(C(Of Button)(f, "bAddSelFile"))
                      End Sub, Sub() SelectAction(act, "Load Track By ID"))
            Dim line As String = C(Of TextBox)(act, "txAction").Text
            Assert.Equal("Load Track By ID|1|2|t2.wav|Bottom", line)
            Click(C(Of Button)(act, "butAddAction"))
            Assert.Equal({"1|" & line}, Grid(ev, "lsEvData"))
            Run(w, "StartEvent", line)
            Assert.True(WaitFor(Function() Queue(w).Count = 1))
            Assert.Equal(2, Queue(w)(0).TrackData.ID)
        End Sub

        <Fact>
        Public Sub EventCategories_AddRenameDelete()
            Dim cat = Shown(New Global.DorneLio.FormEventCategories())
            Dim list = C(Of ListBox)(cat, "cbEventCategory")
            C(Of TextBox)(cat, "txNew").Text = "Weather"
            Click(C(Of Button)(cat, "ButADD"))
            Assert.Equal({"General", "Weather"}, list.Items.Cast(Of Utils.TableData).Select(Function(t) t.TableName))
            Pick(list, CInt(Database.Scalar(Db, "SELECT `ID` FROM `events_categories` WHERE `name`='Weather'")))
            C(Of TextBox)(cat, "txRename").Text = "Traffic"
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(cat, "butRename")))
            Assert.Equal({"General", "Traffic"}, list.Items.Cast(Of Utils.TableData).Select(Function(t) t.TableName))
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(cat, "butRemove")))
            Assert.Equal({"Traffic"}, list.Items.Cast(Of Utils.TableData).Select(Function(t) t.TableName))
        End Sub

        ' ---- rules ----

        <Fact>
        Public Sub Rotations_ASavedRotation_LoadsEachKindOfRow_AndADragReordersWhatIsSaved()
            AddEvent("Station ID", 3, "00:00:00", "&", "Play!")
            Database.Scalar(Db, "INSERT INTO `rotations` (`ID`,`name`) VALUES (5,'Mixed')")
            Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`genID`,`selType`,`sweeper`,`repeatRule`,`ord`,`data`) VALUES " &
                            "(5,1,50,0,2,1,'True',0,''),(5,-100,-100,-100,0,3,'False',1,''),(5,-10,1,-10,0,0,'False',2,''),(5,-50,-50,-50,0,0,'False',3,'SELECT 1')")
            Vars.RotationID = 5
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            Dim grid = C(Of DataGridView)(rot, "dtClockWheel")
            Dim kinds = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value) & "/" & CStr(r.Cells(2).Value) & "/" & CStr(r.Cells(7).Value) & "/" & CStr(r.Cells(8).Value) & "/" & CStr(r.Cells(10).Value) & "/" & CStr(r.Cells(11).Value) & "/" & CStr(r.Cells(6).Value) & "/" & CStr(r.Cells(12).Value)).ToArray()
            Assert.Equal({"Music 1/Rock/1/50/2/1/True/", "REQUEST/-/-100/-100/0/3/False/", "EVENT/Station ID/-10/1/0/0/False/", "QUERY/-/-50/-50/0/0/False/SELECT 1"}, kinds)
            ' the first row dragged by its # cell onto the third
            [Set](rot, "oldRow", 0)
            Dim target As Rectangle = grid.GetRowDisplayRectangle(2, False)
            Dim p As Point = grid.PointToScreen(New Point(target.X + 5, target.Y + target.Height \ 2))
            Run(rot, "DtClockWheelDragDrop", grid, New DragEventArgs(Nothing, 0, p.X, p.Y, DragDropEffects.Move, DragDropEffects.Move))
            Click(C(Of Button)(rot, "bSaveRotation"))
            Assert.Equal(-10, Database.Scalar(Db, "SELECT `catID` FROM `rotations_list` WHERE `pID`=5 AND `ord`=1"))
            Assert.Equal(50, Database.Scalar(Db, "SELECT `subID` FROM `rotations_list` WHERE `pID`=5 AND `ord`=2"))
            Assert.Equal(4, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations_list` WHERE `pID`=5"))
        End Sub

        <Fact>
        Public Sub Rotations_ARowThatCannotBeSaved_LeavesTheStoredRotationWhole()
            Database.Scalar(Db, "INSERT INTO `rotations` (`ID`,`name`) VALUES (5,'Mixed')")
            Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`genID`,`selType`,`sweeper`,`repeatRule`,`ord`,`data`) VALUES (5,1,50,0,2,1,'True',0,''),(5,1,1,0,0,0,'False',1,'')")
            Vars.RotationID = 5
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            Dim grid = C(Of DataGridView)(rot, "dtClockWheel")
            Assert.Equal(2, grid.Rows.Count)
            grid.Rows(1).Cells(8).Value = Nothing
            Answering(Sub(f) ModalAnswer.Accept(f), Sub() Click(C(Of Button)(rot, "bSaveRotation")))
            Assert.Equal(2, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations_list` WHERE `pID`=5"))
        End Sub

        <Fact>
        Public Sub RotationSave_DeleteRemovesTheRotationAndItsRows()
            Database.Scalar(Db, "INSERT INTO `rotations` (`ID`,`name`) VALUES (5,'Old'),(6,'Kept')")
            Database.Scalar(Db, "INSERT INTO `rotations_list` (`pID`,`catID`,`subID`,`ord`) VALUES (5,1,1,0),(6,1,1,0)")
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            Answering(Sub(f)
                          C(Of RadioButton)(f, "rdDeleteRotation").Checked = True
                          Pick(C(Of ComboBox)(f, "cbRotations2"), 5)
                          Click(C(Of Button)(f, "butSave"))
                      End Sub, Sub() Click(C(Of Button)(rot, "butSaveRotationName")))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations` WHERE `ID`=5") + Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations_list` WHERE `pID`=5"))
            Assert.Equal({"Kept"}, C(Of ComboBox)(rot, "cbRotations").Items.Cast(Of Utils.TableData).Select(Function(t) t.TableName))
        End Sub

        <Fact>
        Public Sub RotationSave_ReplaceWithNoRotationStored_ClosesAndSavesNothing()
            Dim rot = Shown(New Global.DorneLio.FormSongRotations())
            Answering(Sub(f)
                          C(Of RadioButton)(f, "rdReplaceRotation").Checked = True
                          Click(C(Of Button)(f, "butSave"))
                      End Sub, Sub() Click(C(Of Button)(rot, "butSaveRotationName")))
            Assert.Empty(Application.OpenForms.OfType(Of Global.DorneLio.FormRotationSave))
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `rotations`"))
        End Sub

        <Fact>
        Public Sub EventEditor_EditingAnEvent_ShowsItsDaysHoursAndActions_AndSavesThemBack()
            AddEvent("Hourly", 2, "10:30:00", "&1&3&0", "Play!" & Environment.NewLine & "Stop!", 1)
            Database.Scalar(Db, "UPDATE `events` SET `hours`='&13&0', `enabled`='False'")
            Vars.EventID = CInt(Database.Scalar(Db, "SELECT `ID` FROM `events`"))
            Dim ev = Shown(New Global.DorneLio.FormNewEvent())
            Assert.Equal(2, C(Of ComboBox)(ev, "cbEventType").SelectedIndex)
            Assert.Equal("10:30:00", C(Of DateTimePicker)(ev, "txEventTime").Text)
            Assert.False(C(Of CheckBox)(ev, "ckEventEnabled").Checked)
            Dim checkedBoxes = {"ckLun", "ckMar", "ckMie", "ckDum", "ck1", "ck13", "ck24"}.Where(Function(n) C(Of CheckBox)(ev, n).Checked)
            Assert.Equal({"ckLun", "ckMie", "ckDum", "ck13", "ck24"}, checkedBoxes)
            Assert.Equal({"1|Play!", "2|Stop!"}, Grid(ev, "lsEvData"))
            C(Of CheckBox)(ev, "ck1").Checked = True
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(ev, "bAddEvent")))
            Assert.Equal(1, Database.Scalar(Db, "SELECT COUNT(*) FROM `events` WHERE `type`=2 AND `day`='&1&3&0' AND `hours`='&1&13&0' AND `enabled`='False' AND `catID`=1 AND `data`='Play!" & Environment.NewLine.Replace(vbCr, "\r").Replace(vbLf, "\n") & "Stop!'"))
            Assert.Equal(0, Vars.EventID)
        End Sub

        <Fact>
        Public Sub EventEditor_WithoutAName_OrWithoutActions_SavesNothing()
            Dim ev = Shown(New Global.DorneLio.FormNewEvent())
            Click(C(Of Button)(ev, "bAddEvent"))
            Assert.False(ev.IsDisposed)
            C(Of TextBox)(ev, "txEventName").Text = "No actions"
            Dim titles As List(Of String) = Nothing
            Using a As New ModalAnswer(Sub(f) ModalAnswer.Press(f, "OK"))
                Click(C(Of Button)(ev, "bAddEvent"))
                titles = a.Titles
            End Using
            Assert.Single(titles)
            Assert.False(ev.IsDisposed)
            Assert.Equal(0, Database.Scalar(Db, "SELECT COUNT(*) FROM `events`"))
        End Sub

        <Fact>
        Public Sub EventsList_AnEventSavedInTheEditor_ShowsInTheOpenList()
            Started()
            Dim lst = Shown(New Global.DorneLio.FormEventsList())
            C(Of CheckBox)(lst, "ckUpcomingOnly").Checked = False
            Click(C(Of Button)(lst, "butAddEvent"))
            Dim ev As Form = Application.OpenForms.OfType(Of Global.DorneLio.FormNewEvent).Single()
            C(Of TextBox)(ev, "txEventName").Text = "Added"
            ev.GetType().GetProperty("SetAction").SetValue(ev, "Play!", Nothing)
            Answering(Sub(f) ModalAnswer.Press(f, "OK"), Sub() Click(C(Of Button)(ev, "bAddEvent")))
            Assert.Equal({"Added"}, Grid(lst, "dtEvents").Select(Function(r) r.Split("|"c)(1)))
        End Sub

        <Fact>
        Public Sub ActionBuilder_APluginAction_CarriesItsArgument()
            Vars.ActionList.Clear()
            Vars.ActionList.Add(New Events.EventAction("PluginNotes", "Show note", PluginActionTypes.SelectNumber, "Shows a note"))
            Try
                Dim ev = Shown(New Global.DorneLio.FormNewEvent())
                Dim act = Shown(New Global.DorneLio.FormEventActions(ev))
                SelectAction(act, "Select Plugin Action")
                Run(act, "lsPlugins_SelectedIndexChanged_1", act, EventArgs.Empty)
                C(Of TextBox)(act, "txArguments").Text = "3"
                Assert.Equal("PluginAction|PluginNotes|Show note|3", C(Of TextBox)(act, "txAction").Text)
            Finally
                Vars.ActionList.Clear()
            End Try
        End Sub

    End Class

End Namespace

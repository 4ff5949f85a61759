' Each helper is a thin shared wrapper that forwards one call to Windows Forms, the runtime, the
' BASS audio libraries or the program's own player, song, plugin, settings and user types, and
' returns the result unchanged. No helper keeps state of its own. State lives in the objects
' passed in, in the BASS native library (its selected device and last error) or in the current
' thread (its culture and the VB Err object). Three members are instance members bound to the form
' itself, and all others are Shared and act only on their arguments. Any required order of calls
' comes from the wrapped libraries: BASS must be loaded and initialised before channels exist, and
' error codes must be read straight after the call that failed.
Imports System.Threading
Imports garraVan

Partial Public Class MainForm2
    Inherits Form
    ''' <summary>
    ''' Unsubscribing needs a delegate equal to the one added, meaning the same method on the same
    ''' target. A delegate that was never added is ignored without any error, so a mismatched
    ''' removal fails silently.
    ''' </summary>
    Friend Shared Sub RemoveCueNextHandler(player As TrackPlayer, handler As TrackPlayer.CueNextEventHandler)
        RemoveHandler player.CueNext, handler
    End Sub
    Friend Shared Sub RemoveTickHandler(player As TrackPlayer, handler As TrackPlayer.TickEventHandler)
        RemoveHandler player.Tick, handler
    End Sub
    ''' <summary>
    ''' Each call adds one more subscription, so adding the same handler twice makes it run twice
    ''' per CueNext until it has been removed twice.
    ''' </summary>
    Friend Shared Sub AddCueNextHandler(player As TrackPlayer, handler As TrackPlayer.CueNextEventHandler)
        AddHandler player.CueNext, handler
    End Sub
    Friend Shared Sub AddTickHandler(player As TrackPlayer, handler As TrackPlayer.TickEventHandler)
        AddHandler player.Tick, handler
    End Sub
    ''' <summary>
    ''' Pair with AddCueEndHandler on the same player. A handler left attached keeps its target
    ''' object reachable through the player for as long as the player lives.
    ''' </summary>
    Friend Shared Sub RemoveCueEndHandler(player As TrackPlayer, handler As TrackPlayer.CueEndEventHandler)
        RemoveHandler player.CueEnd, handler
    End Sub
    Friend Shared Sub AddCueEndHandler(player As TrackPlayer, handler As TrackPlayer.CueEndEventHandler)
        AddHandler player.CueEnd, handler
    End Sub

    ''' <summary>
    ''' Load fires once, before the form is first shown, so a handler added after the form has
    ''' appeared never runs.
    ''' </summary>
    Friend Shared Sub AddFormLoadHandler(targetForm As Form, handler As EventHandler)
        AddHandler targetForm.Load, handler
    End Sub
    Friend Shared Sub AddKeyDownHandler(target As Control, handler As KeyEventHandler)
        AddHandler target.KeyDown, handler
    End Sub
    Friend Shared Sub AddResizeHandler(target As Control, handler As EventHandler)
        AddHandler target.Resize, handler
    End Sub
    ''' <summary>
    ''' FormClosing handlers can cancel the close through their event args. They run for CloseForm
    ''' and CloseWindow, but not for EndApplication, which stops the process without the closing
    ''' sequence.
    ''' </summary>
    Friend Shared Sub AddFormClosingHandler(targetForm As Form, handler As FormClosingEventHandler)
        AddHandler targetForm.FormClosing, handler
    End Sub
    Friend Shared Function CreateTrackPlayer() As TrackPlayer
        Return New TrackPlayer()
    End Function
    Friend Shared Function CreateAutoDj() As Playlist.AutoDJClass
        Return New Playlist.AutoDJClass()
    End Function
    Friend Shared Function GetSettingItem(section As String, key As String, defaultValue As String) As String
        Return Settings.Item(section, key, defaultValue)
    End Function
    ''' <summary>
    ''' CInt parses with the current thread culture and rounds halves to even, so "2.5" gives 2 and
    ''' "3.5" gives 4. Non-numeric text raises InvalidCastException, and numbers beyond the Int32
    ''' range raise OverflowException.
    ''' </summary>
    Friend Shared Function ToInt(value As String) As Integer
        Return CInt(value)
    End Function
    ''' <summary>
    ''' CBool on a string accepts "True" or "False" in any letter case, and also numeric text, where
    ''' any non-zero number gives True. Other text raises InvalidCastException.
    ''' </summary>
    Friend Shared Function ToBool(value As String) As Boolean
        Return CBool(value)
    End Function
    ''' <summary>
    ''' Sets the VB runtime's Err object to this exception. Code that reads Err.Number or
    ''' Err.Description on this thread sees it until ClearProjectError runs.
    ''' </summary>
    Friend Shared Sub SetProjectError(ex As Exception)
        Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex)
    End Sub
    Friend Shared Function GetExceptionMessage(ex As Exception) As String
        Return ex.Message
    End Function
    Friend Shared Function ConcatStrings(first As String, second As String) As String
        Return first + second
    End Function
    ''' <summary>
    ''' MsgBox blocks the calling thread until the user answers, then returns the button pressed.
    ''' The style picks the buttons and icon, and a Nothing title falls back to the application
    ''' title.
    ''' </summary>
    Friend Shared Function ShowMessageBox(prompt As Object, style As MsgBoxStyle, title As Object) As MsgBoxResult
        Return MsgBox(prompt, style, title)
    End Function
    Friend Shared Sub ClearProjectError()
        Err.Clear()
    End Sub
    Friend Shared Function GetAssemblyInfo(app As Microsoft.VisualBasic.ApplicationServices.ApplicationBase) As Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        Return app.Info
    End Function
    Friend Shared Function GetAssemblyName(info As Global.Microsoft.VisualBasic.ApplicationServices.AssemblyInfo) As String
        Return info.AssemblyName
    End Function
    ''' <summary>
    ''' A named mutex is shared by every process that opens the same name. If the name already
    ''' exists, initiallyOwned True does not grant ownership and this overload gives no sign of
    ''' that, so ownership is only certain after WaitForHandle returns True.
    ''' </summary>
    Friend Shared Function CreateMutex(initiallyOwned As Boolean, name As String) As Mutex
        Return New Mutex(initiallyOwned, name)
    End Function
    ''' <summary>
    ''' Returns True once the handle is signalled or acquired, and False when timeout milliseconds
    ''' pass first; 0 tests without waiting and -1 waits forever. On a mutex whose previous owner
    ''' exited without releasing it, WaitOne raises AbandonedMutexException instead of returning.
    ''' </summary>
    Friend Shared Function WaitForHandle(handle As Threading.WaitHandle, timeout As Integer, exitContext As Boolean) As Boolean
        Return handle.WaitOne(timeout, exitContext)
    End Function
    ''' <summary>
    ''' Close frees this process's handle to the object. The handle must not be waited on
    ''' afterwards, and any copy of it becomes unusable.
    ''' </summary>
    Friend Shared Sub CloseWaitHandle(handle As Threading.WaitHandle)
        handle.Close()
    End Sub
    ''' <summary>
    ''' End stops the process at once. FormClosing handlers, Finally blocks and Dispose calls are
    ''' skipped, so anything that must be saved or released, such as BASS devices or a visible tray
    ''' icon, has to be dealt with before this call.
    ''' </summary>
    Friend Shared Sub EndApplication()
        End
    End Sub
    Friend Shared Function GetCurrentThread() As Thread
        Return Thread.CurrentThread
    End Function
    ''' <summary>
    ''' The culture read here governs number and date parsing on that thread, including ToInt and
    ''' ToBool. Text written under one culture can therefore fail to parse, or parse differently,
    ''' under another.
    ''' </summary>
    Friend Shared Function GetThreadCulture(targetThread As System.Threading.Thread) As System.Globalization.CultureInfo
        Return targetThread.CurrentCulture
    End Function
    ''' <summary>
    ''' An unknown name raises CultureNotFoundException; no fallback culture is chosen here.
    ''' </summary>
    Friend Shared Function CreateCulture(name As String) As System.Globalization.CultureInfo
        Return New System.Globalization.CultureInfo(name)
    End Function
    ''' <summary>
    ''' Only the given thread changes, and other threads keep their own culture. Parsing done
    ''' through ToInt or ToBool on this thread follows the new culture from this point on.
    ''' </summary>
    Friend Shared Sub SetThreadCulture(targetThread As Thread, culture As Global.System.Globalization.CultureInfo)
        targetThread.CurrentCulture = culture
    End Sub
    Friend Shared Sub SetControlVisible(target As Control, value As Boolean)
        target.Visible = value
    End Sub
    Friend Shared Sub LoadAppSettings()
        Settings.LoadSettings()
    End Sub
    Friend Shared Function CreateMysqlClient() As MysqlClass
        Return New MysqlClass()
    End Function
    Friend Shared Function CheckMysqlConnection(client As MysqlClass) As Boolean
        Return client.CheckMYSQL
    End Function
    ''' <summary>
    ''' StartupPath is the folder of the running executable, given without a trailing separator, so
    ''' paths built from it need one added before the file name.
    ''' </summary>
    Friend Shared Function GetStartupPath() As String
        Return Windows.Forms.Application.StartupPath
    End Function
    ''' <summary>
    ''' File.Exists returns False rather than throwing for Nothing, empty or malformed paths and
    ''' when access is denied. False therefore does not always mean the file is absent.
    ''' </summary>
    Friend Shared Function FileExists(path As String) As Boolean
        Return IO.File.Exists(path)
    End Function
    Friend Shared Function GetNewLine() As String
        Return Environment.NewLine
    End Function
    ''' <summary>
    ''' Nothing elements are treated as empty strings, but a Nothing array raises
    ''' ArgumentNullException.
    ''' </summary>
    Friend Shared Function ConcatStringArray(values() As String) As String
        Return String.Concat(values)
    End Function
    ''' <summary>
    ''' Process.Start returns Nothing when no new process is created, for example when an already
    ''' running process handled the request, so callers must check the result before using it.
    ''' </summary>
    Friend Shared Function StartProcess(fileName As String, arguments As String) As Process
        Return Process.Start(fileName, arguments)
    End Function
    ''' <summary>
    ''' Behaves the same as SetFormAlwaysOnTop; a TopMost form stays above all windows that are not
    ''' themselves TopMost, including those of other programs.
    ''' </summary>
    Friend Shared Sub SetFormTopMost(targetForm As Form, value As Boolean)
        targetForm.TopMost = value
    End Sub
    Friend Shared Sub ShowControl(target As Control)
        target.Show()
    End Sub
    Friend Shared Sub UpdateControl(target As Control)
        target.Update()
    End Sub
    Friend Shared Function GetCurrentAppDomain() As System.AppDomain
        Return AppDomain.CurrentDomain
    End Function
    ''' <summary>
    ''' UnhandledException is raised for exceptions left uncaught on any thread, but it cannot keep
    ''' the process alive. The exception arrives as an Object, which GetExceptionObject returns.
    ''' </summary>
    Friend Shared Sub AddUnhandledExceptionHandler(domain As System.AppDomain, handler As System.UnhandledExceptionEventHandler)
        AddHandler domain.UnhandledException, handler
    End Sub
    ''' <summary>
    ''' ThreadException only receives exceptions raised inside the Windows Forms message loop.
    ''' Exceptions on other threads go to the AppDomain handler registered through
    ''' AddUnhandledExceptionHandler instead.
    ''' </summary>
    Friend Shared Sub AddThreadExceptionHandler(handler As System.Threading.ThreadExceptionEventHandler)
        AddHandler Windows.Forms.Application.ThreadException, handler
    End Sub
    ''' <summary>
    ''' CloseForm and CloseWindow behave the same. Close raises FormClosing, which can cancel it; a
    ''' form shown without ShowDialog is also disposed when it closes.
    ''' </summary>
    Friend Shared Sub CloseForm(targetForm As System.Windows.Forms.Form)
        targetForm.Close()
    End Sub
    Friend Shared Sub CloseWindow(targetForm As System.Windows.Forms.Form)
        targetForm.Close()
    End Sub
    ''' <summary>
    ''' Instance member that disposes this form itself, not a form passed in. Its window handle and
    ''' child controls are released, and using the form afterwards raises ObjectDisposedException.
    ''' </summary>
    Friend Sub DisposeForm()
        MyBase.Dispose()
    End Sub
    Friend Shared Function GetCurrentProcess() As System.Diagnostics.Process
        Return System.Diagnostics.Process.GetCurrentProcess
    End Function
    ''' <summary>
    ''' The priority class applies to every thread in the process, not just the caller's, so raising
    ''' it affects all audio and UI work together.
    ''' </summary>
    Friend Shared Sub SetProcessPriority(proc As System.Diagnostics.Process, priority As System.Diagnostics.ProcessPriorityClass)
        proc.PriorityClass = priority
    End Sub
    ''' <summary>
    ''' Same call as BringControlForward: it moves the control to the top of its parent's z-order,
    ''' so it is drawn over overlapping siblings.
    ''' </summary>
    Friend Shared Sub BringControlToFront(target As System.Windows.Forms.Control)
        target.BringToFront()
    End Sub
    Friend Shared Sub RegisterBass(email As String, registrationKey As String)
        Un4seen.Bass.BassNet.Registration(email, registrationKey)
    End Sub
    ''' <summary>
    ''' Each position or size setter moves or resizes the control at once and raises its own events.
    ''' Setting Top and then Left therefore produces two separate moves.
    ''' </summary>
    Friend Shared Sub SetControlTop(target As System.Windows.Forms.Control, value As Integer)
        target.Top = value
    End Sub
    Friend Shared Sub SetControlLeft(target As System.Windows.Forms.Control, value As Integer)
        target.Left = value
    End Sub
    Friend Shared Sub SetControlWidth(target As System.Windows.Forms.Control, value As Integer)
        target.Width = value
    End Sub
    Friend Shared Sub SetControlHeight(target As System.Windows.Forms.Control, value As Integer)
        target.Height = value
    End Sub
    ''' <summary>
    ''' Loads every BASS add-on found in the folder and maps each plugin handle to its file name.
    ''' This dictionary is the input that GetBassAddOnExtensions expects.
    ''' </summary>
    Friend Shared Function LoadBassPlugins(directory As String) As Global.System.Collections.Generic.Dictionary(Of Global.System.Int32, Global.System.String)
        Return Un4seen.Bass.Bass.BASS_PluginLoadDirectory(directory)
    End Function
    ''' <summary>
    ''' Builds a file-type filter string from the loaded plugins; includeBass adds the formats that
    ''' BASS reads without any plugin.
    ''' </summary>
    Friend Shared Function GetBassAddOnExtensions(plugins As Global.System.Collections.Generic.Dictionary(Of Global.System.Int32, Global.System.String), includeBass As Boolean) As String
        Return Un4seen.Bass.Utils.BASSAddOnGetSupportedFileExtensions(plugins, includeBass)
    End Function
    ''' <summary>
    ''' With RemoveEmptyEntries, "a,,b" split on a comma gives two items, "a" and "b". With None it
    ''' gives three, and the middle one is empty.
    ''' </summary>
    Friend Shared Function SplitString(value As String, separators As Global.System.Char(), options As Global.System.StringSplitOptions) As Global.System.String()
        Return value.Split(separators, options)
    End Function
    ''' <summary>
    ''' Contains is case-sensitive and ordinal, so "Track" does not contain "track". A Nothing part
    ''' raises ArgumentNullException.
    ''' </summary>
    Friend Shared Function StringContains(value As String, part As String) As Boolean
        Return value.Contains(part)
    End Function
    ''' <summary>
    ''' VB + on String operands treats Nothing as an empty string, so a Nothing part is simply left
    ''' out rather than raising an error.
    ''' </summary>
    Friend Shared Function ConcatThreeStrings(first As String, second As String, third As String) As String
        Return first + second + third
    End Function
    ''' <summary>
    ''' LoadMe loads the native BASS_FX library and returns False if it cannot be found or loaded.
    ''' BASS_FX calls, including GetBassFxVersion, are only valid after it succeeds.
    ''' </summary>
    Friend Shared Function LoadBassFx() As Boolean
        Return Un4seen.Bass.AddOn.Fx.BassFx.LoadMe()
    End Function
    Friend Shared Function GetBassFxVersion() As Integer
        Return Un4seen.Bass.AddOn.Fx.BassFx.BASS_FX_GetVersion()
    End Function
    ''' <summary>
    ''' BASS packs versions into one Integer. HighWord keeps the upper 16 bits, so 0x12345678 yields
    ''' 0x1234, the half that holds the major and minor numbers.
    ''' </summary>
    Friend Shared Function GetHighWord(value As Integer) As Short
        Return Un4seen.Bass.Utils.HighWord(value)
    End Function
    ''' <summary>
    ''' With an owner, the box is modal to that window and blocks input to it until the box closes.
    ''' </summary>
    Friend Shared Function ShowMessage(owner As Global.System.Windows.Forms.IWin32Window, message As String) As Windows.Forms.DialogResult
        Return MessageBox.Show(owner, message)
    End Function
    ''' <summary>
    ''' Image.FromFile keeps the file open until the image is disposed, so the file cannot be
    ''' replaced or deleted while the image is in use. Data that is not a valid image raises
    ''' OutOfMemoryException.
    ''' </summary>
    Friend Shared Function LoadImageFromFile(fileName As String) As System.Drawing.Image
        Return System.Drawing.Image.FromFile(fileName)
    End Function
    ''' <summary>
    ''' The PictureBox does not dispose an image it replaces. The previous image stays in memory,
    ''' and its file stays locked, until its owner disposes it.
    ''' </summary>
    Friend Shared Sub SetPictureImage(picture As Global.System.Windows.Forms.PictureBox, img As Global.System.Drawing.Image)
        picture.Image = img
    End Sub
    ''' <summary>
    ''' A tray icon stays in the notification area until it is made invisible or disposed. After
    ''' EndApplication it can linger until the pointer passes over it.
    ''' </summary>
    Friend Shared Sub SetNotifyIconVisible(icon As System.Windows.Forms.NotifyIcon, value As System.Boolean)
        icon.Visible = value
    End Sub
    Friend Shared Sub AddShortcuts()
        Shortcuts.AddShortcuts()
    End Sub
    Friend Shared Function LogMessage(message As System.String, flag As System.Boolean) As System.Boolean
        Return Utils.LogMe(message, flag)
    End Function
    Friend Shared Function InsertSqlRecord(client As MysqlClass, query As String) As Integer
        Return client.SQLInsert(query)
    End Function
    ''' <summary>
    ''' Dispose releases the component's resources. Most framework components raise
    ''' ObjectDisposedException if used afterwards.
    ''' </summary>
    Friend Shared Sub DisposeComponent(comp As System.ComponentModel.Component)
        comp.Dispose()
    End Sub
    Friend Shared Function LoadRotation2(rotationId As System.Int32) As System.Boolean
        Return Rotations.LoadRotationID(rotationId)
    End Function
    Friend Shared Function LoadPlaylist(playlistId As System.Int32, flag As System.Boolean) As System.Collections.Generic.List(Of garraVan.TrackPlayer)
        Return Playlist.LoadPlaylist(playlistId, flag)
    End Function
    Friend Shared Function GetVarsFlag() As Boolean
        Return Vars.LP5njU8hi8nyPk6Jju3Nu9nYr0ftGy1i()
    End Function
    Friend Shared Sub SetControlEnabled(target As Global.System.Windows.Forms.Control, value As Global.System.Boolean)
        target.Enabled = value
    End Sub
    Friend Shared Sub SetFormAlwaysOnTop(targetForm As Global.System.Windows.Forms.Form, value As Global.System.Boolean)
        targetForm.TopMost = value
    End Sub
    Friend Shared Sub SetMenuItemChecked(item As Global.System.Windows.Forms.ToolStripMenuItem, value As Global.System.Boolean)
        item.Checked = value
    End Sub
    ''' <summary>
    ''' Frees the device that BASS has selected for the current thread, together with all of its
    ''' streams and channels, and their handles become invalid. When several devices are in use,
    ''' select the intended one first with SetBassDevice.
    ''' </summary>
    Friend Shared Function FreeBass() As Boolean
        Return Un4seen.Bass.Bass.BASS_Free()
    End Function
    Friend Shared Function LoadCardSettings(card As SoundCard) As Boolean
        Return card.LoadSoundCardSettings
    End Function
    ''' <summary>
    ''' BASS_SetConfig has separate Boolean and Integer overloads. This wrapper and
    ''' SetBassConfigValue make the overload choice explicit, and each option expects one of the two
    ''' forms.
    ''' </summary>
    Friend Shared Function SetBassConfigFlag(option1 As Un4seen.Bass.BASSConfig, value As Boolean) As Boolean
        Return Un4seen.Bass.Bass.BASS_SetConfig(option1, value)
    End Function
    Friend Shared Function SetBassConfigValue(option1 As Un4seen.Bass.BASSConfig, value As Integer) As Boolean
        Return Un4seen.Bass.Bass.BASS_SetConfig(option1, value)
    End Function
    ''' <summary>
    ''' Device -1 picks the default output and 0 picks the no-sound device. On False, call
    ''' GetBassError immediately to learn the reason, for example a device that is already
    ''' initialised.
    ''' </summary>
    Friend Shared Function InitBass(device As Integer, frequency As Integer, flags As Un4seen.Bass.BASSInit, windowHandle As IntPtr) As Boolean
        Return Un4seen.Bass.Bass.BASS_Init(device, frequency, flags, windowHandle)
    End Function
    ''' <summary>
    ''' The code belongs to the last BASS call made on the current thread. Reading it after another
    ''' BASS call, or from another thread, reports that other call instead.
    ''' </summary>
    Friend Shared Function GetBassError() As Un4seen.Bass.BASSError
        Return Un4seen.Bass.Bass.BASS_ErrorGetCode()
    End Function
    Friend Shared Function StartCardItem(cardItem As SoundCard.Item) As Boolean
        Return cardItem.Start()
    End Function
    ''' <summary>
    ''' Returns -1, 0 or 1. Comparing "abc" with "ABC" gives 0 when textCompare is True, because
    ''' Text mode ignores letter case. With False it gives 1, since binary order puts lower case
    ''' after upper case.
    ''' </summary>
    Friend Shared Function CompareStrings(first As String, second As String, textCompare As Boolean) As Integer
        Return StrComp(first, second, If(textCompare, CompareMethod.Text, CompareMethod.Binary))
    End Function
    Friend Shared Function GetSoundCardItem(card As SoundCard, cardType As SoundCard.CardTypes) As SoundCard.Item
        Return card.Card(cardType)
    End Function
    ''' <summary>
    ''' Returns the new mixer handle, or 0 on failure, with the reason available from GetBassError.
    ''' Sources added through AddMixerStreamChannel are converted to this mixer's frequency and
    ''' channel count.
    ''' </summary>
    Friend Shared Function CreateMixerStream(frequency As Integer, channels As Integer, flags As Un4seen.Bass.BASSFlag) As Integer
        Return Un4seen.Bass.AddOn.Mix.BassMix.BASS_Mixer_StreamCreate(frequency, channels, flags)
    End Function
    ''' <summary>
    ''' When restart is True, playback starts from the beginning and buffered data is discarded.
    ''' When False, a paused or stopped channel resumes from where it left off.
    ''' </summary>
    Friend Shared Function PlayBassChannel(handle As Integer, restart As Boolean) As Boolean
        Return Un4seen.Bass.Bass.BASS_ChannelPlay(handle, restart)
    End Function
    Friend Shared Function GetSpeakerFlags(speakers As Integer) As Un4seen.Bass.BASSFlag
        Return Utils.SetSpeakers(speakers)
    End Function
    ''' <summary>
    ''' BASS keeps only a native pointer to proc. The caller must hold its own reference to the
    ''' delegate for as long as notifications can arrive, or the garbage collector may reclaim it
    ''' and the callback will fail.
    ''' </summary>
    Friend Shared Function SetWasapiNotify(proc As Un4seen.BassWasapi.WASAPINOTIFYPROC, user As IntPtr) As Boolean
        Return Un4seen.BassWasapi.BassWasapi.BASS_WASAPI_SetNotify(proc, user)
    End Function
    ''' <summary>
    ''' Instance member that returns True when called from a thread other than the one that created
    ''' this form's handle. UI work from such a thread must be marshalled, for example through
    ''' BeginControlInvoke.
    ''' </summary>
    Friend Function IsInvokeRequired() As Boolean
        Return Me.InvokeRequired
    End Function
    ''' <summary>
    ''' BeginInvoke queues the delegate on the target's UI thread and returns without waiting. It
    ''' raises InvalidOperationException if the control has no window handle yet. No arguments are
    ''' passed, so the delegate must take none.
    ''' </summary>
    Friend Shared Function BeginControlInvoke(target As Control, method As [Delegate]) As IAsyncResult
        Return target.BeginInvoke(method)
    End Function
    ''' <summary>
    ''' Returns the amount of data queued after the push, or -1 on failure. The buffer must point to
    ''' at least length bytes in the stream's sample format.
    ''' </summary>
    Friend Shared Function PutBassStreamData(handle As Integer, buffer As IntPtr, length As Integer) As Integer
        Return Un4seen.Bass.Bass.BASS_StreamPutData(handle, buffer, length)
    End Function
    Friend Shared Function GetProductVersion() As String
        Return Windows.Forms.Application.ProductVersion
    End Function
    Friend Shared Sub SetFormText(targetForm As Form, value As String)
        targetForm.Text = value
    End Sub
    ''' <summary>
    ''' NotifyIcon.Text has a length limit, and longer text raises ArgumentException, so long titles
    ''' have to be shortened first.
    ''' </summary>
    Friend Shared Sub SetNotifyIconText(icon As NotifyIcon, value As String)
        icon.Text = value
    End Sub
    ''' <summary>
    ''' Returns the next control in tab order after start within container, or Nothing once the end
    ''' is reached; forward False walks backwards.
    ''' </summary>
    Friend Shared Function FindNextControl(container As Control, start As Control, forward As Boolean) As Control
        Return container.GetNextControl(start, forward)
    End Function
    Friend Shared Function GetControlName(target As Control) As String
        Return target.Name
    End Function
    Friend Shared Function GetLocalizedString(section As String, key As String, defaultValue As String) As String
        Return Lang.GetString(section, key, defaultValue)
    End Function
    Friend Shared Function GetStringLength(value As String) As Integer
        Return value.Length
    End Function
    Friend Shared Sub SetControlText(target As Control, value As String)
        target.Text = value
    End Sub
    ''' <summary>
    ''' True for both Nothing and the empty string. GetStringLength would fail on Nothing with
    ''' NullReferenceException, so this check belongs before it.
    ''' </summary>
    Friend Shared Function IsNullOrEmptyString(value As String) As Boolean
        Return String.IsNullOrEmpty(value)
    End Function
    Friend Shared Sub SetToolTipText(tip As ToolTip, target As Control, value As String)
        tip.SetToolTip(target, value)
    End Sub
    Friend Shared Sub SetLabelText(target As Label, value As String)
        target.Text = value
    End Sub
    Friend Shared Sub InitializePlugin(plugin As IPlugin, host As IHost)
        plugin.Initialize(host)
    End Sub
    Friend Shared Function PluginHasActions(plugin As IPlugin) As Boolean
        Return plugin.HasActions
    End Function
    Friend Shared Function GetPluginActions(plugin As IPlugin) As Generic.List(Of Events.EventAction)
        Return plugin.AvailableActions
    End Function
    ''' <summary>
    ''' A distance that does not fit the container raises an exception, so set it only after the
    ''' container has its final size.
    ''' </summary>
    Friend Shared Sub SetSplitterDistance(splitter As SplitContainer, value As Integer)
        splitter.SplitterDistance = value
    End Sub
    Friend Shared Function GetControlCollection(target As Control) As Control.ControlCollection
        Return target.Controls
    End Function
    ''' <summary>
    ''' Clear removes the child controls without disposing them. Children that will not be reused
    ''' need disposing, or their window handles stay allocated.
    ''' </summary>
    Friend Shared Sub ClearControls(collection As Global.System.Windows.Forms.Control.ControlCollection)
        collection.Clear()
    End Sub
    Friend Shared Function GetTabPages(tabs As MdiTabControl.TabControl) As MdiTabControl.TabControl.TabPageCollection
        Return tabs.TabPages
    End Function
    ''' <summary>
    ''' CollectionBase.Clear runs the collection's OnClear and OnClearComplete hooks, so a derived
    ''' collection can react to the clear or block it.
    ''' </summary>
    Friend Shared Sub ClearCollection(collection As CollectionBase)
        collection.Clear()
    End Sub
    ''' <summary>
    ''' The pattern is parsed here, so invalid syntax raises ArgumentException at construction
    ''' rather than later in ReplaceWithRegex.
    ''' </summary>
    Friend Shared Function CreateRegex(pattern As String) As Global.System.Text.RegularExpressions.Regex
        Return New System.Text.RegularExpressions.Regex(pattern)
    End Function
    Friend Shared Function CreateForm() As System.Windows.Forms.Form
        Return New Windows.Forms.Form()
    End Function
    ''' <summary>
    ''' Replaces every match, not just the first. In the replacement, sequences such as $1 insert
    ''' captured groups, so a literal dollar sign must be written as $$.
    ''' </summary>
    Friend Shared Function ReplaceWithRegex(expression As System.Text.RegularExpressions.Regex, input As String, replacement As String) As String
        Return expression.Replace(input, replacement)
    End Function
    Friend Shared Sub SetControlName(target As Global.System.Windows.Forms.Control, value As Global.System.String)
        target.Name = value
    End Sub
    Friend Shared Sub SetControlTag(target As Windows.Forms.Control, value As Object)
        target.Tag = value
    End Sub
    Friend Shared Function CreateListBox() As System.Windows.Forms.ListBox
        Return New Windows.Forms.ListBox()
    End Function
    Friend Shared Sub SetContextMenu(target As Global.System.Windows.Forms.Control, menu As Global.System.Windows.Forms.ContextMenuStrip)
        target.ContextMenuStrip = menu
    End Sub
    Friend Shared Sub SetListBoxBackColor(list As Global.System.Windows.Forms.ListBox, value As Global.System.Drawing.Color)
        list.BackColor = value
    End Sub
    Friend Shared Sub SetListBoxForeColor(list As Global.System.Windows.Forms.ListBox, value As Global.System.Drawing.Color)
        list.ForeColor = value
    End Sub
    Friend Shared Sub SetControlDock(target As Windows.Forms.Control, value As Windows.Forms.DockStyle)
        target.Dock = value
    End Sub
    ''' <summary>
    ''' Adding a control that already belongs to another collection moves it out of that collection.
    ''' </summary>
    Friend Shared Sub AddControl(collection As System.Windows.Forms.Control.ControlCollection, item As System.Windows.Forms.Control)
        collection.Add(item)
    End Sub
    Friend Shared Sub SetFormIcon(targetForm As Form, value As System.Drawing.Icon)
        targetForm.Icon = value
    End Sub
    Friend Shared Function LoadPluginGui(plugin As IPlugin) As Windows.Forms.UserControl
        Return plugin.LoadGUI
    End Function
    Friend Shared Function GetPluginName(plugin As IPlugin) As String
        Return plugin.PluginName
    End Function
    ''' <summary>
    ''' Same effect as SetControlVisible. A control inside a hidden parent still reads as not
    ''' visible even after this sets it to True.
    ''' </summary>
    Friend Shared Sub SetControlShown(target As Windows.Forms.Control, value As Boolean)
        target.Visible = value
    End Sub
    Friend Shared Function GetPluginZone(plugin As IPlugin) As Integer
        Return plugin.PluginZone
    End Function
    Friend Shared Function GetPluginTitle(plugin As IPlugin) As String
        Return plugin.PluginTitle
    End Function
    Friend Shared Function ToUpperText(value As String) As String
        Return value.ToUpper
    End Function
    Friend Shared Function RunPluginAction(plugin As IPlugin, actionName As String, arguments() As String) As Boolean
        Return plugin.RunAction(actionName, arguments)
    End Function
    Friend Shared Function AddTabPage(pages As MdiTabControl.TabControl.TabPageCollection, pageForm As System.Windows.Forms.Form) As MdiTabControl.TabPage
        Return pages.Add(pageForm)
    End Function
    Friend Shared Function GetControlTag(target As Windows.Forms.Control) As Object
        Return target.Tag
    End Function
    ''' <summary>
    ''' Nothing raises NullReferenceException here, unlike the VB string conversions used by
    ''' ToStringValue.
    ''' </summary>
    Friend Shared Function ObjectToString(value As Object) As String
        Return value.ToString
    End Function
    Friend Shared Function GetCollectionCount(collection As CollectionBase) As Integer
        Return collection.Count
    End Function
    ''' <summary>
    ''' Collapsing Panel2 hides it and gives Panel1 the whole container.
    ''' </summary>
    Friend Shared Sub SetPanel2Collapsed(splitter As SplitContainer, value As Boolean)
        splitter.Panel2Collapsed = value
    End Sub
    Friend Shared Function GetControlHeight(target As System.Windows.Forms.Control) As Integer
        Return target.Height
    End Function
    Friend Shared Function CreateAcl(name As String, description As String) As Users.ACL
        Return New Users.ACL(name, description)
    End Function
    Friend Shared Sub AddProgramPermission(acl As Users.ACL)
        Users.AddProgramPermission(acl)
    End Sub
    Friend Shared Function GetSongBPosition(song As SongData) As Long
        Return song.BPosition
    End Function
    Friend Shared Function GetSongId(song As SongData) As Integer
        Return song.ID
    End Function
    Friend Shared Sub DisposeTrackPlayer(player As TrackPlayer)
        player.Dispose()
    End Sub
    ''' <summary>
    ''' SetWasapiDevice, and SetBassDevice further down, select the device used by later calls on
    ''' the current thread. The matching free call must follow the selection to release the intended
    ''' device.
    ''' </summary>
    Friend Shared Function SetWasapiDevice(device As Integer) As Boolean
        Return Un4seen.BassWasapi.BassWasapi.BASS_WASAPI_SetDevice(device)
    End Function
    Friend Shared Function FreeWasapi() As Boolean
        Return Un4seen.BassWasapi.BassWasapi.BASS_WASAPI_Free()
    End Function
    Friend Shared Function SetBassDevice(device As Integer) As Boolean
        Return Un4seen.Bass.Bass.BASS_SetDevice(device)
    End Function
    ''' <summary>
    ''' FreeMe unloads the native BASS library itself. Every BASS handle and call is invalid
    ''' afterwards until the library is loaded again.
    ''' </summary>
    Friend Shared Function FreeBassLibrary() As Boolean
        Return Un4seen.Bass.Bass.FreeMe()
    End Function
    Friend Shared Function LoadTrackInfo(player As TrackPlayer, trackId As Integer, flag1 As Boolean, flag2 As Boolean) As Boolean
        Return player.LoadInfo(trackId, flag1, flag2)
    End Function
    Friend Shared Function GetTrackType(song As SongData) As Tracks.TrackTypes
        Return song.TrackType
    End Function
    Friend Shared Function GetSongDuration(song As SongData) As Double
        Return song.Duration
    End Function
    Friend Shared Function GetSoundCardOutput(song As SongData) As SoundCard.CardTypes
        Return song.SoundCardOutput
    End Function
    Friend Shared Function CreatePlayer(player As TrackPlayer, cardType As SoundCard.CardTypes, flag1 As Boolean, flag2 As Boolean) As Boolean
        Return player.Create(cardType, flag1, flag2)
    End Function
    Friend Shared Sub SetSongDuration(song As SongData, value As Double)
        song.Duration = value
    End Sub
    Friend Shared Sub SetSongCueNext(song As SongData, value As Double)
        song.CueNext = value
    End Sub
    Friend Shared Sub SetSongCueEnd(song As SongData, value As Double)
        song.CueEnd = value
    End Sub
    Friend Shared Function GetSongPlayerId(song As SongData) As Integer
        Return song.PlayerID
    End Function
    ''' <summary>
    ''' The byte count depends on the channel's format. For 44100 Hz stereo 16-bit data that is
    ''' 176400 bytes per second, so 2.5 seconds gives 441000. The Long result matches the type the
    ''' BCue setters take.
    ''' </summary>
    Friend Shared Function ConvertSecondsToBytes(handle As Integer, seconds As Double) As Long
        Return Un4seen.Bass.Bass.BASS_ChannelSeconds2Bytes(handle, seconds)
    End Function
    Friend Shared Sub SetSongBCueDuration(song As SongData, value As Long)
        song.BCueDuration = value
    End Sub
    Friend Shared Function GetSongBCueDuration(song As SongData) As Long
        Return song.BCueDuration
    End Function
    Friend Shared Sub SetSongBCueNext(song As SongData, value As Long)
        song.BCueNext = value
    End Sub
    Friend Shared Sub SetSongBCueEnd(song As SongData, value As Long)
        song.BCueEnd = value
    End Sub
    Friend Shared Function SetMainSoundCard(card As SoundCard) As Boolean
        Return card.SetMainSoundCard
    End Function
    ''' <summary>
    ''' Volume runs from 0 (silent) to 1 (full). The new value applies at once, whereas
    ''' SlideBassChannelAttribute moves to its target over time.
    ''' </summary>
    Friend Shared Function SetBassChannelAttribute(handle As Integer, attribute As Un4seen.Bass.BASSAttribute, value As Single) As Boolean
        Return Un4seen.Bass.Bass.BASS_ChannelSetAttribute(handle, attribute, value)
    End Function
    Friend Shared Function IsButtonSelected(button As Evritec.Forms.Controls.HoverGradientButton) As Boolean
        Return button.Selected
    End Function
    Friend Shared Sub SetLoopPlayer(player As TrackPlayer, value As Boolean)
        player.LoopPlayer = value
    End Sub
    Friend Shared Function PlayTrack(player As TrackPlayer, flag As Boolean, position As Long) As Boolean
        Return player.Play(flag, position)
    End Function
    Friend Shared Function IsTrackPlaying(player As TrackPlayer) As Boolean
        Return player.IsPlaying
    End Function
    Friend Shared Function GetSongRemaining(song As SongData) As Double
        Return song.Remaining
    End Function
    Friend Shared Function FadeVolumeOverSeconds(player As TrackPlayer, seconds As Double, flag As Boolean, volume As Single) As Boolean
        Return player.ReduceVolumeForSeconds(seconds, flag, volume)
    End Function
    ''' <summary>
    ''' The time is in milliseconds: a slide to volume 0 with 2000 fades out over two seconds. The
    ''' call returns at once while the slide continues in the background.
    ''' </summary>
    Friend Shared Function SlideBassChannelAttribute(handle As Integer, attribute As Un4seen.Bass.BASSAttribute, value As Single, time As Integer) As Boolean
        Return Un4seen.Bass.Bass.BASS_ChannelSlideAttribute(handle, attribute, value, time)
    End Function
    Friend Shared Function GetSongPath(song As SongData) As String
        Return song.Path
    End Function
    Friend Shared Function ConcatFourStrings(first As String, second As String, third As String, fourth As String) As String
        Return first + second + third + fourth
    End Function
    ''' <summary>
    ''' ExceptionObject is typed Object because the thrown value need not be an Exception. Cast it
    ''' with TryCast before reading Message or StackTrace.
    ''' </summary>
    Friend Shared Function GetExceptionObject(args As Global.System.UnhandledExceptionEventArgs) As Object
        Return args.ExceptionObject
    End Function
    ''' <summary>
    ''' append True adds to the end of an existing file and False overwrites it; either way the file
    ''' is created if missing. The writer keeps the file open until it is disposed.
    ''' </summary>
    Friend Shared Function CreateStreamWriter(path As String, append As Boolean) As Global.System.IO.StreamWriter
        Return New System.IO.StreamWriter(path, append)
    End Function
    Friend Shared Sub SetButtonStyle(colors As Vars.ProgramColors, ByRef button As Evritec.Forms.Controls.HoverGradientButton, flag As Boolean)
        colors.SetControlStyle(button, flag)
    End Sub
    Friend Shared Sub SetPanelStyle(colors As Vars.ProgramColors, ByRef target As Global.System.Windows.Forms.Panel)
        colors.SetControlStyle(target)
    End Sub
    Friend Shared Sub SetGradientPanelStyle(colors As Vars.ProgramColors, ByRef target As Evritec.Forms.Controls.GradientPanel, flag As Boolean)
        colors.SetControlStyle(target, flag)
    End Sub
    Friend Shared Sub SetFormBackColor(targetForm As Form, value As Color)
        targetForm.BackColor = value
    End Sub
    Friend Shared Sub SetControlForeColor(target As Windows.Forms.Control, value As System.Drawing.Color)
        target.ForeColor = value
    End Sub
    ''' <summary>
    ''' Returns one element per named member, sorted by value. A type that is not an Enum raises
    ''' ArgumentException.
    ''' </summary>
    Friend Shared Function GetEnumValues(enumType As System.Type) As System.Array
        Return System.Enum.GetValues(enumType)
    End Function
    Friend Shared Function GetArrayLength(values As System.Array) As System.Int32
        Return values.Length
    End Function
    Friend Shared Function GetSelectedHoverColor1(button As Evritec.Forms.Controls.HoverGradientButton) As Color
        Return button.SelectedHoverColor1
    End Function
    Friend Shared Sub SetButtonBackColor1(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.BackColor1 = value
    End Sub
    Friend Shared Sub SetButtonBackColor2(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.BackColor2 = value
    End Sub
    Friend Shared Sub SetButtonHoverColor1(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.HoverColor1 = value
    End Sub
    Friend Shared Sub SetButtonHoverColor2(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.HoverColor2 = value
    End Sub
    Friend Shared Sub SetButtonClickColor1(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.ClickColor1 = value
    End Sub
    Friend Shared Sub SetButtonClickColor2(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.ClickColor2 = value
    End Sub
    Friend Shared Sub SetButtonSelectedColor1(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.SelectedColor1 = value
    End Sub
    Friend Shared Sub SetButtonSelectedColor2(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.SelectedColor2 = value
    End Sub
    Friend Shared Sub SetButtonSelectedHoverColor1(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.SelectedHoverColor1 = value
    End Sub
    Friend Shared Sub SetButtonSelectedHoverColor2(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.SelectedHoverColor2 = value
    End Sub
    Friend Shared Sub SetButtonHoverForeColor(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.HoverForeColor = value
    End Sub
    Friend Shared Sub SetButtonBorderNormal(button As Evritec.Forms.Controls.HoverGradientButton, value As Boolean)
        button.BorderNormal = value
    End Sub
    Friend Shared Sub SetButtonBorderSelected(button As Evritec.Forms.Controls.HoverGradientButton, value As Boolean)
        button.BorderSelected = value
    End Sub
    Friend Shared Sub SetButtonBorderHover(button As Evritec.Forms.Controls.HoverGradientButton, value As Boolean)
        button.BorderHover = value
    End Sub
    Friend Shared Sub SetButtonBorderNormalColor(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.BorderNormalColor = value
    End Sub
    Friend Shared Sub SetButtonBorderSelectedColor(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.BorderSelectedColor = value
    End Sub
    Friend Shared Sub SetButtonBorderHoverColor(button As Evritec.Forms.Controls.HoverGradientButton, value As Drawing.Color)
        button.BorderHoverColor = value
    End Sub
    Friend Shared Sub SetButtonType(button As Evritec.Forms.Controls.HoverGradientButton, value As Evritec.Forms.Controls.HoverGradientButton.HoverButtonType)
        button.ButtonType = value
    End Sub
    Friend Shared Function GetHandCursor() As System.Windows.Forms.Cursor
        Return System.Windows.Forms.Cursors.Hand
    End Function
    Friend Shared Sub SetControlCursor(target As System.Windows.Forms.Control, value As System.Windows.Forms.Cursor)
        target.Cursor = value
    End Sub
    Friend Shared Sub SetButtonDialogResult(button As Evritec.Forms.Controls.HoverGradientButton, value As System.Windows.Forms.DialogResult)
        button.DialogResult = value
    End Sub
    ''' <summary>
    ''' A family that is not installed falls back to a default family rather than failing. Fonts
    ''' hold GDI handles and should be disposed when replaced.
    ''' </summary>
    Friend Shared Function CreateFont(familyName As String, emSize As System.Single, style As System.Drawing.FontStyle) As System.Drawing.Font
        Return New Font(familyName, emSize, style)
    End Function
    Friend Shared Sub SetControlFont(target As System.Windows.Forms.Control, value As System.Drawing.Font)
        target.Font = value
    End Sub
    Friend Shared Sub SetButtonImageAlign(button As Evritec.Forms.Controls.HoverGradientButton, value As System.Drawing.ContentAlignment)
        button.ImageAlign = value
    End Sub
    Friend Shared Sub ShowPluginMain(plugin As IPlugin)
        plugin.ShowMain()
    End Sub
    Friend Shared Function CheckAclExists(user As Users.UserData, name As String, description As String, flag As Boolean) As Boolean
        Return user.ACLExists(name, description, flag)
    End Function
    Friend Shared Sub SetButtonSelected(button As Evritec.Forms.Controls.HoverGradientButton, value As System.Boolean)
        button.Selected = value
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the form closes and does not dispose it, so the caller must dispose
    ''' the form after reading the result.
    ''' </summary>
    Friend Shared Function ShowFormDialog(targetForm As System.Windows.Forms.Form) As System.Windows.Forms.DialogResult
        Return targetForm.ShowDialog
    End Function
    Friend Shared Function GetFormBorderStyle(targetForm As System.Windows.Forms.Form) As System.Windows.Forms.FormBorderStyle
        Return targetForm.FormBorderStyle
    End Function
    Friend Shared Sub SetFormWindowState(targetForm As System.Windows.Forms.Form, value As System.Windows.Forms.FormWindowState)
        targetForm.WindowState = value
    End Sub
    Friend Shared Sub SetFormBorderStyle(targetForm As System.Windows.Forms.Form, value As System.Windows.Forms.FormBorderStyle)
        targetForm.FormBorderStyle = value
    End Sub
    Friend Shared Sub BringControlForward(target As System.Windows.Forms.Control)
        target.BringToFront()
    End Sub
    Friend Shared Sub SetButtonToolTipText(button As Evritec.Forms.Controls.HoverGradientButton, value As System.String)
        button.ToolTipText = value
    End Sub
    Friend Shared Sub SetControlAccessibleName(target As System.Windows.Forms.Control, value As System.String)
        target.AccessibleName = value
    End Sub
    ''' <summary>
    ''' Starting a document rather than a program opens it in the application registered for its
    ''' type. Nothing is returned when no new process starts.
    ''' </summary>
    Friend Shared Function StartProcessByName(fileName As System.String) As System.Diagnostics.Process
        Return System.Diagnostics.Process.Start(fileName)
    End Function
    Friend Shared Function GetTableRowCount(table As System.Windows.Forms.TableLayoutPanel) As System.Int32
        Return table.RowCount
    End Function
    Friend Shared Function GetTableColumnCount(table As System.Windows.Forms.TableLayoutPanel) As System.Int32
        Return table.ColumnCount
    End Function
    ''' <summary>
    ''' Returns Nothing for an empty cell; note that the column argument comes before the row.
    ''' </summary>
    Friend Shared Function GetTableControlAt(table As System.Windows.Forms.TableLayoutPanel, column As System.Int32, row As System.Int32) As System.Windows.Forms.Control
        Return table.GetControlFromPosition(column, row)
    End Function
    Friend Shared Function GetExceptionStackTrace(ex As System.Exception) As System.String
        Return ex.StackTrace
    End Function
    ''' <summary>
    ''' Changing ColumnCount does not add ColumnStyles. Styles are added separately through
    ''' AddColumnStyle or replaced through SetColumnStyleAt.
    ''' </summary>
    Friend Shared Sub SetTableColumnCount(table As System.Windows.Forms.TableLayoutPanel, value As System.Int32)
        table.ColumnCount = value
    End Sub
    Friend Shared Function GetTableColumnStyles(table As System.Windows.Forms.TableLayoutPanel) As System.Windows.Forms.TableLayoutColumnStyleCollection
        Return table.ColumnStyles
    End Function
    Friend Shared Function CreateColumnStyle(sizing As System.Windows.Forms.SizeType, width As System.Single) As System.Windows.Forms.ColumnStyle
        Return New Windows.Forms.ColumnStyle(sizing, width)
    End Function
    ''' <summary>
    ''' The index must already exist in the collection. To go past the end, use AddColumnStyle,
    ''' which returns the new index.
    ''' </summary>
    Friend Shared Sub SetColumnStyleAt(styles As System.Windows.Forms.TableLayoutColumnStyleCollection, index As System.Int32, style As System.Windows.Forms.ColumnStyle)
        styles(index) = style
    End Sub
    Friend Shared Function AddColumnStyle(styles As System.Windows.Forms.TableLayoutColumnStyleCollection, style As System.Windows.Forms.ColumnStyle) As System.Int32
        Return styles.Add(style)
    End Function
    Friend Shared Function ToStringValue(value As Int32) As String
        Return CStr(value)
    End Function
    Friend Shared Function GetObjectType(value As Object) As System.Type
        Return value.GetType
    End Function
    ''' <summary>
    ''' CBool on Nothing gives False; on a string it follows the same rules as ToBool.
    ''' </summary>
    Friend Shared Function ToBoolObject(value As Object) As Boolean
        Return CBool(value)
    End Function
    Friend Shared Function GetObjectValue(value As Object) As Object
        Return value
    End Function
    Friend Shared Function GetSongCueStart(song As SongData) As Double
        Return song.CueStart
    End Function
    Friend Shared Function PlayFromIntro(player As TrackPlayer) As Boolean
        Return player.PlayFromIntro
    End Function
    Friend Shared Function GetSongCueIntro(song As SongData) As Double
        Return song.CueIntro
    End Function
    Friend Shared Function PlayFromLoop(player As TrackPlayer) As Boolean
        Return player.PlayFromLoop
    End Function
    Friend Shared Function GetSongCueLoopIn(song As SongData) As Double
        Return song.CueLoopIn
    End Function
    Friend Shared Function GetLoopPlayer(player As TrackPlayer) As Boolean
        Return player.LoopPlayer
    End Function
    Friend Shared Function PlayFromOutro(player As TrackPlayer) As Boolean
        Return player.PlayFromOutro
    End Function
    Friend Shared Function GetSongCueOutro(song As SongData) As Double
        Return song.CueOutro
    End Function
    Friend Shared Function PausePlayer(player As TrackPlayer) As Boolean
        Return player.Pause
    End Function
    Friend Shared Function GetMainSoundCardType(card As SoundCard) As SoundCard.CardTypes
        Return card.GetMainSoundcard
    End Function
    ''' <summary>
    ''' Reports whether the channel is stopped, playing, stalled or paused. An invalid handle also
    ''' reads as stopped.
    ''' </summary>
    Friend Shared Function GetBassChannelActive(handle As Integer) As Un4seen.Bass.BASSActive
        Return Un4seen.Bass.Bass.BASS_ChannelIsActive(handle)
    End Function
    Friend Shared Sub SetFadeOut(player As TrackPlayer, index As Integer, value As Boolean)
        player.FadeOut(index) = value
    End Sub
    ''' <summary>
    ''' Math.Round rounds halves to the even neighbour, so 2.5 gives 2 and 3.5 gives 4.
    ''' </summary>
    Friend Shared Function RoundValue(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function GetPanel2Collapsed(splitter As SplitContainer) As Boolean
        Return splitter.Panel2Collapsed
    End Function
    Friend Shared Function GetListBoxItems(list As ListBox) As ListBox.ObjectCollection
        Return list.Items
    End Function
    ''' <summary>
    ''' Returns the zero-based index of the new item; in a sorted ListBox that is its sorted
    ''' position.
    ''' </summary>
    Friend Shared Function AddListBoxItem(items As ListBox.ObjectCollection, item As Object) As Int32
        Return items.Add(item)
    End Function
    ''' <summary>
    ''' The recording device initialised here becomes the one that SetBassRecordInput and
    ''' StartBassRecord act on from this thread.
    ''' </summary>
    Friend Shared Function InitBassRecord(device As Integer) As Boolean
        Return Un4seen.Bass.Bass.BASS_RecordInit(device)
    End Function
    ''' <summary>
    ''' An inputIndex of -1 addresses the master input. Volume runs from 0 to 1, and a negative
    ''' volume leaves the current level unchanged.
    ''' </summary>
    Friend Shared Function SetBassRecordInput(inputIndex As Integer, flags As Un4seen.Bass.BASSInput, volume As Single) As Boolean
        Return Un4seen.Bass.Bass.BASS_RecordSetInput(inputIndex, flags, volume)
    End Function
    ''' <summary>
    ''' Detaches the channel from whichever mixer holds it. The channel itself stays allocated until
    ''' FreeBassStream is called.
    ''' </summary>
    Friend Shared Function RemoveMixerChannel(handle As Integer) As Boolean
        Return Un4seen.Bass.AddOn.Mix.BassMix.BASS_Mixer_ChannelRemove(handle)
    End Function
    ''' <summary>
    ''' After this call the handle is invalid, so any copy kept elsewhere must be dropped.
    ''' </summary>
    Friend Shared Function FreeBassStream(handle As Integer) As Boolean
        Return Un4seen.Bass.Bass.BASS_StreamFree(handle)
    End Function
    ''' <summary>
    ''' Returns the recording handle, or 0 on failure. proc receives each block of captured data
    ''' every period milliseconds, and like the WASAPI callback it must stay referenced by the
    ''' caller while recording runs.
    ''' </summary>
    Friend Shared Function StartBassRecord(frequency As Integer, channels As Integer, flags As Un4seen.Bass.BASSFlag, period As Integer, proc As Un4seen.Bass.RECORDPROC, user As IntPtr) As Integer
        Return Un4seen.Bass.Bass.BASS_RecordStart(frequency, channels, flags, period, proc, user)
    End Function
    ''' <summary>
    ''' The mixer pulls data from the source itself, so the source must be a decoding channel; the
    ''' flags set options for this source within the mixer.
    ''' </summary>
    Friend Shared Function AddMixerStreamChannel(mixer As Integer, channel As Integer, flags As Un4seen.Bass.BASSFlag) As Boolean
        Return Un4seen.Bass.AddOn.Mix.BassMix.BASS_Mixer_StreamAddChannel(mixer, channel, flags)
    End Function
End Class

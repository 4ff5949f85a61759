' Settings dialog that lets the user pick an action from Var.padActions for each pad direction and
' for ten buttons, and shows live pad input while it is open. On load it fills every combo box,
' then selects the index stored in the host settings. OK writes those indexes back and closes. Any
' other way of closing saves nothing. A joystick instance feeds the output label through its
' events, and Restart replaces that instance and asks the owning ClassPlugin to reconnect.
Imports System
Imports System.Windows.Forms

Imports PluginInterface

Public Class FormConfig
    ' CTOR
    Dim oldZone As Integer = 0
    ''' <summary>
    ''' Set from the constructor's sender through CType, so opening the form from anything other
    ''' than a ClassPlugin throws there.
    ''' </summary>
    Dim hostClass As ClassPlugin = Nothing
    Public Sub New(ByVal sender As Object)
        InitializeComponent()

        ' We must keep a ref to the ClassPlugin instanciated class to make changes on priority.
        ' Could able to set data on a reference type, but must not modify it, else you will broke the entire link maded by .NET Framrwork.
        hostClass = CType(sender, ClassPlugin)
    End Sub

    ''' <summary>
    ''' Because this field is WithEvents, assigning a new instance moves the Handles subs below onto
    ''' it, and assigning Nothing unhooks them.
    ''' </summary>
    Private WithEvents myJoystick As joystick


    Private Sub FormConfigLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        myJoystick = New joystick(IntPtr.Zero, -250, 250, 0, 100)
        ' Populate comboboxes
        cbup.DataSource = [Enum].GetValues(GetType(Var.padActions))
        ' Each combo box gets its own array from a separate GetValues call, so each keeps its own
        ' binding position and selecting in one does not move the others.
        cbdown.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cbleft.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cbright.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb1.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb2.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb3.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb4.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb5.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb6.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb7.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb8.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb9.DataSource = [Enum].GetValues(GetType(Var.padActions))
        cb10.DataSource = [Enum].GetValues(GetType(Var.padActions))

        ' Load config
        cbup.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "UP", "0")
        ' Directions use named keys, while buttons use zero-based keys, so cb3 reads key "2". The
        ' stored value is a list position, and the default "0" selects the first padActions
        ' member.
        cbdown.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "DOWN", "0")        
        cbleft.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "LEFT", "0")        
        cbright.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "RIGHT", "0")
        cb1.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "0", "0")
        cb2.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "1", "0")
        cb3.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "2", "0")
        cb4.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "3", "0")
        cb5.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "4", "0")
        cb6.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "5", "0")
        cb7.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "6", "0")
        cb8.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "7", "0")
        cb9.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "8", "0")
        cb10.SelectedIndex = Var.MyHost.GetSetting(Var.PluginFileName, "9", "0")

    End Sub

    ''' <summary>
    ''' Shows the numeric ID of the button just pressed, so the user can tell which cbN it maps to.
    ''' </summary>
    Private Sub butPress(ByVal bID As Integer) Handles myjoystick.button_Pressed
        lbOutput.Text = bID.ToString()
    End Sub

    ''' <summary>
    ''' Shows the direction name raised by the joystick.
    ''' </summary>
    Private Sub UpOn(ByVal jName As String) Handles myjoystick.joystick_Pressed
        lbOutput.Text = jName
    End Sub

    Private Sub ButOKClick(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        ' Save config

        Var.MyHost.SaveSetting(Var.PluginFileName, "UP", cbup.SelectedIndex)
        ' SelectedIndex is saved, not the enum value, so the setting keeps its meaning only while
        ' padActions keeps the same member order.
        Var.MyHost.SaveSetting(Var.PluginFileName, "DOWN", cbdown.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "LEFT", cbleft.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "RIGHT", cbright.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "0", cb1.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "1", cb2.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "2", cb3.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "3", cb4.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "4", cb5.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "5", cb6.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "6", cb7.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "7", cb8.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "8", cb9.SelectedIndex)
        Var.MyHost.SaveSetting(Var.PluginFileName, "9", cb10.SelectedIndex)

        ' Closing raises FormClosing, which drops the joystick after the settings are saved.
        Me.Close()
    End Sub

    Private Sub FormConfig_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Detach event handler before detroying the container to avoid any weird junk
        myJoystick = Nothing
    End Sub

    Private Sub butRestart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butRestart.Click
        ' Uses the same arguments as at load. The WithEvents assignment rewires the handlers to
        ' the new instance before the host is flagged.
        myJoystick = New joystick(IntPtr.Zero, -250, 250, 0, 100)
        hostClass.ConnectJoystick = True
    End Sub
End Class

Imports garraVan

Public Class SweeperOptionsForm
    Sub New(ByVal oCLRT As RotationEditor, ByVal RID As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.TopMost = garraVan.Vars.AlwaysOnTop
        ' The caller's RotationEditor is kept so Form_Load can read the stored row and butOK_Click
        ' can write the edited row back into the same list; a RID of -1 means there is no existing
        ' row to read.
        Me.RotList = oCLRT
        Me.rotationID = RID
        SetupLanguage()
    End Sub
    Private clLang As String = "Form_RotationEditor"
    Private Sub SetupLanguage()
        'set any non-english items here
        Dim elem As Control = Me.GetNextControl(Me, True)
        Try
            ' GetNextControl walks every control in tab order, including the label nested inside
            ' the group box.
            Do While elem IsNot Nothing
                'if the control is a button, label, or groupbox set the lang string
                If TypeOf elem Is Button Or TypeOf elem Is Label Or TypeOf elem Is GroupBox Or TypeOf elem Is RadioButton Or TypeOf elem Is garraVan.Evritec.Forms.Controls.GradientLabel Then
                    ' Text is replaced only when a translation exists, so the designer text
                    ' remains the fallback.
                    If Lang.GetString(clLang, elem.Name, "").Length > 0 Then elem.Text = Lang.GetString(clLang, elem.Name, "")
                End If
                'loop until no more elements
                elem = Me.GetNextControl(elem, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            elem = Nothing
        End Try
        Me.Text = Lang.GetString(clLang, "Title", "")
    End Sub

    Private RotList As RotationEditor = Nothing
    Private rotationID As Integer = -1
    Private LoadingComplete As Boolean = False
    Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.cbSweeper.Items.Clear()
        Me.cbSweeper.Items.Add(Lang.GetString(clLang, "NoSweeper", "")) '0
        Me.cbSweeper.Items.Add(Lang.GetString(clLang, "RandomSweeper", "")) '1
        Me.cbSweeper.Items.Add(Lang.GetString(clLang, "SweeperOption2", "")) '2
        Me.cbSweeper.Items.Add(Lang.GetString(clLang, "SweeperOption3", "")) '3
        ' Index 0 is the default when there is no row. A stored Sweeper value must fall between 0
        ' and 3 to match the order the items were added in.
        Me.cbSweeper.SelectedIndex = 0
        If rotationID > -1 Then
            Me.cbSweeper.SelectedIndex = RotList.Rotations(rotationID).Sweeper
        End If
    End Sub

    Private Sub butOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butOK.Click
        Dim clRot As RotationEditor.RotationRow = Nothing
        Dim clRepeat As Boolean = False
        If rotationID > -1 Then
            ' The existing repeat setting is carried over so that saving changes only the sweeper
            ' choice.
            clRepeat = RotList.Rotations(rotationID).RepeatRules
        End If
        ' Only the sweeper index and the repeat flag come from this form; every other constructor
        ' argument is a fixed value.
        clRot = New RotationEditor.RotationRow(-100, "", -100, "", -100, "", "", "", "", 0, 0, 0, "", Me.cbSweeper.SelectedIndex, clRepeat, "", 0, 0, 0, 0)
        RotList(rotationID) = clRot
        Me.Close()
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        ' Closes without writing anything to RotList.
        Me.Close()
    End Sub
End Class

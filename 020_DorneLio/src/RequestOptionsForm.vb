Imports garraVan
Imports garraVan.Evritec.Forms.Controls

Public Class RequestOptionsForm
    Private langPrefix As String = "Forms.SlotForm."
    Private sweeperList As RotationManagerForm = Nothing
    Private sidx As Integer = -1
    Private formLoading As Boolean = False
    Sub New(slist As RotationManagerForm, Index As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        Me.TopMost = Vars.AlwaysOnTop
        ' Add any initialization after the InitializeComponent() call.
        sweeperList = slist
        sidx = Index
        LoadControlText()
    End Sub

    Private Sub LoadControlText()
        Dim control As Control = Me.GetNextControl(Me, True)
        Try
            Do Until control Is Nothing
                ' Controls without an entry in the language file keep their designer caption.
                If Lang.GetString(langPrefix, control.Name, "").Length > 0 Then
                    If TypeOf (control) Is Button Or TypeOf (control) Is Label Or TypeOf (control) Is GroupBox Or TypeOf (control) Is RadioButton Or TypeOf (control) Is GradientLabel Then
                        control.Text = Lang.GetString(langPrefix, control.Name, "")
                    End If
                End If
                control = Me.GetNextControl(control, True)
            Loop
        Catch ex As Exception
            Utils.LogMe(ex.Message, True)
        Finally
            control = Nothing
        End Try
        ' The window title reuses the group box's caption key.
        If Lang.GetString(langPrefix, "grRequestOptions", "").Length > 0 Then
            Me.Text = Lang.GetString(langPrefix, "grRequestOptions", "")
        End If
    End Sub

    Private Sub SweeperAssignmentFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbSweeper.Items.Clear()
        cbSweeper.Items.Add(Lang.GetString(langPrefix, "swOption0", "No Sweeper"))
        cbSweeper.Items.Add(Lang.GetString(langPrefix, "swOption1", "Sweeper at Start"))
        cbSweeper.Items.Add(Lang.GetString(langPrefix, "swOption2", "Sweeper over Intro"))
        cbSweeper.Items.Add(Lang.GetString(langPrefix, "swOption3", "Sweeper at End"))
        If sidx > -1 Then
            ' The stored Sweeper value is used directly as a combo position, so it must lie
            ' between 0 and 3 or SelectedIndex throws.
            cbSweeper.SelectedIndex = sweeperList.Rotations(sidx).Sweeper
        Else
            cbSweeper.SelectedIndex = 0
        End If
    End Sub

    Private Sub butOK_Click(sender As Object, e As EventArgs) Handles butOK.Click
        Dim tmpSlot As RotationManagerForm.RotationItem
        Dim repeatRules As Boolean = False
        ' With no slot index (-1), OK stores nothing and the dialog stays open.
        If sidx > -1 Then
            repeatRules = sweeperList.Rotations(sidx).RepeatRules
            ' Only the chosen combo position and the slot's existing RepeatRules carry over into
            ' the new item, so the order of items added in Load must stay fixed.
            tmpSlot = New RotationManagerForm.RotationItem(-100, "", -100, "", -100, "", "", "", "", 0, 0, 0, "", cbSweeper.SelectedIndex, repeatRules, "", 0, 0, 0, 0)
            sweeperList(sidx) = tmpSlot
            Me.Close()
        End If
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        Me.Close()
    End Sub
End Class

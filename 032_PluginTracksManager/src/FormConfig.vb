''' <summary>
''' Lets the user choose which track list fields to show, storing the choice in host settings keyed
''' by each TrackFields enum name. On load, a field is ticked when its stored setting is numeric and
''' not negative. OK writes the ticks back, then asks the owning plugin to rebuild its main form's
''' columns; Cancel closes without saving.
''' </summary>
Public Class FormConfig
    Dim MyOwner As PluginClass

    Private Class MyFields
        Public FieldName As String
        Public FieldTitle As String

        Sub New(ByVal fName As String, ByVal fTitle As String)
            Me.FieldName = fName
            Me.FieldTitle = fTitle
        End Sub

        ''' <summary>
        ''' The CheckedListBox shows the localized title, while FieldName stays the settings key.
        ''' </summary>
        Overrides Function ToString() As String
            Return Me.FieldTitle
        End Function
    End Class


    Sub New(ByVal sender As PluginClass)
        Me.InitializeComponent()
        Me.MyOwner = sender
    End Sub

    Private Sub FormConfigLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        For Each i As String In [Enum].GetNames(GetType(garraVan.Tracks.TrackFields))
            Dim FieldTest As New MyFields(i, garraVan.Lang.GetString("Track List Fields", i, ""))

            ' Missing settings default to "-1", so "5" ticks the box, while "-1" or "abc" leave it
            ' unticked.
            If IsNumeric(Var.MyHost.GetSetting(Var.PluginFileName, FieldTest.FieldName, "-1")) AndAlso CInt(Var.MyHost.GetSetting(Var.PluginFileName, FieldTest.FieldName, "-1")) >= 0 Then
                Me.ckFields.Items.Add(FieldTest, True)
            Else
                Me.ckFields.Items.Add(FieldTest, False)
            End If
        Next

    End Sub

    Private Sub ButOKClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOK.Click
        For i As Integer = 0 To Me.ckFields.Items.Count - 1
            Dim vName As String = CType(Me.ckFields.Items(i),  MyFields).FieldName

            If Not ckFields.GetItemChecked(i) Then
                Var.MyHost.SaveSetting(Var.PluginFileName, vName, "-1")
            Else
                ' A newly ticked field with a negative or non-numeric value gets "1000"; an
                ' existing non-negative value such as "250" is kept.
                If IsNumeric(Var.MyHost.GetSetting(Var.PluginFileName, vName, "-1")) AndAlso CInt(Var.MyHost.GetSetting(Var.PluginFileName, vName, "-1")) < 0 Then
                    Var.MyHost.SaveSetting(Var.PluginFileName, vName, "1000")
                Else
                    If Not IsNumeric(Var.MyHost.GetSetting(Var.PluginFileName, vName, "-1")) Then
                        Var.MyHost.SaveSetting(Var.PluginFileName, vName, "1000")
                    End If
                End If
            End If
        Next

        ' The assigned value is ignored; the setter rebuilds columns only while the main form is
        ' open.
        Me.MyOwner.SetColumns = True

        Me.Close()
    End Sub

    Private Sub ButCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        Close()
    End Sub
End Class

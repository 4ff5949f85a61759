Namespace Tests.Common

    ''' <summary>
    ''' Answers the modal windows (file dialogs, message boxes, a part's own dialogs) that open on
    ''' the test's thread while it lives: act runs for each new window, after it is shown, once it
    ''' is enabled (under Mono a window behind another modal one is disabled, and a button press on
    ''' it is not taken). A modal window still open 5 s after its answer ended is answered again;
    ''' one still open after three answers is closed, and Dispose fails the test.
    ''' </summary>
    Public Class ModalAnswer
        Implements IDisposable

        Private ReadOnly Timer As New Timer With {.Interval = 100}
        Private ReadOnly Known As New HashSet(Of Form)
        ' When each answered window's last answer ended (MaxValue while one is on its way), and how often it ran.
        Private ReadOnly Ended As New Dictionary(Of Form, Date)
        Private ReadOnly Tries As New Dictionary(Of Form, Integer)
        Private ReadOnly Stuck As New List(Of String)
        Private ReadOnly Act As Action(Of Form)
        Public ReadOnly Titles As New List(Of String)

        Public Sub New(act As Action(Of Form))
            Me.Act = act
            ' Mono's file dialogs fall back to the desktop folder and refuse Open and Save without it.
            IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), "Desktop"))
            For Each f As Form In Application.OpenForms
                If f.Visible Then Known.Add(f)
            Next
            AddHandler Timer.Tick, AddressOf Answer
            Timer.Start()
        End Sub

        Private Sub Answer(sender As Object, e As EventArgs)
            ' A dialog shown again (file dialogs keep their window) is answered again.
            For Each f As Form In Ended.Keys.Where(Function(x) Not x.Visible).ToList()
                Ended.Remove(f)
                Tries.Remove(f)
            Next
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If Known.Contains(f) OrElse Not f.Visible OrElse Not f.Enabled Then Continue For
                If Ended.ContainsKey(f) AndAlso (Not f.Modal OrElse Now - Ended(f) < TimeSpan.FromSeconds(5)) Then Continue For
                Ended(f) = Date.MaxValue
                If Tries.ContainsKey(f) AndAlso Tries(f) = 3 Then
                    Stuck.Add(f.Text)
                    f.Close()
                    Continue For
                End If
                Dim d As Form = f
                f.BeginInvoke(New Action(Sub() Run(d)))
            Next
        End Sub

        Private Sub Run(f As Form)
            ' Disabled since the tick by another modal window: the next tick tries again.
            If Not f.Enabled Then
                Ended.Remove(f)
                Return
            End If
            Tries(f) = If(Tries.ContainsKey(f), Tries(f), 0) + 1
            If Tries(f) = 1 Then Titles.Add(f.Text)
            Try
                Act(f)
            Finally
                If Ended.ContainsKey(f) Then Ended(f) = Now
            End Try
        End Sub

        ''' <summary>Presses the first button whose text is one of names.</summary>
        Public Shared Sub Press(f As Form, ParamArray names() As String)
            Dim b As Button = All(f).OfType(Of Button).FirstOrDefault(Function(x) names.Contains(x.Text.Replace("&", "")))
            If b IsNot Nothing Then b.PerformClick() Else f.Close()
        End Sub

        ''' <summary>Types path into a file dialog's name box and presses Open or Save; other windows get OK or Yes.</summary>
        Public Shared Sub Accept(f As Form, Optional path As String = Nothing)
            Dim name As ComboBox = f.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If name IsNot Nothing AndAlso path IsNot Nothing Then name.Text = path
            Press(f, "Open", "Save", "OK", "Yes")
        End Sub

        Public Shared Function Find(Of T As Control)(f As Control, name As String) As T
            Return CType(f.Controls.Find(name, True).FirstOrDefault(), T)
        End Function

        Private Shared Function All(c As Control) As IEnumerable(Of Control)
            Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(All(x)))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Timer.Stop()
            Timer.Dispose()
            If Stuck.Count > 0 Then Throw New InvalidOperationException("Still open after three answers, so closed: " & String.Join(", ", Stuck))
        End Sub

    End Class

End Namespace

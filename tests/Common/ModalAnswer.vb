Namespace Tests.Common

    ''' <summary>
    ''' Answers the modal windows (file dialogs, message boxes, a part's own dialogs) that open on
    ''' the test's thread while it lives: act runs once for each new window, after it is shown.
    ''' </summary>
    Public Class ModalAnswer
        Implements IDisposable

        Private ReadOnly Timer As New Timer With {.Interval = 100}
        Private ReadOnly Known As New HashSet(Of Form)
        Private ReadOnly Answered As New HashSet(Of Form)
        Public ReadOnly Titles As New List(Of String)

        Public Sub New(act As Action(Of Form))
            For Each f As Form In Application.OpenForms
                If f.Visible Then Known.Add(f)
            Next
            AddHandler Timer.Tick, Sub()
                                       ' A dialog shown again (file dialogs keep their window) is answered again.
                                       Answered.RemoveWhere(Function(f) Not f.Visible)
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If Known.Contains(f) OrElse Answered.Contains(f) OrElse Not f.Visible Then Continue For
                                           Answered.Add(f)
                                           Titles.Add(f.Text)
                                           f.BeginInvoke(New Action(Sub() act(f)))
                                       Next
                                   End Sub
            Timer.Start()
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
        End Sub

    End Class

End Namespace

' Stand-in for MdiTabControl.TabControl / TabPage, which no registry serves. Only the members its
' callers use: TabPages.Add(form) hosts the form (no border, filling the page) on a new tab named after the form;
' the look-and-feel properties are kept and the tab strip is a plain WinForms TabControl.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace MdiTabControl

    Public Class TabPage
        Inherits System.Windows.Forms.TabPage

        Public ReadOnly Property Form As Form

        Public Sub New(hosted As Form)
            Form = hosted
            Name = hosted.Name
            Text = hosted.Text
            hosted.FormBorderStyle = FormBorderStyle.None
            hosted.TopLevel = False
            Controls.Add(hosted)
        End Sub

        ' The form fills the page; it is sized by hand rather than docked, since a docked
        ' non-top-level form that gets no room loops in Mono's window manager.
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If ClientSize.Width > 0 AndAlso ClientSize.Height > 0 Then Form.Bounds = ClientRectangle
        End Sub
    End Class

    Public Class TabPageCollection
        Implements IEnumerable

        Private ReadOnly _owner As System.Windows.Forms.TabControl

        Friend Sub New(owner As System.Windows.Forms.TabControl)
            _owner = owner
        End Sub

        Public Function Add(hosted As Form) As TabPage
            Dim page As New TabPage(hosted)
            _owner.TabPages.Add(page)
            Return page
        End Function

        Public Sub Clear()
            _owner.TabPages.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.TabPages.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As TabPage
            Get
                Return CType(_owner.TabPages(index), TabPage)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _owner.TabPages.GetEnumerator()
        End Function
    End Class

    Public Class TabControl
        Inherits UserControl

        Public Enum TabAlignment
            Top
            Bottom
        End Enum

        Public Enum Weight
            None
            Several
            Extra
        End Enum

        Public Enum FlowDirection
            LeftToRight
            RightToLeft
            Right
        End Enum

        Private ReadOnly _tabs As New System.Windows.Forms.TabControl With {.Dock = DockStyle.Fill}

        Public ReadOnly Property TabPages As TabPageCollection

        Public Sub New()
            TabPages = New TabPageCollection(_tabs)
            Controls.Add(_tabs)
        End Sub

        Public Property Alignment As TabAlignment
        Public Property BackHighColor As Color
        Public Property BackLowColor As Color
        Public Property BorderColor As Color
        Public Property BorderColorDisabled As Color
        Public Property ForeColorDisabled As Color
        Public Property KeyCloseEnabled As Boolean
        Public Property KeyTabEnabled As Boolean
        Public Property MenuRenderer As ToolStripRenderer
        Public Property SmoothingMode As SmoothingMode
        Public Property TabBackHighColor As Color
        Public Property TabBackHighColorDisabled As Color
        Public Property TabBackLowColor As Color
        Public Property TabBackLowColorDisabled As Color
        Public Property TabBorderEnhanceWeight As Weight
        Public Property TabCloseButtonImage As Image
        Public Property TabCloseButtonImageDisabled As Image
        Public Property TabCloseButtonImageHot As Image
        Public Property TabCloseButtonVisible As Boolean
        Public Property TabMinimumWidth As Integer
        Public Property TabsDirection As FlowDirection
        Public Property TabTop As Integer
        Public Property TabOffset As Integer
        Public Property TabHeight As Integer
        Public Property TopSeparator As Boolean
    End Class

End Namespace

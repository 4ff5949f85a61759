' A Windows Forms user control that displays one cart slot. Its text properties read and write
' label texts directly, its color properties set label fore colors and the play button's back
' color, and two boolean properties show or hide indicators. The play button's click is re-raised
' as ButtonPlaySlot_Click. Mouse-down on the control, its labels or its panel all funnel into the
' single CartMouseDown event, passing the original sender.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Lybra.Forms.Controls
Imports grpfrmRDJ

Public Partial Class CartPlayer
	Inherits System.Windows.Forms.UserControl
	''' <summary>
	''' Backs IsSelected, which returns this flag rather than reading lbSelected.Visible back.
	''' </summary>
	Dim IsSelectedNow As Boolean
	''' <summary>
	''' Records the last value assigned through CartNumberColor.
	''' </summary>
	Dim OriginalColor As Color
	''' <summary>
	''' Backs SweeperCheck, which keeps icSweeper's visibility in step with it.
	''' </summary>
	Dim WithSweeper As Boolean
	''' <summary>
	''' Turns the sweeper flag off, then builds the designer controls only when the entry assembly's
	''' name passes the check. Otherwise the labels and button are never created, and every property
	''' below relies on them.
	''' </summary>
	Public Sub New()
		' The Me.InitializeComponent call is required for Windows Forms designer support.
		WithSweeper = False
		If Reflection.Assembly.GetEntryAssembly.GetName().Name = "SharpDevelop" Or Reflection.Assembly.GetEntryAssembly.GetName().Name = "DorneLio" Then 'this will enable this dll to be used only from your application
			Me.InitializeComponent()
		Else
			MsgBox("You are not authorized to use grpfrm.dll component!") 'and this message will be shown and nothing will happen if anyone else try to use this component
		End If
	End Sub
	
	''' <summary>
	''' The text properties store nothing in the control; each one reads or writes its label's Text,
	''' so any formatting of times is up to the caller.
	''' </summary>
	Public Property Artist As String
		Get
			Return lbArtist.Text
		End Get
		Set
			lbArtist.Text = Value
		End Set
	End Property
	
	''' <summary>
	''' Setting True shows lbSelected and setting False hides it.
	''' </summary>
	Public Property IsSelected As Boolean
		Get
			Return IsSelectedNow
		End Get
		Set(value As Boolean)
			IsSelectedNow = value
			If value Then
				lbSelected.Visible = True
			Else
				lbSelected.Visible = False
			End If
		End Set
	End Property
	
	Public Property Title As String
		Get
			Return lbTitle.Text
		End Get
		Set
			lbTitle.Text = Value
		End Set
	End Property
	
	Public Property Intro As String
		Get
			Return lbIntroTime.Text
		End Get
		Set
			lbIntroTime.Text = Value
		End Set
	End Property
	
	Public Property Duration As String
		Get
			Return LbDurationTime.Text
		End Get
		Set
			LbDurationTime.Text = Value
		End Set
	End Property
	
	Public Property ETA As String
		Get
			Return lbEtaTime.Text
		End Get
		Set
			lbEtaTime.Text = Value
		End Set
	End Property
	
	Public Property CartNumber As String
		Get
			Return lbCartNumber.Text
		End Get
		Set
			lbCartNumber.Text = Value
		End Set
	End Property
	
	''' <summary>
	''' Like IsSelected, the setter stores the flag and then shows or hides icSweeper to match.
	''' </summary>
	Public Property SweeperCheck As Boolean
		Get
			Return WithSweeper
		End Get
		Set(value As Boolean)
			WithSweeper = value
			If WithSweeper = True Then
				icSweeper.Visible = True
			Else
				icSweeper.Visible = False
			End If
			
		End Set
	End Property
	
	''' <summary>
	''' Maps onto the button's BackColor1 rather than its standard BackColor.
	''' </summary>
	Public Property ButtonPlayBackColor As Color
		Get
			Return butPlaySlot.BackColor1
		End Get
		Set
			butPlaySlot.BackColor1 = Value
		End Set
	End Property
	
	Public Property IntroColor As Color
		Get
			Return lbIntroTime.ForeColor
		End Get
		Set
			lbIntroTime.ForeColor = Value
		End Set
	End Property
	Public Property DurationColor As Color
		Get
			Return LbDurationTime.ForeColor
		End Get
		Set
			LbDurationTime.ForeColor = Value
		End Set
	End Property
	Public Property EtaColor As Color
		Get
			Return lbEtaTime.ForeColor
		End Get
		Set
			lbEtaTime.ForeColor = Value
		End Set
	End Property
	Public Property ArtistColor As Color
		Get
			Return lbArtist.ForeColor
		End Get
		Set
			lbArtist.ForeColor = Value
		End Set
	End Property
	Public Property TitleColor As Color
		Get
			Return lbTitle.ForeColor
		End Get
		Set
			lbTitle.ForeColor = Value
		End Set
	End Property
	''' <summary>
	''' Besides recoloring the label, this copies the value into OriginalColor.
	''' </summary>
	Public Property CartNumberColor As Color
		Get
			Return lbCartNumber.ForeColor
		End Get
		Set
			lbCartNumber.ForeColor = Value
			OriginalColor = Value
		End Set
	End Property
	
	Public Event ButtonPlaySlot_Click(ByVal sender As Object, ByVal e As System.EventArgs)
	Public Event CartMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
	
	
	''' <summary>
	''' Forwards the button's own sender, not Me, to listeners.
	''' </summary>
	Sub ButPlaySlotClick(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent ButtonPlaySlot_Click(sender, e)
	End Sub
	
	Sub LbCartNumberMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	''' <summary>
	''' Only this handler is bound here with Handles. The sender is the control itself.
	''' </summary>
	Sub CartPlayerMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	''' <summary>
	''' In these child handlers the sender is the pressed label, so one CartMouseDown subscriber can
	''' tell which part was hit. Each fires only once it is attached to its control's MouseDown.
	''' </summary>
	Sub LbArtistMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbTitleMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbIntroMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbDurationMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbIntroTimeMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbEtaMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	''' <summary>
	''' Presses on the panel join the same CartMouseDown path as the labels.
	''' </summary>
	Sub GradientPanel1MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbDurationTimeMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
	Sub LbEtaTimeMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		RaiseEvent CartMouseDown(sender, e)
	End Sub
	
End Class

Imports System.Windows.Forms

Partial Class FormCatSelect
	Inherits System.Windows.Forms.Form
	
	'Form initializes components
	Private components As System.ComponentModel.IContainer
	
	'Used by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Protected Overrides Sub Dispose(disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormCatSelect))
		Me.grFilters = New System.Windows.Forms.GroupBox()
		Me.nmItems = New System.Windows.Forms.NumericUpDown()
		Me.lbItems = New System.Windows.Forms.Label()
		Me.cbSelType = New System.Windows.Forms.ComboBox()
		Me.lbSelMode = New System.Windows.Forms.Label()
		Me.cbGenre = New System.Windows.Forms.ComboBox()
		Me.lbGenre = New System.Windows.Forms.Label()
		Me.cbSubcategory = New System.Windows.Forms.ComboBox()
		Me.lbSubcategory = New System.Windows.Forms.Label()
		Me.cbCategory = New System.Windows.Forms.ComboBox()
		Me.lbCategory = New System.Windows.Forms.Label()
		Me.bAddCatTrack = New System.Windows.Forms.Button()
		Me.ckRepeat = New System.Windows.Forms.CheckBox()
		Me.grFilters.SuspendLayout()
		CType(Me.nmItems, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		' 
		' grFilters
		' 
		Me.grFilters.Anchor = (CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles))
		Me.grFilters.Controls.Add(Me.ckRepeat)
		Me.grFilters.Controls.Add(Me.nmItems)
		Me.grFilters.Controls.Add(Me.lbItems)
		Me.grFilters.Controls.Add(Me.cbSelType)
		Me.grFilters.Controls.Add(Me.lbSelMode)
		Me.grFilters.Controls.Add(Me.cbGenre)
		Me.grFilters.Controls.Add(Me.lbGenre)
		Me.grFilters.Controls.Add(Me.cbSubcategory)
		Me.grFilters.Controls.Add(Me.lbSubcategory)
		Me.grFilters.Controls.Add(Me.cbCategory)
		Me.grFilters.Controls.Add(Me.lbCategory)
		Me.grFilters.Location = New System.Drawing.Point(12, 12)
		Me.grFilters.Name = "grFilters"
		Me.grFilters.Size = New System.Drawing.Size(419, 150)
		Me.grFilters.TabIndex = 20
		Me.grFilters.TabStop = False
		Me.grFilters.Text = "Track From Category or Genre"
		' 
		' nmItems
		' 
		Me.nmItems.Location = New System.Drawing.Point(315, 119)
		Me.nmItems.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
		Me.nmItems.Name = "nmItems"
		Me.nmItems.Size = New System.Drawing.Size(98, 20)
		Me.nmItems.TabIndex = 52
		Me.nmItems.Value = New Decimal(New Integer() {1, 0, 0, 0})
		' 
		' lbItems
		' 
		Me.lbItems.Location = New System.Drawing.Point(212, 116)
		Me.lbItems.Name = "lbItems"
		Me.lbItems.Size = New System.Drawing.Size(96, 23)
		Me.lbItems.TabIndex = 51
		Me.lbItems.Text = "Items:"
		Me.lbItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' cbSelType
		' 
		Me.cbSelType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbSelType.FormattingEnabled = True
		Me.cbSelType.Items.AddRange(New Object() {"Least Recently Played", "Most Recently Played", "Least Times Played", "Most Times Played", "Priority", "Random"})
		Me.cbSelType.Location = New System.Drawing.Point(212, 92)
		Me.cbSelType.Name = "cbSelType"
		Me.cbSelType.Size = New System.Drawing.Size(200, 21)
		Me.cbSelType.TabIndex = 50
		' 
		' lbSelMode
		' 
		Me.lbSelMode.Location = New System.Drawing.Point(212, 66)
		Me.lbSelMode.Name = "lbSelMode"
		Me.lbSelMode.Size = New System.Drawing.Size(200, 23)
		Me.lbSelMode.TabIndex = 49
		Me.lbSelMode.Text = "Selection Mode:"
		Me.lbSelMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' cbGenre
		' 
		Me.cbGenre.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbGenre.FormattingEnabled = True
		Me.cbGenre.Location = New System.Drawing.Point(6, 92)
		Me.cbGenre.Name = "cbGenre"
		Me.cbGenre.Size = New System.Drawing.Size(200, 21)
		Me.cbGenre.TabIndex = 48
		' 
		' lbGenre
		' 
		Me.lbGenre.Location = New System.Drawing.Point(6, 66)
		Me.lbGenre.Name = "lbGenre"
		Me.lbGenre.Size = New System.Drawing.Size(200, 23)
		Me.lbGenre.TabIndex = 47
		Me.lbGenre.Text = "Genre:"
		Me.lbGenre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' cbSubcategory
		' 
		Me.cbSubcategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbSubcategory.FormattingEnabled = True
		Me.cbSubcategory.Location = New System.Drawing.Point(212, 42)
		Me.cbSubcategory.Name = "cbSubcategory"
		Me.cbSubcategory.Size = New System.Drawing.Size(200, 21)
		Me.cbSubcategory.TabIndex = 42
		' 
		' lbSubcategory
		' 
		Me.lbSubcategory.Location = New System.Drawing.Point(212, 16)
		Me.lbSubcategory.Name = "lbSubcategory"
		Me.lbSubcategory.Size = New System.Drawing.Size(200, 23)
		Me.lbSubcategory.TabIndex = 41
		Me.lbSubcategory.Text = "Subcategory:"
		Me.lbSubcategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' cbCategory
		' 
		Me.cbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbCategory.FormattingEnabled = True
		Me.cbCategory.Location = New System.Drawing.Point(6, 42)
		Me.cbCategory.Name = "cbCategory"
		Me.cbCategory.Size = New System.Drawing.Size(200, 21)
		Me.cbCategory.TabIndex = 40
		' 
		' lbCategory
		' 
		Me.lbCategory.Location = New System.Drawing.Point(6, 16)
		Me.lbCategory.Name = "lbCategory"
		Me.lbCategory.Size = New System.Drawing.Size(200, 23)
		Me.lbCategory.TabIndex = 39
		Me.lbCategory.Text = "Category:"
		Me.lbCategory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		' bAddCatTrack
		' 
		Me.bAddCatTrack.Anchor = (CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles))
		Me.bAddCatTrack.Location = New System.Drawing.Point(331, 170)
		Me.bAddCatTrack.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
		Me.bAddCatTrack.Name = "bAddCatTrack"
		Me.bAddCatTrack.Size = New System.Drawing.Size(100, 25)
		Me.bAddCatTrack.TabIndex = 43
		Me.bAddCatTrack.Text = "Add Track"
		Me.bAddCatTrack.UseVisualStyleBackColor = True
		' 
		' ckRepeat
		' 
		Me.ckRepeat.AutoSize = True
		Me.ckRepeat.Location = New System.Drawing.Point(6, 120)
		Me.ckRepeat.Name = "ckRepeat"
		Me.ckRepeat.Size = New System.Drawing.Size(91, 17)
		Me.ckRepeat.TabIndex = 53
		Me.ckRepeat.Text = "Repeat Rules"
		Me.ckRepeat.UseVisualStyleBackColor = True
		' 
		' FormCatSelect
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(444, 204)
		Me.Controls.Add(Me.grFilters)
		Me.Controls.Add(Me.bAddCatTrack)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = DirectCast(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.Name = "FormCatSelect"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Event Actions"
		Me.TopMost = True
		Me.grFilters.ResumeLayout(False)
		Me.grFilters.PerformLayout()
		CType(Me.nmItems, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	
	Private WithEvents bAddCatTrack As System.Windows.Forms.Button
	Private lbCategory As Label
	Private WithEvents cbCategory As ComboBox
	Private lbSubcategory As Label
	Private WithEvents cbSubcategory As ComboBox
	Private lbGenre As Label
	Private WithEvents cbGenre As ComboBox
	Private lbSelMode As Label
	Private WithEvents cbSelType As ComboBox
	Private grFilters As GroupBox
	Private WithEvents lbItems As Label
	Friend WithEvents nmItems As NumericUpDown
	Friend WithEvents ckRepeat As CheckBox
	
End Class

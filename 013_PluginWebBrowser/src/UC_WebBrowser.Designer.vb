<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC_WebBrowser
    Inherits System.Windows.Forms.UserControl

    'UserControl
    'reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UC_WebBrowser))
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.butRefresh = New System.Windows.Forms.Button()
        Me.butGo = New System.Windows.Forms.Button()
        Me.butHome = New System.Windows.Forms.Button()
        Me.cbURL = New System.Windows.Forms.ComboBox()
        Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
        Me.panel1.SuspendLayout()
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(39, Byte), Integer))
        Me.panel1.Controls.Add(Me.butRefresh)
        Me.panel1.Controls.Add(Me.butGo)
        Me.panel1.Controls.Add(Me.butHome)
        Me.panel1.Controls.Add(Me.cbURL)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel1.Location = New System.Drawing.Point(0, 0)
        Me.panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(500, 33)
        Me.panel1.TabIndex = 0
        '
        'butRefresh
        '
        Me.butRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butRefresh.AutoEllipsis = True
        Me.butRefresh.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.butRefresh.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.butRefresh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.butRefresh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.butRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRefresh.ForeColor = System.Drawing.Color.White
        Me.butRefresh.Image = CType(resources.GetObject("butRefresh.Image"), System.Drawing.Image)
        Me.butRefresh.Location = New System.Drawing.Point(446, 5)
        Me.butRefresh.Margin = New System.Windows.Forms.Padding(1)
        Me.butRefresh.Name = "butRefresh"
        Me.butRefresh.Size = New System.Drawing.Size(51, 24)
        Me.butRefresh.TabIndex = 5
        Me.butRefresh.UseMnemonic = False
        Me.butRefresh.UseVisualStyleBackColor = False
        '
        'butGo
        '
        Me.butGo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.butGo.AutoEllipsis = True
        Me.butGo.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.butGo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.butGo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.butGo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.butGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butGo.ForeColor = System.Drawing.Color.White
        Me.butGo.Image = CType(resources.GetObject("butGo.Image"), System.Drawing.Image)
        Me.butGo.Location = New System.Drawing.Point(393, 5)
        Me.butGo.Margin = New System.Windows.Forms.Padding(1)
        Me.butGo.Name = "butGo"
        Me.butGo.Size = New System.Drawing.Size(51, 24)
        Me.butGo.TabIndex = 4
        Me.butGo.UseMnemonic = False
        Me.butGo.UseVisualStyleBackColor = False
        '
        'butHome
        '
        Me.butHome.AutoEllipsis = True
        Me.butHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.butHome.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.butHome.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Gray
        Me.butHome.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DimGray
        Me.butHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHome.ForeColor = System.Drawing.Color.White
        Me.butHome.Image = CType(resources.GetObject("butHome.Image"), System.Drawing.Image)
        Me.butHome.Location = New System.Drawing.Point(3, 5)
        Me.butHome.Margin = New System.Windows.Forms.Padding(1)
        Me.butHome.Name = "butHome"
        Me.butHome.Size = New System.Drawing.Size(51, 24)
        Me.butHome.TabIndex = 3
        Me.butHome.UseMnemonic = False
        Me.butHome.UseVisualStyleBackColor = False
        '
        'cbURL
        '
        Me.cbURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbURL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbURL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cbURL.BackColor = System.Drawing.Color.Black
        Me.cbURL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cbURL.ForeColor = System.Drawing.Color.White
        Me.cbURL.Location = New System.Drawing.Point(58, 5)
        Me.cbURL.Name = "cbURL"
        Me.cbURL.Size = New System.Drawing.Size(331, 24)
        Me.cbURL.TabIndex = 2
        '
        'WebView21
        '
        Me.WebView21.CreationProperties = Nothing
        Me.WebView21.DefaultBackgroundColor = System.Drawing.Color.White
        Me.WebView21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebView21.Location = New System.Drawing.Point(0, 33)
        Me.WebView21.Name = "WebView21"
        Me.WebView21.Size = New System.Drawing.Size(500, 317)
        Me.WebView21.TabIndex = 1
        Me.WebView21.ZoomFactor = 1.0R
        '
        'UC_WebBrowser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.WebView21)
        Me.Controls.Add(Me.panel1)
        Me.Name = "UC_WebBrowser"
        Me.Size = New System.Drawing.Size(500, 350)
        Me.panel1.ResumeLayout(False)
        CType(Me.WebView21, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents butHome As Button
    Private WithEvents butRefresh As Button
    Private WithEvents cbURL As ComboBox
    Private WithEvents butGo As Button
    Private panel1 As Panel
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpenProjectDialog

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OpenProjectDialog))
        Me.lstProjects = New System.Windows.Forms.ListBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtResponsibleSales = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtQuoteNumber = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtProjectName = New System.Windows.Forms.TextBox
        Me.btnOpenProject = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lstProjects
        '
        Me.lstProjects.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lstProjects.FormattingEnabled = True
        Me.lstProjects.ItemHeight = 16
        Me.lstProjects.Location = New System.Drawing.Point(13, 13)
        Me.lstProjects.Name = "lstProjects"
        Me.lstProjects.Size = New System.Drawing.Size(673, 324)
        Me.lstProjects.TabIndex = 0
        AddHandler Me.lstProjects.SelectedIndexChanged, New System.EventHandler(AddressOf Me.lstProjects_SelectedIndexChanged)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label47.Location = New System.Drawing.Point(14, 442)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(157, 16)
        Me.Label47.TabIndex = 45
        Me.Label47.Tag = "60"
        Me.Label47.Text = "Responsible sales person"
        '
        'txtResponsibleSales
        '
        Me.txtResponsibleSales.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.txtResponsibleSales.Location = New System.Drawing.Point(310, 441)
        Me.txtResponsibleSales.Name = "txtResponsibleSales"
        Me.txtResponsibleSales.ReadOnly = True
        Me.txtResponsibleSales.Size = New System.Drawing.Size(106, 20)
        Me.txtResponsibleSales.TabIndex = 44
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label46.Location = New System.Drawing.Point(14, 416)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 16)
        Me.Label46.TabIndex = 43
        Me.Label46.Tag = "16"
        Me.Label46.Text = "Date"
        '
        'txtDate
        '
        Me.txtDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.txtDate.Location = New System.Drawing.Point(310, 415)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ReadOnly = True
        Me.txtDate.Size = New System.Drawing.Size(106, 20)
        Me.txtDate.TabIndex = 42
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label45.Location = New System.Drawing.Point(14, 390)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(67, 16)
        Me.Label45.TabIndex = 41
        Me.Label45.Tag = "59"
        Me.Label45.Text = "Quote No."
        '
        'txtQuoteNumber
        '
        Me.txtQuoteNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.txtQuoteNumber.Location = New System.Drawing.Point(310, 389)
        Me.txtQuoteNumber.MaxLength = 255
        Me.txtQuoteNumber.Name = "txtQuoteNumber"
        Me.txtQuoteNumber.ReadOnly = True
        Me.txtQuoteNumber.Size = New System.Drawing.Size(376, 20)
        Me.txtQuoteNumber.TabIndex = 40
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label44.Location = New System.Drawing.Point(14, 364)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(87, 16)
        Me.Label44.TabIndex = 39
        Me.Label44.Tag = "58"
        Me.Label44.Text = "Project Name"
        '
        'txtProjectName
        '
        Me.txtProjectName.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.txtProjectName.Location = New System.Drawing.Point(310, 363)
        Me.txtProjectName.MaxLength = 255
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.ReadOnly = True
        Me.txtProjectName.Size = New System.Drawing.Size(376, 20)
        Me.txtProjectName.TabIndex = 38
        '
        'btnOpenProject
        '
        Me.btnOpenProject.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnOpenProject.Location = New System.Drawing.Point(523, 461)
        Me.btnOpenProject.Name = "btnOpenProject"
        Me.btnOpenProject.Size = New System.Drawing.Size(166, 23)
        Me.btnOpenProject.TabIndex = 46
        Me.btnOpenProject.Tag = "42"
        Me.btnOpenProject.Text = "Open Project"
        Me.btnOpenProject.UseVisualStyleBackColor = True
        AddHandler Me.btnOpenProject.Click, New System.EventHandler(AddressOf Me.btnOpenProject_Click)
        '
        'OpenProjectDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(698, 496)
        Me.Controls.Add(Me.btnOpenProject)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.txtResponsibleSales)
        Me.Controls.Add(Me.Label46)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.txtQuoteNumber)
        Me.Controls.Add(Me.Label44)
        Me.Controls.Add(Me.txtProjectName)
        Me.Controls.Add(Me.lstProjects)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "OpenProjectDialog"
        Me.Tag = "42"
        Me.Text = "Open Project"
        AddHandler Me.Load, New System.EventHandler(AddressOf Me.OpenProjectDialog_Load)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstProjects As System.Windows.Forms.ListBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtResponsibleSales As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtQuoteNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents btnOpenProject As System.Windows.Forms.Button
End Class

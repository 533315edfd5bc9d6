<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainUserControl))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintProject = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintDamper = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.lblQuoteNumber = New System.Windows.Forms.Label()
        Me.txtQuoteNumber = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.lblResponsibleSales = New System.Windows.Forms.Label()
        Me.txtResponsibleSales = New System.Windows.Forms.TextBox()
        Me.lblDamper = New System.Windows.Forms.Label()
        Me.lstDampers = New System.Windows.Forms.ListBox()
        Me.lblAirFlow = New System.Windows.Forms.Label()
        Me.tbAirFlow = New System.Windows.Forms.TextBox()
        Me.cmbAirFlow = New System.Windows.Forms.ComboBox()
        Me.lblDiscount = New System.Windows.Forms.Label()
        Me.tbDiscount = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.grdProject = New System.Windows.Forms.DataGridView()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.mnuMain.SuspendLayout()
        CType(Me.grdProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuPassword})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(940, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.mnuDelete, Me.mnuPrintProject, Me.mnuPrintDamper, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "File"
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.Text = "New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "Open"
        '
        'mnuSave
        '
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Text = "Save"
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Text = "Save as"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Delete"
        '
        'mnuPrintProject
        '
        Me.mnuPrintProject.Name = "mnuPrintProject"
        Me.mnuPrintProject.Text = "Print project"
        '
        'mnuPrintDamper
        '
        Me.mnuPrintDamper.Name = "mnuPrintDamper"
        Me.mnuPrintDamper.Text = "Print damper"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'mnuPassword
        '
        Me.mnuPassword.Name = "mnuPassword"
        Me.mnuPassword.Text = "Password"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.Location = New System.Drawing.Point(12, 40)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Tag = "58"
        Me.lblProjectName.Text = "Project Name"
        '
        'txtProjectName
        '
        Me.txtProjectName.Location = New System.Drawing.Point(180, 37)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(300, 20)
        Me.txtProjectName.TabIndex = 1
        '
        'lblQuoteNumber
        '
        Me.lblQuoteNumber.AutoSize = True
        Me.lblQuoteNumber.Location = New System.Drawing.Point(12, 66)
        Me.lblQuoteNumber.Name = "lblQuoteNumber"
        Me.lblQuoteNumber.Tag = "59"
        Me.lblQuoteNumber.Text = "Quote No."
        '
        'txtQuoteNumber
        '
        Me.txtQuoteNumber.Location = New System.Drawing.Point(180, 63)
        Me.txtQuoteNumber.Name = "txtQuoteNumber"
        Me.txtQuoteNumber.Size = New System.Drawing.Size(300, 20)
        Me.txtQuoteNumber.TabIndex = 2
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(12, 92)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Tag = "16"
        Me.lblDate.Text = "Date"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(180, 89)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(120, 20)
        Me.txtDate.TabIndex = 3
        '
        'lblResponsibleSales
        '
        Me.lblResponsibleSales.AutoSize = True
        Me.lblResponsibleSales.Location = New System.Drawing.Point(12, 118)
        Me.lblResponsibleSales.Name = "lblResponsibleSales"
        Me.lblResponsibleSales.Tag = "60"
        Me.lblResponsibleSales.Text = "Responsible sales person"
        '
        'txtResponsibleSales
        '
        Me.txtResponsibleSales.Location = New System.Drawing.Point(180, 115)
        Me.txtResponsibleSales.Name = "txtResponsibleSales"
        Me.txtResponsibleSales.Size = New System.Drawing.Size(120, 20)
        Me.txtResponsibleSales.TabIndex = 4
        '
        'lblDamper
        '
        Me.lblDamper.AutoSize = True
        Me.lblDamper.Location = New System.Drawing.Point(12, 150)
        Me.lblDamper.Name = "lblDamper"
        Me.lblDamper.Tag = "62"
        Me.lblDamper.Text = "Fire damper"
        '
        'lstDampers
        '
        Me.lstDampers.Location = New System.Drawing.Point(12, 170)
        Me.lstDampers.Name = "lstDampers"
        Me.lstDampers.Size = New System.Drawing.Size(288, 134)
        Me.lstDampers.TabIndex = 5
        '
        'lblAirFlow
        '
        Me.lblAirFlow.AutoSize = True
        Me.lblAirFlow.Location = New System.Drawing.Point(320, 173)
        Me.lblAirFlow.Name = "lblAirFlow"
        Me.lblAirFlow.Tag = "63"
        Me.lblAirFlow.Text = "Air flow"
        '
        'tbAirFlow
        '
        Me.tbAirFlow.Location = New System.Drawing.Point(420, 170)
        Me.tbAirFlow.Name = "tbAirFlow"
        Me.tbAirFlow.Size = New System.Drawing.Size(80, 20)
        Me.tbAirFlow.TabIndex = 6
        Me.tbAirFlow.Text = "0"
        '
        'cmbAirFlow
        '
        Me.cmbAirFlow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAirFlow.Items.AddRange(New Object() {"m³/s", "m³/h", "l/s"})
        Me.cmbAirFlow.Location = New System.Drawing.Point(506, 170)
        Me.cmbAirFlow.Name = "cmbAirFlow"
        Me.cmbAirFlow.Size = New System.Drawing.Size(70, 21)
        Me.cmbAirFlow.TabIndex = 7
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = True
        Me.lblDiscount.Location = New System.Drawing.Point(320, 203)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Tag = "64"
        Me.lblDiscount.Text = "Discount (%)"
        '
        'tbDiscount
        '
        Me.tbDiscount.Location = New System.Drawing.Point(420, 200)
        Me.tbDiscount.Name = "tbDiscount"
        Me.tbDiscount.ReadOnly = True
        Me.tbDiscount.Size = New System.Drawing.Size(80, 20)
        Me.tbDiscount.TabIndex = 8
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(420, 230)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(156, 25)
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Tag = "65"
        Me.btnAdd.Text = "Add to project"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'grdProject
        '
        Me.grdProject.AllowUserToAddRows = False
        Me.grdProject.Location = New System.Drawing.Point(12, 320)
        Me.grdProject.Name = "grdProject"
        Me.grdProject.ReadOnly = True
        Me.grdProject.Size = New System.Drawing.Size(916, 337)
        Me.grdProject.TabIndex = 10
        '
        'picLogo
        '
        Me.picLogo.Image = CType(resources.GetObject("picLogo.Image"), System.Drawing.Image)
        Me.picLogo.Location = New System.Drawing.Point(640, 37)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(288, 100)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLogo.TabStop = False
        '
        'MainUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.grdProject)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.tbDiscount)
        Me.Controls.Add(Me.lblDiscount)
        Me.Controls.Add(Me.cmbAirFlow)
        Me.Controls.Add(Me.tbAirFlow)
        Me.Controls.Add(Me.lblAirFlow)
        Me.Controls.Add(Me.lstDampers)
        Me.Controls.Add(Me.lblDamper)
        Me.Controls.Add(Me.txtResponsibleSales)
        Me.Controls.Add(Me.lblResponsibleSales)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.txtQuoteNumber)
        Me.Controls.Add(Me.lblQuoteNumber)
        Me.Controls.Add(Me.txtProjectName)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.mnuMain)
        Me.Name = "MainUserControl"
        Me.Size = New System.Drawing.Size(940, 669)
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        CType(Me.grdProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintDamper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents lblQuoteNumber As System.Windows.Forms.Label
    Friend WithEvents txtQuoteNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.TextBox
    Friend WithEvents lblResponsibleSales As System.Windows.Forms.Label
    Friend WithEvents txtResponsibleSales As System.Windows.Forms.TextBox
    Friend WithEvents lblDamper As System.Windows.Forms.Label
    Friend WithEvents lstDampers As System.Windows.Forms.ListBox
    Friend WithEvents lblAirFlow As System.Windows.Forms.Label
    Friend WithEvents tbAirFlow As System.Windows.Forms.TextBox
    Friend WithEvents cmbAirFlow As System.Windows.Forms.ComboBox
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents tbDiscount As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents grdProject As System.Windows.Forms.DataGridView
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
End Class

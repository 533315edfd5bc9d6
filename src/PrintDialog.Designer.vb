<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintDialog
    Inherits LanguageHandlingForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintDialog))
        Me.gbProjInfo = New System.Windows.Forms.GroupBox()
        Me.txtProjName = New System.Windows.Forms.TextBox()
        Me.txtSalesRep = New System.Windows.Forms.TextBox()
        Me.txtDate = New System.Windows.Forms.TextBox()
        Me.txtQuoteNo = New System.Windows.Forms.TextBox()
        Me.lblSalesRep = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblQuoteNo = New System.Windows.Forms.Label()
        Me.lblProjName = New System.Windows.Forms.Label()
        Me.gbCustInfo = New System.Windows.Forms.GroupBox()
        Me.txtCustName = New System.Windows.Forms.TextBox()
        Me.txtCustEmail = New System.Windows.Forms.TextBox()
        Me.txtCustPhone = New System.Windows.Forms.TextBox()
        Me.lblCustEmail = New System.Windows.Forms.Label()
        Me.lblCustPhone = New System.Windows.Forms.Label()
        Me.lblCustName = New System.Windows.Forms.Label()
        Me.gbMyComp = New System.Windows.Forms.GroupBox()
        Me.txtMyComp = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.lblCity = New System.Windows.Forms.Label()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblMyComp = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.gbProjInfo.SuspendLayout()
        Me.gbCustInfo.SuspendLayout()
        Me.gbMyComp.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbProjInfo
        '
        Me.gbProjInfo.Controls.Add(Me.txtProjName)
        Me.gbProjInfo.Controls.Add(Me.txtSalesRep)
        Me.gbProjInfo.Controls.Add(Me.txtDate)
        Me.gbProjInfo.Controls.Add(Me.txtQuoteNo)
        Me.gbProjInfo.Controls.Add(Me.lblSalesRep)
        Me.gbProjInfo.Controls.Add(Me.lblDate)
        Me.gbProjInfo.Controls.Add(Me.lblQuoteNo)
        Me.gbProjInfo.Controls.Add(Me.lblProjName)
        Me.gbProjInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbProjInfo.Location = New System.Drawing.Point(14, 18)
        Me.gbProjInfo.Name = "gbProjInfo"
        Me.gbProjInfo.Size = New System.Drawing.Size(542, 136)
        Me.gbProjInfo.TabIndex = 0
        Me.gbProjInfo.TabStop = False
        Me.gbProjInfo.Tag = "57"
        Me.gbProjInfo.Text = "Project information"
        '
        'txtProjName
        '
        Me.txtProjName.Location = New System.Drawing.Point(264, 28)
        Me.txtProjName.MaxLength = 128
        Me.txtProjName.Name = "txtProjName"
        Me.txtProjName.Size = New System.Drawing.Size(272, 22)
        Me.txtProjName.TabIndex = 1
        '
        'txtSalesRep
        '
        Me.txtSalesRep.Location = New System.Drawing.Point(264, 106)
        Me.txtSalesRep.MaxLength = 128
        Me.txtSalesRep.Name = "txtSalesRep"
        Me.txtSalesRep.Size = New System.Drawing.Size(272, 22)
        Me.txtSalesRep.TabIndex = 4
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(264, 80)
        Me.txtDate.MaxLength = 128
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(272, 22)
        Me.txtDate.TabIndex = 3
        '
        'txtQuoteNo
        '
        Me.txtQuoteNo.Location = New System.Drawing.Point(264, 54)
        Me.txtQuoteNo.MaxLength = 128
        Me.txtQuoteNo.Name = "txtQuoteNo"
        Me.txtQuoteNo.Size = New System.Drawing.Size(272, 22)
        Me.txtQuoteNo.TabIndex = 2
        '
        'lblSalesRep
        '
        Me.lblSalesRep.AutoSize = True
        Me.lblSalesRep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalesRep.Location = New System.Drawing.Point(6, 109)
        Me.lblSalesRep.Name = "lblSalesRep"
        Me.lblSalesRep.Size = New System.Drawing.Size(157, 16)
        Me.lblSalesRep.TabIndex = 3
        Me.lblSalesRep.Tag = "60"
        Me.lblSalesRep.Text = "Responsible sales person"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(6, 83)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(35, 16)
        Me.lblDate.TabIndex = 2
        Me.lblDate.Tag = "16"
        Me.lblDate.Text = "Date"
        '
        'lblQuoteNo
        '
        Me.lblQuoteNo.AutoSize = True
        Me.lblQuoteNo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuoteNo.Location = New System.Drawing.Point(6, 57)
        Me.lblQuoteNo.Name = "lblQuoteNo"
        Me.lblQuoteNo.Size = New System.Drawing.Size(67, 16)
        Me.lblQuoteNo.TabIndex = 1
        Me.lblQuoteNo.Tag = "59"
        Me.lblQuoteNo.Text = "Quote No."
        '
        'lblProjName
        '
        Me.lblProjName.AutoSize = True
        Me.lblProjName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjName.Location = New System.Drawing.Point(6, 31)
        Me.lblProjName.Name = "lblProjName"
        Me.lblProjName.Size = New System.Drawing.Size(87, 16)
        Me.lblProjName.TabIndex = 0
        Me.lblProjName.Tag = "58"
        Me.lblProjName.Text = "Project Name"
        '
        'gbCustInfo
        '
        Me.gbCustInfo.Controls.Add(Me.txtCustName)
        Me.gbCustInfo.Controls.Add(Me.txtCustEmail)
        Me.gbCustInfo.Controls.Add(Me.txtCustPhone)
        Me.gbCustInfo.Controls.Add(Me.lblCustEmail)
        Me.gbCustInfo.Controls.Add(Me.lblCustPhone)
        Me.gbCustInfo.Controls.Add(Me.lblCustName)
        Me.gbCustInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCustInfo.Location = New System.Drawing.Point(14, 160)
        Me.gbCustInfo.Name = "gbCustInfo"
        Me.gbCustInfo.Size = New System.Drawing.Size(542, 114)
        Me.gbCustInfo.TabIndex = 0
        Me.gbCustInfo.TabStop = False
        Me.gbCustInfo.Tag = "113"
        Me.gbCustInfo.Text = "Customer information"
        '
        'txtCustName
        '
        Me.txtCustName.Location = New System.Drawing.Point(264, 28)
        Me.txtCustName.MaxLength = 128
        Me.txtCustName.Name = "txtCustName"
        Me.txtCustName.Size = New System.Drawing.Size(272, 22)
        Me.txtCustName.TabIndex = 5
        '
        'txtCustEmail
        '
        Me.txtCustEmail.Location = New System.Drawing.Point(264, 80)
        Me.txtCustEmail.MaxLength = 128
        Me.txtCustEmail.Name = "txtCustEmail"
        Me.txtCustEmail.Size = New System.Drawing.Size(272, 22)
        Me.txtCustEmail.TabIndex = 7
        '
        'txtCustPhone
        '
        Me.txtCustPhone.Location = New System.Drawing.Point(264, 54)
        Me.txtCustPhone.MaxLength = 128
        Me.txtCustPhone.Name = "txtCustPhone"
        Me.txtCustPhone.Size = New System.Drawing.Size(272, 22)
        Me.txtCustPhone.TabIndex = 6
        '
        'lblCustEmail
        '
        Me.lblCustEmail.AutoSize = True
        Me.lblCustEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustEmail.Location = New System.Drawing.Point(6, 83)
        Me.lblCustEmail.Name = "lblCustEmail"
        Me.lblCustEmail.Size = New System.Drawing.Size(103, 16)
        Me.lblCustEmail.TabIndex = 2
        Me.lblCustEmail.Tag = "116"
        Me.lblCustEmail.Text = "Customer e-mail"
        '
        'lblCustPhone
        '
        Me.lblCustPhone.AutoSize = True
        Me.lblCustPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustPhone.Location = New System.Drawing.Point(6, 57)
        Me.lblCustPhone.Name = "lblCustPhone"
        Me.lblCustPhone.Size = New System.Drawing.Size(126, 16)
        Me.lblCustPhone.TabIndex = 1
        Me.lblCustPhone.Tag = "115"
        Me.lblCustPhone.Text = "Customer Telephone"
        '
        'lblCustName
        '
        Me.lblCustName.AutoSize = True
        Me.lblCustName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustName.Location = New System.Drawing.Point(6, 31)
        Me.lblCustName.Name = "lblCustName"
        Me.lblCustName.Size = New System.Drawing.Size(102, 16)
        Me.lblCustName.TabIndex = 0
        Me.lblCustName.Tag = "114"
        Me.lblCustName.Text = "Customer Name"
        '
        'gbMyComp
        '
        Me.gbMyComp.Controls.Add(Me.txtMyComp)
        Me.gbMyComp.Controls.Add(Me.txtFax)
        Me.gbMyComp.Controls.Add(Me.txtCity)
        Me.gbMyComp.Controls.Add(Me.txtPhone)
        Me.gbMyComp.Controls.Add(Me.txtAddress)
        Me.gbMyComp.Controls.Add(Me.lblFax)
        Me.gbMyComp.Controls.Add(Me.txtEmail)
        Me.gbMyComp.Controls.Add(Me.lblPhone)
        Me.gbMyComp.Controls.Add(Me.lblCity)
        Me.gbMyComp.Controls.Add(Me.lblAddress)
        Me.gbMyComp.Controls.Add(Me.lblEmail)
        Me.gbMyComp.Controls.Add(Me.lblMyComp)
        Me.gbMyComp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbMyComp.Location = New System.Drawing.Point(14, 280)
        Me.gbMyComp.Name = "gbMyComp"
        Me.gbMyComp.Size = New System.Drawing.Size(542, 196)
        Me.gbMyComp.TabIndex = 0
        Me.gbMyComp.TabStop = False
        Me.gbMyComp.Tag = "117"
        Me.gbMyComp.Text = "My Company"
        '
        'txtMyComp
        '
        Me.txtMyComp.Location = New System.Drawing.Point(264, 28)
        Me.txtMyComp.MaxLength = 128
        Me.txtMyComp.Name = "txtMyComp"
        Me.txtMyComp.Size = New System.Drawing.Size(272, 22)
        Me.txtMyComp.TabIndex = 8
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(264, 158)
        Me.txtFax.MaxLength = 128
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(272, 22)
        Me.txtFax.TabIndex = 13
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(264, 106)
        Me.txtCity.MaxLength = 128
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(272, 22)
        Me.txtCity.TabIndex = 11
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(264, 132)
        Me.txtPhone.MaxLength = 128
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(272, 22)
        Me.txtPhone.TabIndex = 12
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(264, 80)
        Me.txtAddress.MaxLength = 128
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(272, 22)
        Me.txtAddress.TabIndex = 10
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.Location = New System.Drawing.Point(6, 161)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(30, 16)
        Me.lblFax.TabIndex = 3
        Me.lblFax.Tag = "122"
        Me.lblFax.Text = "Fax"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(264, 54)
        Me.txtEmail.MaxLength = 128
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(272, 22)
        Me.txtEmail.TabIndex = 9
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(6, 135)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(45, 16)
        Me.lblPhone.TabIndex = 2
        Me.lblPhone.Tag = "121"
        Me.lblPhone.Text = "Phone"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCity.Location = New System.Drawing.Point(6, 109)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(31, 16)
        Me.lblCity.TabIndex = 3
        Me.lblCity.Tag = "120"
        Me.lblCity.Text = "City"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(6, 83)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(56, 16)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Tag = "119"
        Me.lblAddress.Text = "Address"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(6, 57)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(45, 16)
        Me.lblEmail.TabIndex = 1
        Me.lblEmail.Tag = "118"
        Me.lblEmail.Text = "E-mail"
        '
        'lblMyComp
        '
        Me.lblMyComp.AutoSize = True
        Me.lblMyComp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyComp.Location = New System.Drawing.Point(6, 31)
        Me.lblMyComp.Name = "lblMyComp"
        Me.lblMyComp.Size = New System.Drawing.Size(85, 16)
        Me.lblMyComp.TabIndex = 0
        Me.lblMyComp.Tag = "117"
        Me.lblMyComp.Text = "My Company"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnCancel.Location = New System.Drawing.Point(381, 482)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 23)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        AddHandler Me.btnCancel.Click, AddressOf Me.btnCancel_Click
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.btnPrint.Location = New System.Drawing.Point(265, 482)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(110, 23)
        Me.btnPrint.TabIndex = 14
        Me.btnPrint.Tag = "53"
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        AddHandler Me.btnPrint.Click, AddressOf Me.btnPrint_Click
        '
        'PrintDialog
        '
        Me.AcceptButton = Me.btnPrint
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(568, 515)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbCustInfo)
        Me.Controls.Add(Me.gbMyComp)
        Me.Controls.Add(Me.gbProjInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PrintDialog"
        Me.Tag = "53"
        Me.Text = "Print"
        AddHandler Me.Load, AddressOf Me.PrintDialog_Load
        Me.gbProjInfo.ResumeLayout(False)
        Me.gbProjInfo.PerformLayout()
        Me.gbCustInfo.ResumeLayout(False)
        Me.gbCustInfo.PerformLayout()
        Me.gbMyComp.ResumeLayout(False)
        Me.gbMyComp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private gbProjInfo As System.Windows.Forms.GroupBox
    Private txtProjName As System.Windows.Forms.TextBox
    Private txtSalesRep As System.Windows.Forms.TextBox
    Private txtDate As System.Windows.Forms.TextBox
    Private txtQuoteNo As System.Windows.Forms.TextBox
    Private lblSalesRep As System.Windows.Forms.Label
    Private lblDate As System.Windows.Forms.Label
    Private lblQuoteNo As System.Windows.Forms.Label
    Private lblProjName As System.Windows.Forms.Label
    Private gbCustInfo As System.Windows.Forms.GroupBox
    Private txtCustName As System.Windows.Forms.TextBox
    Private txtCustEmail As System.Windows.Forms.TextBox
    Private txtCustPhone As System.Windows.Forms.TextBox
    Private lblCustEmail As System.Windows.Forms.Label
    Private lblCustPhone As System.Windows.Forms.Label
    Private lblCustName As System.Windows.Forms.Label
    Private gbMyComp As System.Windows.Forms.GroupBox
    Private txtMyComp As System.Windows.Forms.TextBox
    Private txtFax As System.Windows.Forms.TextBox
    Private txtCity As System.Windows.Forms.TextBox
    Private txtPhone As System.Windows.Forms.TextBox
    Private txtAddress As System.Windows.Forms.TextBox
    Private lblFax As System.Windows.Forms.Label
    Private txtEmail As System.Windows.Forms.TextBox
    Private lblPhone As System.Windows.Forms.Label
    Private lblCity As System.Windows.Forms.Label
    Private lblAddress As System.Windows.Forms.Label
    Private lblEmail As System.Windows.Forms.Label
    Private lblMyComp As System.Windows.Forms.Label
    Private btnCancel As System.Windows.Forms.Button
    Private btnPrint As System.Windows.Forms.Button
End Class

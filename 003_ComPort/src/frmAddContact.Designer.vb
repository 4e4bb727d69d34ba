<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddContact
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddContact))
        Me.lblName = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.lblDispalyName = New System.Windows.Forms.Label
        Me.txtDisplayName = New System.Windows.Forms.TextBox
        Me.lblIdAddress = New System.Windows.Forms.Label
        Me.txtIdAddress = New System.Windows.Forms.TextBox
        Me.gbContactData = New System.Windows.Forms.GroupBox
        Me.txtSpeedDial = New System.Windows.Forms.TextBox
        Me.lblSpeedDial = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.epIdAddress = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.epSpeedDial = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.gbContactData.SuspendLayout()
        CType(Me.epIdAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epSpeedDial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(53, 16)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(38, 13)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(117, 32)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(167, 20)
        Me.txtFirstName.TabIndex = 1
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(290, 32)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(167, 20)
        Me.txtLastName.TabIndex = 2
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(114, 16)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(29, 13)
        Me.lblFirstName.TabIndex = 3
        Me.lblFirstName.Text = "First:"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.Location = New System.Drawing.Point(287, 16)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(30, 13)
        Me.lblLastName.TabIndex = 4
        Me.lblLastName.Text = "Last:"
        '
        'lblDispalyName
        '
        Me.lblDispalyName.AutoSize = True
        Me.lblDispalyName.Location = New System.Drawing.Point(53, 63)
        Me.lblDispalyName.Name = "lblDispalyName"
        Me.lblDispalyName.Size = New System.Drawing.Size(58, 13)
        Me.lblDispalyName.TabIndex = 5
        Me.lblDispalyName.Text = "Display as:"
        '
        'txtDisplayName
        '
        Me.txtDisplayName.Location = New System.Drawing.Point(117, 83)
        Me.txtDisplayName.Name = "txtDisplayName"
        Me.txtDisplayName.Size = New System.Drawing.Size(340, 20)
        Me.txtDisplayName.TabIndex = 3
        '
        'lblIdAddress
        '
        Me.lblIdAddress.AutoSize = True
        Me.lblIdAddress.Location = New System.Drawing.Point(53, 116)
        Me.lblIdAddress.MaximumSize = New System.Drawing.Size(200, 13)
        Me.lblIdAddress.Name = "lblIdAddress"
        Me.lblIdAddress.Size = New System.Drawing.Size(85, 13)
        Me.lblIdAddress.TabIndex = 7
        Me.lblIdAddress.Text = "Identity Address:"
        '
        'txtIdAddress
        '
        Me.txtIdAddress.Location = New System.Drawing.Point(117, 132)
        Me.txtIdAddress.Name = "txtIdAddress"
        Me.txtIdAddress.Size = New System.Drawing.Size(340, 20)
        Me.txtIdAddress.TabIndex = 4
        '
        'gbContactData
        '
        Me.gbContactData.BackColor = System.Drawing.Color.Transparent
        Me.gbContactData.Controls.Add(Me.txtSpeedDial)
        Me.gbContactData.Controls.Add(Me.lblSpeedDial)
        Me.gbContactData.Controls.Add(Me.txtIdAddress)
        Me.gbContactData.Controls.Add(Me.lblName)
        Me.gbContactData.Controls.Add(Me.lblLastName)
        Me.gbContactData.Controls.Add(Me.txtDisplayName)
        Me.gbContactData.Controls.Add(Me.lblFirstName)
        Me.gbContactData.Controls.Add(Me.lblIdAddress)
        Me.gbContactData.Controls.Add(Me.txtLastName)
        Me.gbContactData.Controls.Add(Me.lblDispalyName)
        Me.gbContactData.Controls.Add(Me.txtFirstName)
        Me.gbContactData.Location = New System.Drawing.Point(12, 22)
        Me.gbContactData.Name = "gbContactData"
        Me.gbContactData.Size = New System.Drawing.Size(475, 214)
        Me.gbContactData.TabIndex = 9
        Me.gbContactData.TabStop = False
        Me.gbContactData.Text = "Contact data"
        '
        'txtSpeedDial
        '
        Me.txtSpeedDial.Location = New System.Drawing.Point(117, 180)
        Me.txtSpeedDial.Name = "txtSpeedDial"
        Me.txtSpeedDial.Size = New System.Drawing.Size(167, 20)
        Me.txtSpeedDial.TabIndex = 5
        '
        'lblSpeedDial
        '
        Me.lblSpeedDial.AutoSize = True
        Me.lblSpeedDial.Location = New System.Drawing.Point(53, 164)
        Me.lblSpeedDial.MaximumSize = New System.Drawing.Size(200, 13)
        Me.lblSpeedDial.Name = "lblSpeedDial"
        Me.lblSpeedDial.Size = New System.Drawing.Size(62, 13)
        Me.lblSpeedDial.TabIndex = 9
        Me.lblSpeedDial.Text = "Speed Dial:"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(383, 242)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(302, 242)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 11
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'epIdAddress
        '
        Me.epIdAddress.ContainerControl = Me
        '
        'epSpeedDial
        '
        Me.epSpeedDial.ContainerControl = Me
        '
        'frmAddContact
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(511, 289)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbContactData)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddContact"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Contact"
        Me.gbContactData.ResumeLayout(False)
        Me.gbContactData.PerformLayout()
        CType(Me.epIdAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epSpeedDial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents lblDispalyName As System.Windows.Forms.Label
    Friend WithEvents txtDisplayName As System.Windows.Forms.TextBox
    Friend WithEvents lblIdAddress As System.Windows.Forms.Label
    Friend WithEvents txtIdAddress As System.Windows.Forms.TextBox
    Friend WithEvents gbContactData As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents epIdAddress As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtSpeedDial As System.Windows.Forms.TextBox
    Friend WithEvents lblSpeedDial As System.Windows.Forms.Label
    Friend WithEvents epSpeedDial As System.Windows.Forms.ErrorProvider
End Class

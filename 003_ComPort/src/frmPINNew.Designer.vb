<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPINNew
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
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.tbPin = New System.Windows.Forms.TextBox()
        Me.tbPinConfirm = New System.Windows.Forms.TextBox()
        Me.lblNewPin = New System.Windows.Forms.Label()
        Me.lblConfirmPIN = New System.Windows.Forms.Label()
        Me.epPIN = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.epPIN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(75, 71)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(62, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(149, 72)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(61, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'tbPin
        '
        Me.tbPin.Location = New System.Drawing.Point(94, 15)
        Me.tbPin.MaxLength = 8
        Me.tbPin.Name = "tbPin"
        Me.tbPin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPin.Size = New System.Drawing.Size(105, 20)
        Me.tbPin.TabIndex = 0
        '
        'tbPinConfirm
        '
        Me.tbPinConfirm.Location = New System.Drawing.Point(94, 44)
        Me.tbPinConfirm.MaxLength = 8
        Me.tbPinConfirm.Name = "tbPinConfirm"
        Me.tbPinConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPinConfirm.Size = New System.Drawing.Size(105, 20)
        Me.tbPinConfirm.TabIndex = 1
        '
        'lblNewPin
        '
        Me.lblNewPin.AutoSize = True
        Me.lblNewPin.Location = New System.Drawing.Point(12, 17)
        Me.lblNewPin.Name = "lblNewPin"
        Me.lblNewPin.Size = New System.Drawing.Size(53, 13)
        Me.lblNewPin.TabIndex = 4
        Me.lblNewPin.Text = "New PIN:"
        '
        'lblConfirmPIN
        '
        Me.lblConfirmPIN.AutoSize = True
        Me.lblConfirmPIN.Location = New System.Drawing.Point(-1, 46)
        Me.lblConfirmPIN.Name = "lblConfirmPIN"
        Me.lblConfirmPIN.Size = New System.Drawing.Size(66, 13)
        Me.lblConfirmPIN.TabIndex = 5
        Me.lblConfirmPIN.Text = "Confirm PIN:"
        '
        'epPIN
        '
        Me.epPIN.ContainerControl = Me
        '
        'frmPINNew
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(229, 103)
        Me.Controls.Add(Me.lblConfirmPIN)
        Me.Controls.Add(Me.lblNewPin)
        Me.Controls.Add(Me.tbPinConfirm)
        Me.Controls.Add(Me.tbPin)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmPINNew"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIM Card Blocked"
        Me.TopMost = True
        CType(Me.epPIN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbPin As System.Windows.Forms.TextBox
    Friend WithEvents tbPinConfirm As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPin As System.Windows.Forms.Label
    Friend WithEvents lblConfirmPIN As System.Windows.Forms.Label
    Friend WithEvents epPIN As System.Windows.Forms.ErrorProvider
End Class

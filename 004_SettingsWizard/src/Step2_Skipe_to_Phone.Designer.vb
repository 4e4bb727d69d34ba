<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Step2_Skipe_to_Phone
    Inherits SettingsWizard.WizardBaseForm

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
        Me.lblRedirectPhone = New System.Windows.Forms.Label
        Me.txtRedirectNumber = New System.Windows.Forms.TextBox
        Me.lblErrorMsg = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblRedirectPhone
        '
        Me.lblRedirectPhone.AutoSize = True
        Me.lblRedirectPhone.BackColor = System.Drawing.Color.Transparent
        Me.lblRedirectPhone.Location = New System.Drawing.Point(183, 124)
        Me.lblRedirectPhone.Name = "lblRedirectPhone"
        Me.lblRedirectPhone.Size = New System.Drawing.Size(232, 13)
        Me.lblRedirectPhone.TabIndex = 7
        Me.lblRedirectPhone.Text = "Enter phone number to receive IxveNorr calls:"
        '
        'txtRedirectNumber
        '
        Me.txtRedirectNumber.Location = New System.Drawing.Point(283, 156)
        Me.txtRedirectNumber.Name = "txtRedirectNumber"
        Me.txtRedirectNumber.Size = New System.Drawing.Size(156, 20)
        Me.txtRedirectNumber.TabIndex = 8
        '
        'lblErrorMsg
        '
        Me.lblErrorMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorMsg.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMsg.Location = New System.Drawing.Point(230, 191)
        Me.lblErrorMsg.Name = "lblErrorMsg"
        Me.lblErrorMsg.Size = New System.Drawing.Size(247, 23)
        Me.lblErrorMsg.TabIndex = 17
        Me.lblErrorMsg.Text = "error"
        Me.lblErrorMsg.Visible = False
        '
        'Step2_Skipe_to_Phone
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 366)
        Me.Controls.Add(Me.lblErrorMsg)
        Me.Controls.Add(Me.lblRedirectPhone)
        Me.Controls.Add(Me.txtRedirectNumber)
        Me.Name = "Step2_Skipe_to_Phone"
        Me.Text = "IxveNor Settings Wizard"
        Me.Controls.SetChildIndex(Me.txtRedirectNumber, 0)
        Me.Controls.SetChildIndex(Me.lblRedirectPhone, 0)
        Me.Controls.SetChildIndex(Me.lblErrorMsg, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRedirectPhone As System.Windows.Forms.Label
    Friend WithEvents txtRedirectNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblErrorMsg As System.Windows.Forms.Label
End Class

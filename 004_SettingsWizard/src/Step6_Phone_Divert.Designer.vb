<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Step6_Phone_Divert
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
        Me.lblSkypeRedirect = New System.Windows.Forms.Label
        Me.txtRedirectSkypeName = New System.Windows.Forms.TextBox
        Me.chbRedirectOnlyTo = New System.Windows.Forms.CheckBox
        Me.lblErrorMsg = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblSkypeRedirect
        '
        Me.lblSkypeRedirect.AutoSize = True
        Me.lblSkypeRedirect.BackColor = System.Drawing.Color.Transparent
        Me.lblSkypeRedirect.Enabled = False
        Me.lblSkypeRedirect.Location = New System.Drawing.Point(230, 219)
        Me.lblSkypeRedirect.Name = "lblSkypeRedirect"
        Me.lblSkypeRedirect.Size = New System.Drawing.Size(234, 13)
        Me.lblSkypeRedirect.TabIndex = 15
        Me.lblSkypeRedirect.Text = "(Skype name or SkypeOut number to redirect to)"
        '
        'txtRedirectSkypeName
        '
        Me.txtRedirectSkypeName.Enabled = False
        Me.txtRedirectSkypeName.Location = New System.Drawing.Point(269, 186)
        Me.txtRedirectSkypeName.Name = "txtRedirectSkypeName"
        Me.txtRedirectSkypeName.Size = New System.Drawing.Size(166, 20)
        Me.txtRedirectSkypeName.TabIndex = 14
        '
        'chbRedirectOnlyTo
        '
        Me.chbRedirectOnlyTo.AutoSize = True
        Me.chbRedirectOnlyTo.BackColor = System.Drawing.Color.Transparent
        Me.chbRedirectOnlyTo.Location = New System.Drawing.Point(233, 134)
        Me.chbRedirectOnlyTo.Name = "chbRedirectOnlyTo"
        Me.chbRedirectOnlyTo.Size = New System.Drawing.Size(103, 17)
        Me.chbRedirectOnlyTo.TabIndex = 13
        Me.chbRedirectOnlyTo.Text = "Redirect only to:"
        Me.chbRedirectOnlyTo.UseVisualStyleBackColor = False
        '
        'lblErrorMsg
        '
        Me.lblErrorMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblErrorMsg.ForeColor = System.Drawing.Color.Red
        Me.lblErrorMsg.Location = New System.Drawing.Point(231, 243)
        Me.lblErrorMsg.Name = "lblErrorMsg"
        Me.lblErrorMsg.Size = New System.Drawing.Size(225, 20)
        Me.lblErrorMsg.TabIndex = 19
        Me.lblErrorMsg.Text = "error"
        Me.lblErrorMsg.Visible = False
        '
        'Step6_Phone_Divert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 359)
        Me.Controls.Add(Me.lblErrorMsg)
        Me.Controls.Add(Me.lblSkypeRedirect)
        Me.Controls.Add(Me.txtRedirectSkypeName)
        Me.Controls.Add(Me.chbRedirectOnlyTo)
        Me.Name = "Step6_Phone_Divert"
        Me.Text = "IxveNor Settings Wizard"
        Me.Controls.SetChildIndex(Me.chbRedirectOnlyTo, 0)
        Me.Controls.SetChildIndex(Me.txtRedirectSkypeName, 0)
        Me.Controls.SetChildIndex(Me.lblSkypeRedirect, 0)
        Me.Controls.SetChildIndex(Me.lblErrorMsg, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSkypeRedirect As System.Windows.Forms.Label
    Friend WithEvents txtRedirectSkypeName As System.Windows.Forms.TextBox
    Friend WithEvents chbRedirectOnlyTo As System.Windows.Forms.CheckBox
    Friend WithEvents lblErrorMsg As System.Windows.Forms.Label
End Class

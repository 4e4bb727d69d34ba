<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Step4_Phone_to_Skype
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
        Me.rdReceiveOnly = New System.Windows.Forms.RadioButton
        Me.rdRecieveAny = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'rdReceiveOnly
        '
        Me.rdReceiveOnly.AutoSize = True
        Me.rdReceiveOnly.BackColor = System.Drawing.Color.Transparent
        Me.rdReceiveOnly.Checked = True
        Me.rdReceiveOnly.Location = New System.Drawing.Point(234, 171)
        Me.rdReceiveOnly.Name = "rdReceiveOnly"
        Me.rdReceiveOnly.Size = New System.Drawing.Size(137, 17)
        Me.rdReceiveOnly.TabIndex = 10
        Me.rdReceiveOnly.TabStop = True
        Me.rdReceiveOnly.Text = "Receive calls only from:"
        Me.rdReceiveOnly.UseVisualStyleBackColor = False
        '
        'rdRecieveAny
        '
        Me.rdRecieveAny.AutoSize = True
        Me.rdRecieveAny.BackColor = System.Drawing.Color.Transparent
        Me.rdRecieveAny.Location = New System.Drawing.Point(234, 148)
        Me.rdRecieveAny.Name = "rdRecieveAny"
        Me.rdRecieveAny.Size = New System.Drawing.Size(165, 17)
        Me.rdRecieveAny.TabIndex = 9
        Me.rdRecieveAny.Text = "Receive calls from any phone"
        Me.rdRecieveAny.UseVisualStyleBackColor = False
        '
        'Step4_Phone_to_Skype
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 364)
        Me.Controls.Add(Me.rdReceiveOnly)
        Me.Controls.Add(Me.rdRecieveAny)
        Me.Name = "Step4_Phone_to_Skype"
        Me.Text = "IxveNor Settings Wizard"
        Me.Controls.SetChildIndex(Me.rdRecieveAny, 0)
        Me.Controls.SetChildIndex(Me.rdReceiveOnly, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdReceiveOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rdRecieveAny As System.Windows.Forms.RadioButton
End Class

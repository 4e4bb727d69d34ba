<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Step3_Foreward_after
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
        Me.cbNumberOfRings = New System.Windows.Forms.ComboBox
        Me.lblNumberOfRings = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cbNumberOfRings
        '
        Me.cbNumberOfRings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNumberOfRings.FormattingEnabled = True
        Me.cbNumberOfRings.Location = New System.Drawing.Point(234, 163)
        Me.cbNumberOfRings.Name = "cbNumberOfRings"
        Me.cbNumberOfRings.Size = New System.Drawing.Size(172, 21)
        Me.cbNumberOfRings.TabIndex = 20
        '
        'lblNumberOfRings
        '
        Me.lblNumberOfRings.AutoSize = True
        Me.lblNumberOfRings.BackColor = System.Drawing.Color.Transparent
        Me.lblNumberOfRings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblNumberOfRings.Location = New System.Drawing.Point(231, 141)
        Me.lblNumberOfRings.Name = "lblNumberOfRings"
        Me.lblNumberOfRings.Size = New System.Drawing.Size(73, 13)
        Me.lblNumberOfRings.TabIndex = 19
        Me.lblNumberOfRings.Text = "Forward After:"
        '
        'Step3_Foreward_after
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(503, 362)
        Me.Controls.Add(Me.cbNumberOfRings)
        Me.Controls.Add(Me.lblNumberOfRings)
        Me.Name = "Step3_Foreward_after"
        Me.Text = "IxveNor Settings Wizard"
        Me.Controls.SetChildIndex(Me.lblNumberOfRings, 0)
        Me.Controls.SetChildIndex(Me.cbNumberOfRings, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbNumberOfRings As System.Windows.Forms.ComboBox
    Friend WithEvents lblNumberOfRings As System.Windows.Forms.Label
End Class

''' <summary>
''' The commercial notice: its title, text and button take the language's texts.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmCommercial
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblCommInfo As System.Windows.Forms.Label
    ''' <summary>
    ''' Closes the dialog as OK through its DialogResult; as AcceptButton, Enter presses it.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.lblCommInfo = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblCommInfo.SetBounds(12, 12, 296, 70)
        Me.btnOK.SetBounds(233, 90, 75, 23)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ClientSize = New System.Drawing.Size(320, 125)
        Me.Controls.Add(Me.lblCommInfo)
        Me.Controls.Add(Me.btnOK)
        Me.AcceptButton = Me.btnOK
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub

End Class

''' <summary>
''' The settings' "set message" dialog for the Plus mode.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class frmPlusMessage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its DialogResult closes the dialog as OK; Enter presses it too.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnOK.SetBounds(233, 90, 75, 23)
        Me.btnOK.Text = "OK"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ClientSize = New System.Drawing.Size(320, 125)
        Me.Controls.Add(Me.btnOK)
        Me.AcceptButton = Me.btnOK
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Plus"
    End Sub

End Class

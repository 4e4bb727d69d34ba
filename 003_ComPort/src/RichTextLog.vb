''' <summary>
''' Appends log lines to a supplied RichTextBox, one per call.
''' </summary>
Public Class RichTextLog


    Private rtCtrl As System.Windows.Forms.RichTextBox

    Public Sub AppendText(ByVal Line As String)

        rtCtrl.AppendText(Line & System.Environment.NewLine)
        ' Moving the caret to the end lets ScrollToCaret show the newest line.
        rtCtrl.SelectionStart = rtCtrl.TextLength
        rtCtrl.ScrollToCaret()

    End Sub

    Public Sub New(ByVal rtCtrl As System.Windows.Forms.RichTextBox)
        Me.rtCtrl = rtCtrl
    End Sub

End Class

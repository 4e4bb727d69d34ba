''' <summary>
''' The settings' "set message" dialog for the PBX mode.
''' </summary>
Public Class frmPBXMessage
    Inherits frmPlusMessage

    Public Sub New()
        Me.Text = "PBX"
    End Sub

End Class

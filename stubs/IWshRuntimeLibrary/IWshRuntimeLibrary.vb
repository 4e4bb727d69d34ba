' Stand-in for the Windows Script Host object library (IWshRuntimeLibrary), which is COM and not to
' be had here: WshShell.CreateShortcut and the shortcut's properties and Save. A shortcut is saved
' as a small text file of its properties at its path.
Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property WindowStyle As Integer
        Property Description As String
        Property WorkingDirectory As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly path As String

        Public Sub New(ByVal path As String)
            Me.path = path
        End Sub

        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property WindowStyle As Integer = 1 Implements IWshShortcut.WindowStyle
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        ' Like the real one, saving into a folder that does not exist fails.
        Public Sub Save() Implements IWshShortcut.Save
            File.WriteAllLines(path, New String() {"[Shortcut]", _
                "TargetPath=" & TargetPath, _
                "WindowStyle=" & WindowStyle, _
                "Description=" & Description, _
                "WorkingDirectory=" & WorkingDirectory, _
                "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace

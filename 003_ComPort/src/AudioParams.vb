''' <summary>
''' Carries the sound file, cooperative-level handle and device description for PlaySound.
''' </summary>
Public Class AudioParams

    Public FileName As String
    Public Handler As Integer
    Public AudioDevice As String

End Class

Imports ComPort.mserverVersionWS

Public Class ServerValidator
    Private Shared versionWS As New mserverVersionWS.VersionWebService
    Public Shared Function ValidateIMEI(ByVal IMEI As String) As Boolean
        Try
            Dim verResult As VersionResult = versionWS.GetVersion(IMEI)
            ' Only a successful reply whose Version has its lowest three bits clear rejects the
            ' IMEI: Version 8 gives False, Version 5 gives True.
            If verResult.ErrorCode = SettingsErrors.NO_ERROR AndAlso (verResult.Version And 7) = 0 Then
                Return False
            End If
        Catch ex As Exception

        End Try
        ' Error codes and caught exceptions also end here with True.
        Return True
    End Function
End Class

' Wraps the native SipLib.DLL exports so the rest of the program can pass plain strings in and get
' trimmed strings back. SetParam, GetParam and Enumerate exchange values by section, object and
' parameter name, and Invoke triggers a named method. The two readers hand the DLL a fixed
' 256-character space buffer and cut it to the length the call returns. Initialize registers a
' SipEvent callback that receives event, object and parameter strings, and Finalize is exposed for
' the other end of that lifetime.
Imports System.Runtime.InteropServices

Module SipLib

    ''' <summary>
    ''' Buffer size shared by GetParam and Enumerate, so no value read through them can come back
    ''' longer than 256 characters.
    ''' </summary>
    Private Const MAX_SIPVAL_LEN = 256
    '----------------------------------
    Public Delegate Sub SipEvent(ByVal Evt As String, ByVal Obj As String, ByVal Param As String)

    ''' <summary>
    ''' Kept private so callers go through SetParam, which supplies an empty string when no value is
    ''' given.
    ''' </summary>
    Private Declare Sub ApiSetParam Lib "SipLib.DLL" Alias "SipSetParam" _
            (ByVal Section As String, _
             ByVal Obj As String, _
             ByVal Param As String, _
             ByVal Value As String)

    Private Declare Function ApiGetParam Lib "SipLib.DLL" Alias "SipGetParam" _
                             (ByVal Section As String, _
                              ByVal Obj As String, _
                              ByVal Param As String, _
                              ByVal Value As String) As Integer
    Private Declare Function ApiInvoke Lib "SipLib.DLL" Alias "SipInvoke" (ByVal Method As String, _
                                                                           ByVal Obj As String, _
                                                                           ByVal Param As String) As Integer

    Private Declare Function ApiEnumerate Lib "SipLib.DLL" Alias "SipEnumerate" (ByVal Section As String, _
                                                                           ByVal Obj As String, _
                                                                           ByVal Value As String) As Integer

    Public Sub SetParam(ByVal Section As String, ByVal Obj As String, ByVal Param As String, Optional ByVal Value As String = "")
        ApiSetParam(Section, Obj, Param, Value)
    End Sub
    ''' <summary>
    ''' The returned count decides the result, so a return of 5 keeps the first 5 characters of the
    ''' 256-space buffer and a return of 0 gives an empty string.
    ''' </summary>
    Public Function GetParam(ByVal Section As String, ByVal Obj As String, ByVal Param As String) As String
        Dim Result As Integer
        GetParam = Space(MAX_SIPVAL_LEN)
        Result = ApiGetParam(Section, Obj, Param, GetParam)
        GetParam = Left(GetParam, Result)
    End Function

    Public Function Invoke(ByVal Method As String, ByVal Obj As String, Optional ByVal Param As String = "") As Integer
        Invoke = ApiInvoke(Method, Obj, Param)
    End Function

    ''' <summary>
    ''' Value must be no longer than 256 characters, or Space gets a negative count and throws;
    ''' "abc" is padded to 256 characters, passed in, and then cut to the returned count. A return
    ''' of 0 or less ends with False.
    ''' </summary>
    Public Function Enumerate(ByVal Section As String, ByVal Obj As String, ByRef Value As String) As Boolean
        Dim Result As Integer
        Value = Value & Space(MAX_SIPVAL_LEN - Value.Length)
        Result = ApiEnumerate(Section, Obj, Value)
        Value = Left(Value, Result)
        Enumerate = Result > 0
    End Function

    ''' <summary>
    ''' Because the DLL holds the delegate for later calls, the caller has to keep the SipEvent
    ''' instance referenced for as long as events can arrive.
    ''' </summary>
    Public Declare Function Initialize Lib "SipLib.DLL" Alias "SipInitialize" _
        (ByVal EventHandler As SipEvent) As Integer

    Public Declare Sub Finalize Lib "SipLib.DLL" Alias "SipFinalize" ()

End Module

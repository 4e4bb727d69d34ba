Imports System.Runtime.InteropServices

''' <summary>
''' The user32 and gdi32 calls that draw a per-pixel alpha bitmap on a layered window (Windows only).
''' </summary>
Class Win32

    ''' <summary>
    ''' Makes UpdateLayeredWindow blend through the BLENDFUNCTION and ignore crKey.
    ''' </summary>
    Public Const ULW_ALPHA As Integer = 2
    Public Const AC_SRC_OVER As Byte = 0
    ''' <summary>
    ''' Goes in AlphaFormat when the bitmap has per-pixel alpha, which GDI expects premultiplied.
    ''' </summary>
    Public Const AC_SRC_ALPHA As Byte = 1

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure Size
        Public cx As Integer
        Public cy As Integer

        Public Sub New(ByVal cx As Integer, ByVal cy As Integer)
            Me.cx = cx
            Me.cy = cy
        End Sub
    End Structure

    <StructLayout(LayoutKind.Sequential)> _
    Public Structure Point
        Public x As Integer
        Public y As Integer

        Public Sub New(ByVal x As Integer, ByVal y As Integer)
            Me.x = x
            Me.y = y
        End Sub
    End Structure

    ''' <summary>
    ''' Pack 1 keeps the four bytes in the native layout passed by reference.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Public Structure BLENDFUNCTION
        Public BlendOp As Byte
        Public BlendFlags As Byte
        ''' <summary>
        ''' Scales every pixel's alpha; 255 leaves the bitmap's own alpha unchanged.
        ''' </summary>
        Public SourceConstantAlpha As Byte
        Public AlphaFormat As Byte
    End Structure

    ''' <summary>
    ''' pptDst and psize give the window's new screen position and size; pprSrc is where copying
    ''' starts in hdcSrc.
    ''' </summary>
    Public Declare Auto Function UpdateLayeredWindow Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal hdcDst As IntPtr, _
        ByRef pptDst As Point, ByRef psize As Size, ByVal hdcSrc As IntPtr, ByRef pprSrc As Point, _
        ByVal crKey As Integer, ByRef pblend As BLENDFUNCTION, ByVal dwFlags As Integer) As Boolean
    ''' <summary>
    ''' A GetDC handle goes back through ReleaseDC; one from CreateCompatibleDC goes to DeleteDC.
    ''' </summary>
    Public Declare Auto Function GetDC Lib "user32.dll" (ByVal hWnd As IntPtr) As IntPtr
    Public Declare Auto Function ReleaseDC Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    Public Declare Auto Function CreateCompatibleDC Lib "gdi32.dll" (ByVal hDC As IntPtr) As IntPtr
    Public Declare Auto Function DeleteDC Lib "gdi32.dll" (ByVal hdc As IntPtr) As Boolean
    ''' <summary>
    ''' Returns the object it replaces; selecting that back frees the bitmap for DeleteObject before
    ''' DeleteDC.
    ''' </summary>
    Public Declare Auto Function SelectObject Lib "gdi32.dll" (ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr
    Public Declare Auto Function DeleteObject Lib "gdi32.dll" (ByVal hObject As IntPtr) As Boolean

End Class

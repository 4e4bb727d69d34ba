' Shows a borderless form whose pixels take their transparency from a 32-bit ARGB bitmap.
' CreateParams adds the layered extended style so the window accepts UpdateLayeredWindow, and
' SetBitmap pushes the bitmap and a whole-window opacity to the screen through GDI device
' contexts.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Imaging


Class PerPixelAlphaForm
    Inherits Form
    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
    End Sub
    Public Sub SetBitmap(ByVal bitmap As Bitmap)
        SetBitmap(bitmap, 255)
    End Sub
    ''' <summary>
    ''' Opacity scales every pixel's own alpha: 255 keeps it, 128 halves it, 0 hides the window.
    ''' </summary>
    Public Sub SetBitmap(ByVal bitmap As Bitmap, ByVal opacity As Byte)
        If bitmap.PixelFormat <> PixelFormat.Format32bppArgb Then
            Throw New ApplicationException("The bitmap must be 32ppp with alpha-channel.")
        End If

        ' Get device contexts
        Dim screenDc As IntPtr = Win32.GetDC(IntPtr.Zero)
        Dim memDc As IntPtr = Win32.CreateCompatibleDC(screenDc)
        Dim hBitmap As IntPtr = IntPtr.Zero
        Dim oldBitmap As IntPtr = IntPtr.Zero
        Try
            hBitmap = bitmap.GetHbitmap(Color.FromArgb(0))
            ' grab a GDI handle from this GDI+ bitmap
            oldBitmap = Win32.SelectObject(memDc, hBitmap)
            Dim size As New Win32.Size(bitmap.Width, bitmap.Height)
            Dim pointSource As New Win32.Point(0, 0)
            Dim topPos As New Win32.Point(Me.Left, Me.Top)
            Dim blend As New Win32.BLENDFUNCTION
            blend.BlendOp = Win32.AC_SRC_OVER
            blend.BlendFlags = 0
            blend.SourceConstantAlpha = opacity
            blend.AlphaFormat = Win32.AC_SRC_ALPHA
            ' Size and source origin cover the whole bitmap from its top-left corner.
            Win32.UpdateLayeredWindow(Me.Handle, screenDc, topPos, size, memDc, pointSource, 0, blend, Win32.ULW_ALPHA)
        Finally
            Win32.ReleaseDC(IntPtr.Zero, screenDc)
            ' Restores the memory DC's original bitmap before deleting hBitmap, because a GDI
            ' object still selected into a DC should not be deleted.
            If hBitmap <> IntPtr.Zero Then
                Win32.SelectObject(memDc, oldBitmap)
                Win32.DeleteObject(hBitmap)
            End If
            Win32.DeleteDC(memDc)
        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or &H80000 ' 0x80000 = WS_EX_LAYERED for Windows 2000
            Return cp
        End Get
    End Property
End Class

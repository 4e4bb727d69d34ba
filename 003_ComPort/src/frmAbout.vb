''' <summary>
''' Shows a borderless, centred about splash that is sized to the about resource image and drawn as
''' a per-pixel alpha layered window. On load it draws the resource onto a 32-bit ARGB bitmap,
''' writes the application's major.minor.build version on it, and sends it to the window through
''' UpdateLayeredWindow. Any click, key release or loss of focus closes the form.
''' </summary>
Public Class frmAbout

    Public Sub New()

        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.Size = New Drawing.Size(My.Resources.about.Width, My.Resources.about.Height)
    End Sub

    Public Sub SetBitmap(ByVal bitmap As Bitmap)
        SetBitmap(bitmap, 255)
    End Sub

    Public Sub SetBitmap(ByVal bitmap As Bitmap, ByVal opacity As Byte)
        ' UpdateLayeredWindow with ULW_ALPHA and AC_SRC_ALPHA needs per-pixel alpha, so other
        ' pixel formats are rejected.
        If bitmap.PixelFormat <> Imaging.PixelFormat.Format32bppArgb Then Throw New ApplicationException("The bitmap must be 32ppp with alpha-channel.")
        Dim screenDc As IntPtr = Win32.GetDC(IntPtr.Zero)
        Dim memDc As IntPtr = Win32.CreateCompatibleDC(screenDc)
        Dim hBitmap As IntPtr = IntPtr.Zero
        Dim oldBitmap As IntPtr = IntPtr.Zero
        Try
            ' GetHbitmap creates a new GDI bitmap handle, so the Finally block puts the DC's
            ' previous object back before deleting it.
            hBitmap = bitmap.GetHbitmap(Drawing.Color.FromArgb(0))
            oldBitmap = Win32.SelectObject(memDc, hBitmap)
            Dim size As New Win32.Size(bitmap.Width, bitmap.Height)
            Dim pointSource As New Win32.Point(0, 0)
            Dim topPos As New Win32.Point(Me.Left, Me.Top)
            Dim blend As New Win32.BLENDFUNCTION
            blend.BlendOp = Win32.AC_SRC_OVER
            blend.BlendFlags = 0
            ' An opacity of 255 keeps each pixel's own alpha, and lower values fade the whole
            ' image evenly.
            blend.SourceConstantAlpha = opacity
            blend.AlphaFormat = Win32.AC_SRC_ALPHA
            Win32.UpdateLayeredWindow(Handle, screenDc, topPos, size, memDc, pointSource, 0, blend, Win32.ULW_ALPHA)
        Finally
            Win32.ReleaseDC(IntPtr.Zero, screenDc)
            If hBitmap <> Nothing Then
                Win32.SelectObject(memDc, oldBitmap)
                Win32.DeleteObject(hBitmap)
            End If
            Win32.DeleteDC(memDc)
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' &H80000 is the WS_EX_LAYERED extended style, which this handle needs before
            ' UpdateLayeredWindow can be used on it.
            cp.ExStyle = cp.ExStyle Or &H80000
            Return cp
        End Get
    End Property

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Dim Img As Bitmap
            Img = New Bitmap(My.Resources.about.Width, My.Resources.about.Height, Imaging.PixelFormat.Format32bppArgb)

            Dim g As Graphics = Graphics.FromImage(Img)

            g.DrawImage(My.Resources.about, 0, 0)
            ' The version text is drawn at pixel (205, 267) of the image, so version 1.2.30 shows
            ' as "Ver. 1.2.30.b".
            g.DrawString("Ver. " & My.Application.Info.Version.Major.ToString & "." & _
             My.Application.Info.Version.Minor.ToString & "." & _
             My.Application.Info.Version.Build.ToString & ".b", _
                                                                  New Font("Tahoma", 10, FontStyle.Bold), _
                                                                  New SolidBrush(Color.FromArgb(31, 40, 44)), _
                                                                  205, 267)
            SetBitmap(Img)
        Catch ex As Exception
            DebugLogger.ExeptionLogger(ex.Message)
        End Try
    End Sub

    Private Sub frmAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to KeyUp.
    ''' </summary>
    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Me.Close()
    End Sub

    Private Sub pbAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbAbout.Click
        Me.Close()
    End Sub

    Private Sub frmAbout_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Deactivate
        Me.Close()
    End Sub
End Class

''' <summary>
''' Copies what one window currently shows on screen into a new bitmap. Capture sizes the bitmap
''' from the window rectangle and turns the outer corner into client coordinates. It then
''' block-copies from the window's device context into one borrowed from a Graphics over the bitmap.
''' </summary>
Public Class ScreenshotGenerator

    Private Declare Function GetDesktopWindow Lib "user32.dll" () As IntPtr
    Private Declare Function GetDC Lib "user32.dll" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Function ReleaseDC Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hdc As IntPtr) As Integer
    Private Declare Function GetWindowRect Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Integer
    Private Declare Function ScreenToClient Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpPoint As POINTAPI) As Integer

    Private Declare Function StretchBlt Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal nSrcWidth As Integer, ByVal nSrcHeight As Integer, ByVal dwRop As Integer) As Integer
    Private Const SRCCOPY As Integer = &HCC0020
    Private Const CAPTUREBLT As Integer = &H40000000

    Private Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    Private Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure

    Public Function Capture(ByVal hWndStart As IntPtr) As Bitmap

        Dim hWnd As IntPtr
        Dim r As New RECT, p As POINTAPI
        Dim w As Integer, h As Integer
        Dim hSrcDC As IntPtr, hDestDC As IntPtr
        Dim Bmp As Bitmap, Gfx As Graphics

        hWnd = hWndStart

        GetWindowRect(hWnd, r)

        w = r.Right - r.Left
        h = r.Bottom - r.Top

        p = New POINTAPI
        p.y = r.Top
        p.x = r.Left

        ' GetDC returns a client-area context, so the source origin is taken relative to the
        ' client area. A frame makes it negative: corner (100, 50) with client at (108, 81) gives
        ' (-8, -31).
        ScreenToClient(hWnd, p)
        r.Left = p.x
        r.Top = p.y

        Bmp = New Bitmap(w, h)
        Gfx = Graphics.FromImage(Bmp)
        hSrcDC = GetDC(hWnd)
        hDestDC = Gfx.GetHdc()

        StretchBlt(hDestDC, 0, 0, w, h, hSrcDC, r.Left, r.Top, w, h, SRCCOPY Or CAPTUREBLT)

        ' Both contexts are handed back before Gfx is disposed, and the caller owns the returned
        ' bitmap and must dispose it.
        ReleaseDC(hWnd, hSrcDC)
        Gfx.ReleaseHdc(hDestDC)
        Gfx.Dispose()

        Capture = Bmp

    End Function
End Class

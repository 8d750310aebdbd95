' Wraps a few Win32 calls from user32 and kernel32 and uses them to tell whether one window covers
' the primary screen. IsFullscreen queries the windows at two opposite corner pixels and compares
' them with the desktop window. Beep is exposed directly, and RECT mirrors the native rectangle
' layout with conversions to and from Rectangle.
Imports System.Runtime.InteropServices

Module WinApi
    ''' <summary>
    ''' The Point is passed by value, matching the native POINT of two 32-bit integers.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="WindowFromPoint")>
    Private Function WindowFromPoint(ByVal xyPoint As Point) As IntPtr
    End Function
    <DllImport("user32.dll", EntryPoint:="GetWindowRect")>
    Private Function GetWindowRect(ByVal hWnd As IntPtr, ByRef lpRect As RECT) As Boolean
    End Function
    Private Declare Auto Function GetDesktopWindow Lib "user32.dll" () As IntPtr
    <DllImport("kernel32.dll", EntryPoint:="Beep")>
    Public Function Beep(ByVal freq As Integer, ByVal duration As Integer) As Boolean
    End Function

    ''' <summary>
    ''' Field order must stay Left, Top, Right, Bottom to match the native RECT that GetWindowRect
    ''' fills; Right and Bottom lie just past the last pixel.
    ''' </summary>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer

        'Constructor provided for convenience.
        Public Sub New(ByVal pLeft As Integer, ByVal pTop As Integer, ByVal pRight As Integer, ByVal pBottom As Integer)
            Me.Left = pLeft
            Me.Top = pTop
            Me.Right = pRight
            Me.Bottom = pBottom
        End Sub

        Public ReadOnly Property Height() As Integer
            Get
                Return Bottom - Top
            End Get
        End Property

        Public ReadOnly Property Width() As Integer
            Get
                ' Example: Left 10 and Right 110 give a width of 100.
                Return Right - Left
            End Get
        End Property

        Public ReadOnly Property Location() As Point
            Get
                Return New Point(Left, Top)
            End Get
        End Property

        Public ReadOnly Property Size() As Size
            Get
                Return New Size(Width, Height)
            End Get
        End Property

        'Converts RECT to System.Drawing.Rectangle.
        Public Function ToRectangle() As Rectangle
            Return Rectangle.FromLTRB(Left, Top, Right, Bottom)
        End Function

        'Converts RECT to System.Drawing.Rectangle.
        Public Shared Function ToRectangle(ByVal sourceRect As RECT) As Rectangle
            Return Rectangle.FromLTRB(sourceRect.Left, sourceRect.Top, sourceRect.Right, sourceRect.Bottom)
        End Function

        'Converts System.Drawing.Rectangle to RECT.
        Public Shared Function FromRectangle(ByVal r As Rectangle) As RECT
            Return New RECT(r.Left, r.Top, r.Right, r.Bottom)
        End Function
    End Structure

    ''' <summary>
    ''' Compares the topmost windows under the primary screen's top-left and bottom-right pixels.
    ''' One handle for both, other than the desktop's own, means a single window spans the whole
    ''' screen.
    ''' </summary>
    Public Function IsFullscreen() As Boolean

        Dim ptr1 As IntPtr = WindowFromPoint(New Point(0, 0))
        ' Bounds end one past the last pixel, so a 1920 by 1080 screen is probed at (1919, 1079).
        Dim ptr2 As IntPtr = WindowFromPoint(New Point(Screen.PrimaryScreen.Bounds.Width - 1, Screen.PrimaryScreen.Bounds.Height - 1))
        ' And does not short-circuit, so the desktop handle is fetched even when the two handles
        ' differ.
        If ptr1 = ptr2 And ptr1 <> GetDesktopWindow() Then Return True Else Return False

    End Function

End Module

Imports System.Runtime.InteropServices

''' <summary>
''' Animates a form through user32's AnimateWindow when it is shown and when it closes.
''' </summary>
Public Class FormAnimator

    ''' <summary>
    ''' Each member's value goes to AnimateWindow as its effect flags, joined with AW_ACTIVATE when
    ''' the form shows and with AW_HIDE when it closes.
    ''' </summary>
    Public Enum AnimationMethod
        Centre = &H10
    End Enum

    Private Const AW_HIDE As Integer = &H10000
    Private Const AW_ACTIVATE As Integer = &H20000

    <DllImport("user32")>
    Private Shared Function AnimateWindow(ByVal hWnd As IntPtr, ByVal dwTime As Integer, ByVal dwFlags As Integer) As Boolean
    End Function

    Private WithEvents _Form As Form
    Private _Method As AnimationMethod
    Private _Duration As Integer

    ''' <summary>
    ''' Duration is the animation time in milliseconds, and the instance handles the form's events
    ''' itself, so creating it is all a caller does.
    ''' </summary>
    Public Sub New(ByVal Form As Form, ByVal Method As AnimationMethod, ByVal Duration As Integer)
        _Form = Form
        _Method = Method
        _Duration = Duration
    End Sub

    Private Sub _Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles _Form.Load
        ' Load comes before the form first appears, so the window is revealed by the animation.
        AnimateWindow(_Form.Handle, _Duration, _Method Or AW_ACTIVATE)
    End Sub

    Private Sub _Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles _Form.FormClosing
        ' If another handler has cancelled the close, the window stays as it is and nothing is
        ' animated.
        If Not e.Cancel Then AnimateWindow(_Form.Handle, _Duration, _Method Or AW_HIDE)
    End Sub

End Class

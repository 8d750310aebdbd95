' Holds a display string and an associated tag string for one list entry, and returns the display
' string from ToString.
Imports System.Windows.Forms

Public Class ComboItem

    Public Text As String
    Public Tag As String

    Public Sub New(ByVal Text As String, ByVal Tag As String)
        Me.Text = Text
        Me.Tag = Tag

    End Sub

    Public Sub New()
        Me.Text = ""
        Me.Tag = ""
    End Sub

    Public Sub New(ByVal Text As String)
        Me.Text = Text
        Me.Tag = ""

    End Sub

    ''' <summary>
    ''' List and combo controls call ToString to render an item, so Text is what the user sees.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Text
    End Function

End Class

''' <summary>
''' Acts on a leading dash argument: a mailbox prefix opens the inbox, a mailto prefix composes to
''' the next argument, and HandleArgs returns False once it has acted.
''' </summary>
Module Commandline
    Private Const ARG_MAILBOX As String = "mailbox"
    Private Const ARG_MAILTO As String = "mailto"

    Public Function HandleArgs(ByVal args As String()) As Boolean
        ' args must hold at least one element; the match is case-insensitive and by prefix, so
        ' "-MailTo" also counts.
        If args(0).StartsWith("-") Then
            If LCase(Mid(args(0), 2, ARG_MAILBOX.Length)) = ARG_MAILBOX Then
                OpenMailbox()
                Return False
            ElseIf LCase(Mid(args(0), 2, ARG_MAILTO.Length)) = ARG_MAILTO Then
                If args.Length > 1 Then
                    Mailto(args(1))
                End If
                Return False
            End If
        End If
        Return True

    End Function


End Module

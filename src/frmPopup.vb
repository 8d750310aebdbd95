''' <summary>
''' Shows a small borderless notification in the bottom-right corner of the primary screen, in one
''' of three modes chosen at construction: an About view, a new-version notice, or a message view.
''' The message view is fed by ShowEntries and shows one feed entry per timrUpdate tick. The About
''' view cycles four slide panels with tmrAnimation, and the new-version view closes on tmrClose.
''' Callers construct the form with an action and then call the shadowing Show. That Show records
''' the foreground window so the Activated handler can hand focus back. Every close path goes
''' through CloseNotifier, which stops all three timers before closing.
''' </summary>
Public Class frmPopup

    ''' <summary>
    ''' Selects the content mode. NewMessages and None both fall to Case Else in the constructor and
    ''' in Show, so neither starts an info view; message content comes only from ShowEntries.
    ''' </summary>
    Enum FormActions
        About
        NewVersion
        NewMessages
        None
    End Enum

    ''' <summary>
    ''' Set once in the constructor and read by Show to decide which view to start.
    ''' </summary>
    Private CurrFormAction As FormActions

    ''' <summary>
    ''' Order of the four About slides; tmrAnimation_Tick advances 1, 2, 3, 4 and back to 1.
    ''' </summary>
    Private Enum Slides
        Slide1
        Slide2
        Slide3
        Slide4
    End Enum
    ''' <summary>
    ''' Phase of the About animation: Displaying holds the current slide, Changing slides the next
    ''' one in, and DisplayingLast marks the final hold before closing.
    ''' </summary>
    Private Enum SlideAction
        Changing
        Displaying
        DisplayingLast
    End Enum

    Private CurrSlide As Slides
    Private CurrSlideAction As SlideAction

    ''' <summary>
    ''' Timing for the About animation: each slide is held 4000 ms, and a transition moves the
    ''' panels 1 pixel every 15 ms tick.
    ''' </summary>
    Private iDisplayInterval As Integer = 4000
    Private iChangeInterval As Integer = 15
    Private iChangeAmount As Integer = 1
    ''' <summary>
    ''' iMargin insets the container panels in the new-version and message layouts; iAboutMargin is
    ''' the horizontal indent of text inside those panels.
    ''' </summary>
    Private iMargin As Integer = 10
    Private iAboutMargin As Integer = 10

    ''' <summary>
    ''' Created in the Load handler and reused by DrawDialogBorder on every paint.
    ''' </summary>
    Private FormGraphics As Graphics

    ''' <summary>
    ''' Total shown in the "n of total" caption; it is display-only, and the loop stops at the
    ''' collection's Count instead.
    ''' </summary>
    Private _iTotalCount As Integer
    Private _iCurrentEntry As Integer
    Private _EntryCollection As GmailAtomFeed.AtomFeedEntryCollection

    Private _Animator As FormAnimator

    ''' <summary>
    ''' Window that had the foreground when Show was called, restored by the Activated handler.
    ''' </summary>
    Private _CurrentForegroundWindow As IntPtr
    Private Declare Auto Function SetForegroundWindow Lib "user32" Alias "SetForegroundWindow" (ByVal hWnd As IntPtr) As Boolean
    Private Declare Auto Function GetForegroundWindow Lib "user32" Alias "GetForegroundWindow" () As IntPtr


    ''' <summary>
    ''' Switches to the message view and shows the first entry at once. The timer is started first,
    ''' so each later tick advances to the next entry. An empty collection closes the form
    ''' immediately through ShowCurrentSummary.
    ''' </summary>
    Public Sub ShowEntries(ByVal Entries As GmailAtomFeed.AtomFeedEntryCollection, ByVal TotalCount As Integer)
        'Display the messages panel here!
        pnlInfoContainer.Visible = False
        pnlMsgContainer.Visible = True
        PrepareMessagePanel()

        _EntryCollection = Entries
        _iTotalCount = TotalCount
        _iCurrentEntry = 0
        timrUpdate.Start()
        'Now some code to display the entries 1 at a time - timrUpdate.Interval ms (about 4 seconds) and display the message number.
        ShowCurrentSummary()

    End Sub

    ''' <summary>
    ''' Ends the message cycle once the index passes the last entry; otherwise renders the entry at
    ''' the current index.
    ''' </summary>
    Private Sub ShowCurrentSummary()
        If _iCurrentEntry >= _EntryCollection.Count Then
            timrUpdate.Stop()
            Close()
            Exit Sub
        End If

        DisplayEntry(_EntryCollection(_iCurrentEntry))

    End Sub

    Private Sub frmPopup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Anchors the form 5 pixels inside the bottom-right of the primary working area; for
        ' example, a 1920 by 1040 working area and a 347 by 94 form give Top 941 and Left 1568.
        Top = Screen.PrimaryScreen.WorkingArea.Bottom - Height - 5
        Left = Screen.PrimaryScreen.WorkingArea.Right - Width - 5

        ' Load runs during MyBase.Show, so this Graphics exists before Show calls
        ' DrawDialogBorder.
        FormGraphics = Me.CreateGraphics()


    End Sub

    Private Sub timrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timrUpdate.Tick

        ' Advance before rendering; ShowCurrentSummary closes the form when the index reaches the
        ' entry count.
        _iCurrentEntry += 1
        ShowCurrentSummary()
    End Sub

    ''' <summary>
    ''' Fixes the form size before any layout, because every panel position is derived from the
    ''' client rectangle. It then makes only the panels of the chosen action visible.
    ''' </summary>
    Public Sub New(Optional ByVal Action As FormActions = FormActions.None)
        MyBase.New()
        InitializeComponent()
        Width = 347
        Height = 94

        Me.CurrFormAction = Action
        Select Case Action
            Case FormActions.About
                pnlInfoContainer.Visible = True
                pnlNewVersion.Visible = False
                pnlSlide1.Visible = True
                pnlSlide4.Visible = False
                pnlSlide3.Visible = False
                SetAboutPanelPositions()

            Case FormActions.NewVersion
                pnlInfoContainer.Visible = True
                pnlNewVersion.Visible = True
                pnlSlide1.Visible = False
                pnlSlide4.Visible = False
                pnlSlide3.Visible = False
                SetNewVerPanelPositions()

            Case Else
                pnlInfoContainer.Visible = False
                pnlNewVersion.Visible = False
                pnlSlide1.Visible = False
                pnlSlide4.Visible = False
                pnlSlide3.Visible = False
        End Select

        ' The animator is constructed with this form, the Centre method and 400, and is kept for
        ' the form's lifetime.
        _Animator = New FormAnimator(Me, FormAnimator.AnimationMethod.Centre, 400)

    End Sub

    ''' <summary>
    ''' Shadows Form.Show so the previous foreground window is captured before this form is shown
    ''' and can steal activation.
    ''' </summary>
    Public Overloads Sub Show()

        'Remember the current foreground window
        _CurrentForegroundWindow = GetForegroundWindow()

        If Not Me.IsDisposed Then
            MyBase.Show()
        End If

        ' Drawn once immediately; later repaints redraw it through the Paint handler.
        DrawDialogBorder()

        Select Case CurrFormAction
            Case FormActions.About
                ShowAbout()
            Case FormActions.NewVersion
                ShowNewVersion()
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Returns focus to the window captured in Show. The Static counter is kept per form instance,
    ''' so only its first five activations are redirected; later ones leave this form active.
    ''' </summary>
    Private Sub frmPopup_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'reset activation to the previous window (works only like 5 times)
        Static reps As Integer
        If reps < 5 Then
            SetForegroundWindow(_CurrentForegroundWindow)
        End If
        reps += 1

    End Sub

    ''' <summary>
    ''' Runs on every close path, whatever the action was.
    ''' </summary>
    Private Sub frmPopup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Show the version info in notifications list
        frmMain.ShowNewVersionInfo()
    End Sub

    ''' <summary>
    ''' Lays out all four slides, then starts with slide 1 held for iDisplayInterval before the
    ''' first transition.
    ''' </summary>
    Private Sub ShowAbout()

        'Content first!
        SetAboutPanelPositions()

        'Then, the animations...
        CurrSlide = Slides.Slide1
        CurrSlideAction = SlideAction.Displaying
        pnlSlide1.Visible = True
        pnlSlide4.Visible = False
        pnlSlide3.Visible = False
        pnlNewVersion.Visible = False


        tmrAnimation.Interval = iDisplayInterval
        tmrAnimation.Start()
    End Sub

    ''' <summary>
    ''' Lays out the notice and arms tmrClose, whose tick is the only automatic close for this view.
    ''' </summary>
    Private Sub ShowNewVersion()
        SetNewVerPanelPositions()
        pnlSlide1.Visible = False
        pnlSlide4.Visible = False
        pnlSlide3.Visible = False
        pnlNewVersion.Visible = True

        'Start the timer to close the panel
        tmrClose.Start()
    End Sub

    Private Sub frmPopup_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawDialogBorder()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel frame on the client edge. The width and height are reduced by one because
    ''' DrawRectangle covers width+1 pixels, and otherwise the right and bottom lines would fall
    ''' outside the client area. Any drawing exception is swallowed so painting never throws.
    ''' </summary>
    Private Sub DrawDialogBorder()
        'Draw a border...
        Try
            Using Pen As New Pen(Color.FromKnownColor(KnownColor.ControlDarkDark), 1)
                Dim r As Rectangle = Me.ClientRectangle
                r.Width -= 1
                r.Height -= 1
                FormGraphics.DrawRectangle(Pen, r)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds the About layout from the client size. Assuming a 347 by 94 client, the container is
    ''' 327 by 74, the logo is a 74 by 74 square, and each slide is 253 wide beside it. Slides 2 to
    ''' 4 copy slide 1's size and left and start hidden; their Top is set by tmrAnimation_Tick when
    ''' each one is brought in.
    ''' </summary>
    Private Sub SetAboutPanelPositions()
        Dim iMainMargin As Integer = 10
        Dim iAuxMargin As Integer = 10

        With pnlInfoContainer
            .Left = iMainMargin
            .Top = iMainMargin
            .Height = Me.ClientRectangle.Height - (2 * iMainMargin)
            .Width = Me.ClientRectangle.Width - (2 * iMainMargin)
        End With

        With pbLogo
            .Top = pnlInfoContainer.ClientRectangle.Top
            .Left = pnlInfoContainer.ClientRectangle.Left
            .Height = pnlInfoContainer.ClientRectangle.Height
            .Width = .Height
        End With

        With pnlSlide1
            .Visible = True
            .Top = pnlInfoContainer.ClientRectangle.Top
            .Left = pbLogo.Left + pbLogo.Width
            .Height = pbLogo.Height
            .Width = pnlInfoContainer.ClientRectangle.Width - pbLogo.Width
        End With

        'Lots of labels...
        With lblAppName
            .Text = My.Application.Info.Title
            .Top = pnlSlide1.ClientRectangle.Top
            .Left = pnlSlide1.ClientRectangle.Left + iAuxMargin
        End With

        With lblCopyright
            .Text = My.Application.Info.Copyright
            .Top = pnlSlide1.ClientRectangle.Bottom - .Height
            .Left = lblAppName.Left
        End With


        With lblVersion
            .Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
            .Left = lblAppName.Left
            .Top = lblAppName.Top + lblAppName.Height
        End With

        With lblEvraroLink
            .Text = "http://mailnotifier.example"
            .Left = lblAppName.Left
            .Top = CInt(lblVersion.Bottom + ((lblCopyright.Top - lblVersion.Bottom) / 2) - (.Height / 2))
        End With


        With pnlSlide2
            .Visible = False
            .Height = pnlSlide1.Height
            .Width = pnlSlide1.Width
            .Left = pnlSlide1.Left
        End With

        With lblAuthor
            .Top = pnlSlide2.ClientRectangle.Top
            .Left = pnlSlide2.ClientRectangle.Left + iAuxMargin
        End With

        With lblAuthorName
            .Left = lblAuthor.Left
            .Top = lblAuthor.Bottom
        End With




        'Set slide 4
        With pnlSlide4
            .Visible = False
            .Height = pnlSlide1.Height
            .Width = pnlSlide1.Width
            .Left = pnlSlide1.Left
        End With

        'Lots of labels...
        With lblIconsBy
            .Top = pnlSlide4.ClientRectangle.Top
            .Left = pnlSlide4.ClientRectangle.Left + iAuxMargin
        End With

        With lblMarkJames
            .Left = lblIconsBy.Left
            .Top = lblIconsBy.Bottom
        End With

        With lblFamLink
            .Top = pnlSlide4.ClientRectangle.Bottom - .Height
            .Left = lblIconsBy.Left
        End With

        'Set slide 3
        With pnlSlide3
            .Visible = False
            .Height = pnlSlide1.Height
            .Width = pnlSlide1.Width
            .Left = pnlSlide1.Left
        End With

        'Lots of labels...
        With lblThanks
            .Top = pnlSlide4.ClientRectangle.Top
            .Left = pnlSlide4.ClientRectangle.Left + iAuxMargin
        End With

        With lblMaren
            .Left = lblThanks.Left
            .Top = lblThanks.Bottom
        End With

        With lblKjetil
            .Left = lblThanks.Left
            .Top = lblMaren.Bottom
        End With

        With lblDenise
            .Left = lblThanks.Left
            .Top = lblKjetil.Bottom
        End With


    End Sub

    ''' <summary>
    ''' Same container and logo geometry as the About layout. The notice panel fills the space right
    ''' of the logo, and the details label stretches between the header and the download link, which
    ''' is pinned to the bottom.
    ''' </summary>
    Private Sub SetNewVerPanelPositions()
        With pnlInfoContainer
            .Left = iMargin
            .Top = iMargin
            .Height = Me.ClientRectangle.Height - (2 * iMargin)
            .Width = Me.ClientRectangle.Width - (2 * iMargin)
        End With

        With pbLogo
            .Top = pnlInfoContainer.ClientRectangle.Top
            .Left = pnlInfoContainer.ClientRectangle.Left
            .Height = pnlInfoContainer.ClientRectangle.Height
            .Width = .Height
        End With

        With pnlNewVersion
            .Visible = True
            .Top = pnlInfoContainer.ClientRectangle.Top
            .Left = pbLogo.Left + pbLogo.Width
            .Height = pbLogo.Height
            .Width = pnlInfoContainer.ClientRectangle.Width - pbLogo.Width
        End With

        With lblNewVerHeader
            .Text = Language.LanguageStrings.Notifier_NewVersion
            .Top = pnlNewVersion.ClientRectangle.Top
            .Left = pnlNewVersion.ClientRectangle.Left + iAboutMargin
        End With

        With lblDownloadLink
            .Text = Language.LanguageStrings.Notifier_DownloadNowLink
            .Top = pnlNewVersion.ClientRectangle.Bottom - .Height
            .Left = lblNewVerHeader.Left
        End With

        With lblNewVerDetails
            .Text = String.Format(Language.LanguageStrings.Notifier_NewVersionInfo, My.Application.Info.ProductName)
            .Left = lblNewVerHeader.Left
            .Top = lblNewVerHeader.Bottom
            .Height = lblDownloadLink.Top - lblNewVerHeader.Bottom
            .Width = pnlNewVersion.ClientRectangle.Width - iAboutMargin
        End With

    End Sub

    ''' <summary>
    ''' Two-phase state machine. On a Displaying tick, the next slide is parked above the current
    ''' one, at the current top minus its height minus 20, and the timer is switched to the fast
    ''' interval. Each Changing tick moves both panels down by iChangeAmount until the incoming
    ''' slide reaches the container top. For example, a 74-pixel slide starting at 0 - 74 - 20 = -94
    ''' needs 94 ticks of 15 ms. The incoming slide is then snapped exactly to the top, the old one
    ''' is hidden, and the long hold resumes.
    ''' </summary>
    Private Sub tmrAnimation_Tick(sender As Object, e As EventArgs) Handles tmrAnimation.Tick
        Select Case CurrSlideAction
            Case SlideAction.Displaying
                Select Case CurrSlide
                    Case Slides.Slide1
                        pnlSlide2.Top = pnlSlide1.Top - pnlSlide2.Height - 20
                        pnlSlide2.Visible = True
                        tmrAnimation.Interval = iChangeInterval
                        CurrSlideAction = SlideAction.Changing

                    Case Slides.Slide2
                        pnlSlide3.Top = pnlSlide2.Top - pnlSlide3.Height - 20
                        pnlSlide3.Visible = True
                        tmrAnimation.Interval = iChangeInterval
                        CurrSlideAction = SlideAction.Changing

                    Case Slides.Slide3
                        pnlSlide4.Top = pnlSlide3.Top - pnlSlide4.Height - 20
                        pnlSlide4.Visible = True
                        tmrAnimation.Interval = iChangeInterval
                        CurrSlideAction = SlideAction.Changing

                    Case Slides.Slide4
                        pnlSlide1.Top = pnlSlide4.Top - pnlSlide1.Height - 20
                        pnlSlide1.Visible = True
                        tmrAnimation.Interval = iChangeInterval
                        CurrSlideAction = SlideAction.Changing


                End Select

            Case SlideAction.Changing
                Select Case CurrSlide
                    Case Slides.Slide1
                        If pnlSlide2.Top < pnlInfoContainer.ClientRectangle.Top Then
                            pnlSlide2.Top += iChangeAmount
                            pnlSlide1.Top += iChangeAmount
                        Else
                            pnlSlide1.Visible = False
                            CurrSlide = Slides.Slide2
                            pnlSlide2.Top = pnlInfoContainer.ClientRectangle.Top
                            CurrSlideAction = SlideAction.Displaying
                            tmrAnimation.Interval = iDisplayInterval
                        End If

                    Case Slides.Slide2
                        If pnlSlide3.Top < pnlInfoContainer.ClientRectangle.Top Then
                            pnlSlide3.Top += iChangeAmount
                            pnlSlide2.Top += iChangeAmount
                        Else
                            pnlSlide2.Visible = False
                            CurrSlide = Slides.Slide3
                            pnlSlide3.Top = pnlInfoContainer.ClientRectangle.Top
                            CurrSlideAction = SlideAction.Displaying
                            tmrAnimation.Interval = iDisplayInterval
                        End If

                    Case Slides.Slide3
                        If pnlSlide4.Top < pnlInfoContainer.ClientRectangle.Top Then
                            pnlSlide4.Top += iChangeAmount
                            pnlSlide3.Top += iChangeAmount
                        Else
                            pnlSlide3.Visible = False
                            CurrSlide = Slides.Slide4
                            pnlSlide4.Top = pnlInfoContainer.ClientRectangle.Top
                            CurrSlideAction = SlideAction.Displaying
                            tmrAnimation.Interval = iDisplayInterval
                        End If

                    ' The transition from slide 4 back to slide 1 sets DisplayingLast instead of
                    ' Displaying, so the cycle runs through all four slides once, holds slide 1
                    ' again, and then closes.
                    Case Slides.Slide4
                        If pnlSlide1.Top < pnlInfoContainer.ClientRectangle.Top Then
                            pnlSlide1.Top += iChangeAmount
                            pnlSlide4.Top += iChangeAmount
                        Else
                            pnlSlide4.Visible = False
                            CurrSlide = Slides.Slide1
                            pnlSlide1.Top = pnlInfoContainer.ClientRectangle.Top
                            CurrSlideAction = SlideAction.DisplayingLast
                            tmrAnimation.Interval = iDisplayInterval
                        End If

                End Select

            Case SlideAction.DisplayingLast

                tmrAnimation.Stop()
                'Timer will be stopped within the CloseNotifier sub!
                CloseNotifier()


        End Select


    End Sub

    ''' <summary>
    ''' Stops all three timers before Close, so no tick can run against a closing form whichever
    ''' view was active.
    ''' </summary>
    Private Sub CloseNotifier()
        timrUpdate.Stop()
        tmrAnimation.Stop()
        tmrClose.Stop()
        Close()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        CloseNotifier()
    End Sub


    ''' <summary>
    ''' Lays out the message view. pnlMessage's Left is assigned before its Width, so the width
    ''' calculation uses the new Left and the panel ends at the container's right edge.
    ''' </summary>
    Private Sub PrepareMessagePanel()
        With pnlMsgContainer
            .Left = iMargin
            .Top = iMargin
            .Height = Me.ClientRectangle.Height - (2 * iMargin)
            .Width = Me.ClientRectangle.Width - (2 * iMargin)
        End With

        With pbMessage
            .Top = pnlMsgContainer.ClientRectangle.Top
            .Left = pnlMsgContainer.ClientRectangle.Left
        End With

        With pnlMessage
            .Left = pbMessage.Right + iAboutMargin
            .Top = pnlMsgContainer.ClientRectangle.Top
            .Height = pnlMsgContainer.ClientRectangle.Height
            .Width = pnlMsgContainer.ClientRectangle.Width - .Left
        End With
    End Sub

    ''' <summary>
    ''' Builds the caption from a localized format with three placeholders: the 1-based position,
    ''' the total, and the received time. Entries received today show only the short time; older
    ''' ones prepend the short date. For example, the third of 12 entries received today at 14:05
    ''' passes "3", 12 and "14:05".
    ''' </summary>
    Private Sub DisplayEntry(ByVal Entry As GmailAtomFeed.AtomFeedEntry)
        Dim sSeqTime As String = Language.LanguageStrings.Notifier_MsgNumberOfTotalTimeStamp
        Dim sReceivedTime As String
        Dim sFrom As String
        If Entry.Received.Year = Now.Year And Entry.Received.Month = Now.Month And Entry.Received.Day = Now.Day Then
            sReceivedTime = Entry.Received.ToString("t")
        Else
            sReceivedTime = Entry.Received.ToString("d") & " " & Entry.Received.ToString("t")
        End If

        sSeqTime = String.Format(sSeqTime, (_iCurrentEntry + 1).ToString, _iTotalCount, sReceivedTime)

        With lblSeqTime
            .Text = sSeqTime
            .Top = pnlMessage.ClientRectangle.Top
            .Left = pnlMessage.ClientRectangle.Left
        End With

        'Set the contact info...
        If Entry.FromName.Trim = String.Empty Then
            sFrom = Entry.FromEmail.Trim
        Else
            sFrom = Entry.FromName.Trim
        End If

        With lblFrom
            .Top = lblSeqTime.Top
            .Left = lblSeqTime.Right
            ' The sender label starts right after the caption, so it gets only the remaining panel
            ' width before being truncated.
            .Text = FitInLabel(sFrom, pnlMessage.ClientRectangle.Width - .Left, .Font)
        End With

        With lblSubject
            .Text = FitInLabel(Entry.Subject, pnlMessage.ClientRectangle.Width, .Font)
            .Left = lblSeqTime.Left
            .Top = lblFrom.Bottom + 3
        End With

        With lblSummary
            .Text = Entry.Summary
            .Left = lblSeqTime.Left
            .Top = lblSubject.Bottom
            .Width = pnlMessage.ClientRectangle.Width
            ' The summary fills whatever height remains below the subject line.
            .Height = pnlMessage.ClientRectangle.Height - lblSubject.Bottom
        End With

    End Sub

    ''' <summary>
    ''' Truncates text with an ellipsis to fit width w. With ModifyString, MeasureText rewrites the
    ''' string it is given, so the method works on a copy and returns the shortened copy, leaving
    ''' the caller's string unchanged.
    ''' </summary>
    Private Function FitInLabel(ByVal s As String, ByVal w As Integer, ByVal fnt As Font) As String
        Dim sOut As String = String.Copy(s)

        TextRenderer.MeasureText(sOut, fnt, New Size(w, 0), TextFormatFlags.EndEllipsis Or TextFormatFlags.ModifyString)
        Return sOut
    End Function

    ''' <summary>
    ''' Each link opens its target and then closes the notifier.
    ''' </summary>
    Private Sub lblFamLink_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFamLink.MouseClick
        Constants.OpenUrl(FAMFAMFAM_URL)
        CloseNotifier()
    End Sub

    Private Sub lblEvraroLink_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblEvraroLink.MouseClick
        Constants.OpenUrl("http://mailnotifier.example")
        CloseNotifier()
    End Sub

    Private Sub lblDownloadLink_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblDownloadLink.MouseClick
        Constants.OpenUrl("http://mailnotifier.example")
        CloseNotifier()
    End Sub

    ''' <summary>
    ''' Hides the other thanks labels, centres this label vertically in slide 3, and places the
    ''' heart image just to its right, raised by half the heart's height.
    ''' </summary>
    Private Sub lblMaren_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblMaren.MouseClick
        lblDenise.Visible = False
        lblKjetil.Visible = False
        lblThanks.Visible = False

        lblMaren.Top = CInt((pnlSlide3.ClientRectangle.Height / 2) - (lblMaren.Height / 2))
        pbHeart.Left = lblMaren.Right
        pbHeart.Top = CInt((lblMaren.Top - (pbHeart.Height / 2)))
        pbHeart.Visible = True
    End Sub

    ''' <summary>
    ''' Shared handler that closes the notifier on a click on the form or on any of the listed
    ''' panels, pictures and labels.
    ''' </summary>
    Private Sub all_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick, pbHeart.MouseClick, pnlInfoContainer.MouseClick, pnlMsgContainer.MouseClick, lblVersion.MouseClick, lblThanks.MouseClick, lblSummary.MouseClick, lblSubject.MouseClick, lblSeqTime.MouseClick, lblNewVerHeader.MouseClick, lblNewVerDetails.MouseClick, lblMarkJames.MouseClick, lblKjetil.MouseClick, lblFrom.MouseClick, lblDenise.MouseClick, lblCopyright.MouseClick, lblAuthorName.MouseClick, lblAuthor.MouseClick, lblAppName.MouseClick, pnlSlide1.MouseClick, pnlMessage.MouseClick, pnlSlide4.MouseClick, pnlSlide3.MouseClick, pnlNewVersion.MouseClick, pbMessage.MouseClick, pbLogo.MouseClick, lblIconsBy.MouseClick, pnlSlide2.MouseClick
        'Any mouse clicks on the form object will close it...
        CloseNotifier()
    End Sub

End Class

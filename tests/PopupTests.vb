''' <summary>
''' Opens each kind of popup on the shared UI thread and checks its panels and labels there, since
''' controls belong to the thread that created them. The test closes the About popup itself and
''' leaves the NewVersion popup to close on its own.
''' </summary>
Public Class PopupTests

    ''' <summary>
    ''' Show runs on the UI thread, so the popup's handle and timers live on that thread's message
    ''' loop.
    ''' </summary>
    Private Function ShowPopup(ByVal Action As frmPopup.FormActions) As frmPopup
        Return OnUi(Function()
                        Dim Popup As New frmPopup(Action)
                        Popup.Show()
                        Return Popup
                    End Function)
    End Function

    <Fact>
    Public Sub AboutPopupShowsTheProgramsDetails()
        Dim Popup As frmPopup = ShowPopup(frmPopup.FormActions.About)
        OnUi(Sub()
                 Assert.True(Popup.Visible)
                 Assert.True(Popup.pnlSlide1.Visible)
                 Assert.False(Popup.pnlNewVersion.Visible)
                 Assert.Equal("EVRARO Gmail", Popup.lblAppName.Text)
                 Assert.Equal("Copyright © EVRARO Teknikk 2007 - 2008", Popup.lblCopyright.Text)
                 Assert.Equal("Version 1.0.0.0", Popup.lblVersion.Text)
                 Assert.True(Popup.tmrAnimation.Enabled)
                 Popup.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub NewVersionPopupShowsTheNoticeAndClosesItself()
        Language.LoadCurrentLanguage()
        Dim Popup As frmPopup = ShowPopup(frmPopup.FormActions.NewVersion)
        OnUi(Sub()
                 Assert.True(Popup.pnlNewVersion.Visible)
                 Assert.False(Popup.pnlSlide1.Visible)
                 Assert.Equal("New version!", Popup.lblNewVerHeader.Text)
                 Assert.Equal("Download now!", Popup.lblDownloadLink.Text)
                 Assert.Equal("A new version of EVRARO Gmail is available, click the link below to open the download page.", Popup.lblNewVerDetails.Text)
             End Sub)
        ' Nothing closes this popup, so the test passes only if it hides or disposes itself within
        ' 10 seconds.
        WaitFor(Function() Popup.IsDisposed OrElse Not Popup.Visible, 10000)
    End Sub

End Class

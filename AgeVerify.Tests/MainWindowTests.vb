' Drives the full-screen window through simulated swipes, its test menu items, Reset, Exit and
' Configure, checking status text, colours, fields and the result picture. Each test gets a new
' window from WithMainWindow, which ends it with the close button unless the test has already
' disposed it. Pictures are compared only by their top-left pixel against bitmaps embedded in the
' assembly.
Imports OposMSR_CCO

Public Class MainWindowTests

    Private Sub WithMainWindow(ByVal test As Action(Of frmFullScreen))
        WithForm(Of frmFullScreen)(Function(form) form.btnClose, test)
    End Sub

    ''' <summary>
    ''' DirectCast throws unless the image really is a Bitmap.
    ''' </summary>
    Private Shared Function FirstPixel(ByVal image As Image) As Color
        Return DirectCast(image, Bitmap).GetPixel(0, 0)
    End Function

    ''' <summary>
    ''' The resource name is AgeVerify plus the file name, for example AgeVerify.AgeVerify-Reset.bmp
    ''' for "AgeVerify-Reset.bmp".
    ''' </summary>
    Private Shared Function ResourcePixel(ByVal name As String) As Color
        Return FirstPixel(New Bitmap(GetType(frmFullScreen).Assembly.GetManifestResourceStream("AgeVerify." & name)))
    End Function

    <Fact()> Public Sub StartShowsReadyForTheConfiguredDeviceAndFailsForAnUnknownOne()
        WithMainWindow(Sub(form)
                           Assert.Equal(vbNewLine & "Ready to Scan...", form.txtStatus.Text)
                           Assert.True(form.oposMSR1.DeviceEnabled)
                           Assert.Equal(ResourcePixel("AgeVerify-Reset.bmp"), FirstPixel(form.pctResult.Image))
                       End Sub)
        ' With an unknown device name the start-up connect fails, and the runner sets MSR back
        ' before the next test.
        Environment.SetEnvironmentVariable("OPOS_MSR_DEVICES", "OTHER")
        WithMainWindow(Sub(form) Assert.Equal(vbNewLine & "Unable to Connect to Scanner", form.txtStatus.Text))
    End Sub

    <Fact()> Public Sub SwipePaintsGreenForAgeTwentyOneRedBelowAndYellowForBadData()
        WithMainWindow(Sub(form)
                           ' Exactly 21 years to the day gives age 21 and green; one day later,
                           ' below, the age is still 20 and the window turns red.
                           OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-21)))
                           Assert.Equal(Color.Green, form.BackColor)
                           Assert.Equal("Customer OK" & vbNewLine & "to Purchase Alcohol", form.txtStatus.Text)
                           Assert.Equal("21", form.txtAge.Text)
                           Assert.Equal("A1111111", form.txtIDNumber.Text)
                           Assert.Equal("TEST TEST PERSON", form.txtFullName.Text)
                           ' Given PERSON$TEST$TEST, the full name shows the first names before
                           ' the last name, and the city and state come from the front of track 1.
                           Assert.Equal("IRVINE, CA", form.txtAddress2.Text)

                           OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-21).AddDays(1)))
                           Assert.Equal(Color.Red, form.BackColor)
                           Assert.Equal("NO" & vbNewLine & "ALCOHOL" & vbNewLine & "ALLOWED", form.txtStatus.Text)
                           Assert.Equal("20", form.txtAge.Text)

                           ' Text with no usable state or track 2 is reported as a parse error in
                           ' yellow, not as a refusal in red.
                           OPOSMSRClass.Swipe("garbage|garbage")
                           Assert.Equal(Color.Yellow, form.BackColor)
                           Assert.StartsWith("PARSE ERROR", form.txtStatus.Text)
                       End Sub)
    End Sub

    <Fact()> Public Sub TestMenuItemsShowTheValidOrInvalidResult()
        WithMainWindow(Sub(form)
                           form.mnuTestOfAge.PerformClick()
                           ' The test menu items need no swipe: they show age 21 with the valid
                           ' picture and age 20 with the invalid one.
                           Assert.Equal("** TEST **" & vbNewLine & "Customer OK to Purchase Alcohol" & vbNewLine & " ** TEST **", form.txtStatus.Text)
                           Assert.Equal("21", form.txtAge.Text)
                           Assert.Equal(ResourcePixel("AgeVerify-Valid.bmp"), FirstPixel(form.pctResult.Image))

                           form.mnuTestUnderAge.PerformClick()
                           Assert.Equal(Color.Red, form.txtStatus.BackColor)
                           Assert.Equal("20", form.txtAge.Text)
                           Assert.Equal(ResourcePixel("AgeVerify-Invalid.bmp"), FirstPixel(form.pctResult.Image))
                       End Sub)
    End Sub

    <Fact()> Public Sub ResetClearsTheFieldsAndReconnectsTheReader()
        WithMainWindow(Sub(form)
                           OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-30)))
                           form.btnReset.PerformClick()
                           Assert.Equal("", form.txtAge.Text)
                           Assert.Equal("", form.txtFullName.Text)
                           Assert.Equal(Color.White, form.BackColor)
                           Assert.Equal(vbNewLine & "Ready to Scan...", form.txtStatus.Text)

                           ' A swipe after Reset must still be parsed, which shows the reader was
                           ' reconnected and enabled again.
                           OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-30)))
                           Assert.Equal("30", form.txtAge.Text)
                       End Sub)
    End Sub

    <Fact()> Public Sub ExitReleasesTheReaderAndClosesTheWindow()
        Dim form As New frmFullScreen
        form.Show()
        form.btnClose.PerformClick()
        Assert.True(form.IsDisposed)
        ' Exit must release the claim and leave the control in state 1, even after the form is
        ' disposed.
        Assert.False(form.oposMSR1.Claimed)
        Assert.Equal(1, form.oposMSR1.CtlState)
    End Sub

    <Fact()> Public Sub ConfigureClosesTheReaderForTheDialogAndReopensItAfter()
        WithMainWindow(Sub(form)
                           ' This starts as True so the assertion fails if the timer never ran and
                           ' never recorded the real state.
                           Dim claimedDuringDialog As Boolean = True
                           Dim dialogLog As String = Nothing
                           ' The dialog is modal, so the Configure click blocks until this timer
                           ' callback reads the state and clicks the dialog's Close.
                           WhenShown(Function(shown) TypeOf shown Is frmAgeVerifyConfig,
                                     Sub(shown)
                                         Dim dialog As frmAgeVerifyConfig = DirectCast(shown, frmAgeVerifyConfig)
                                         claimedDuringDialog = form.oposMSR1.Claimed
                                         dialogLog = dialog.txtText.Text
                                         dialog.btnClose.PerformClick()
                                     End Sub)
                           form.mnuConfigure.PerformClick()
                           Assert.False(claimedDuringDialog)
                           ' An unclaimed reader in the window, together with a ready log in the
                           ' dialog, means the window gave up the device before the dialog opened
                           ' it.
                           Assert.StartsWith("Ready to scan...", dialogLog)
                           Assert.True(form.oposMSR1.Claimed)
                           ' After the dialog closes, the window claims the reader again and shows
                           ' its ready text.
                           Assert.Equal(vbNewLine & "Ready to Scan...", form.txtStatus.Text)
                       End Sub)
    End Sub

End Class

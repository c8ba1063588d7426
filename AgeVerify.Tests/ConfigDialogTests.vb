' Drives the configuration dialog through simulated swipes and its buttons, checking the log box,
' the four track boxes, the parsed fields and the saved config file. Each test gets a newly shown
' dialog from WithDialog, which leaves it through the Close button unless the test has already
' disposed it. Tests that change OPOS_MSR_DEVICES rely on the runner setting it back to MSR before
' the next Fact.
Imports OposMSR_CCO

Public Class ConfigDialogTests

    Private Sub WithDialog(ByVal test As Action(Of frmAgeVerifyConfig))
        WithForm(Of frmAgeVerifyConfig)(Function(dialog) dialog.btnClose, test)
    End Sub

    <Fact()> Public Sub OpeningLogsReadyOrTheOpenAndClaimCodes()
        WithDialog(Sub(dialog) Assert.Equal("Ready to scan..." & vbCrLf, dialog.txtText.Text))
        ' Once the device list holds a name other than the configured MSR, opening fails, and the
        ' log must show both result codes on consecutive lines.
        Environment.SetEnvironmentVariable("OPOS_MSR_DEVICES", "OTHER")
        WithDialog(Sub(dialog)
                       Assert.StartsWith("Unable to Claim Device", dialog.txtText.Text)
                       Assert.Contains("Open: 109" & vbCrLf & "Claim: 101", dialog.txtText.Text)
                   End Sub)
    End Sub

    <Fact()> Public Sub SwipeShowsTheFourTracksAndLogsTheAge()
        WithDialog(Sub(dialog)
                       ' The swipe string separates tracks with '|': CardSwipe supplies tracks 1
                       ' and 2, and the appended 333 and 444 fill tracks 3 and 4.
                       OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-30)) & "|333|444")
                       Assert.Equal("CAIRVINE^PERSON$TEST$TEST^1234 TEST STREET^  ", dialog.txtTrack1.Text)
                       ' Only this prefix is fixed, because the birth date after the 2807 expiry
                       ' moves with today's date.
                       Assert.StartsWith("999999011111111=2807", dialog.txtTrack2.Text)
                       Assert.Equal("333", dialog.txtTrack3.Text)
                       Assert.Equal("444", dialog.txtTrack4.Text)
                       Assert.Contains("AGE: 30 Customer OK to buy alcohol", dialog.txtText.Text)
                       ' A birth date exactly 20 years back gives age 20, and that age gets the
                       ' refusal line instead of the OK line.
                       OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-20)))
                       Assert.Contains("AGE: 20 NO ALCOHOL ALLOWED", dialog.txtText.Text)
                   End Sub)
    End Sub

    <Fact()> Public Sub TestFillsTheSampleThenParsesTypedTracksAndLogsBadOnes()
        WithDialog(Sub(dialog)
                       ' Buttons on an unselected tab page are not visible, and PerformClick
                       ' ignores a button that cannot be selected, so the tab is brought forward
                       ' first.
                       dialog.tbMSRControl.SelectedTab = dialog.TabPage3
                       dialog.btnTest.PerformClick()
                       ' The first click only fills a sample track 2 and leaves the log at its
                       ' ready line. After '=', 0912 is the expiry and the birth date is this year
                       ' minus 21, month 99 and day 12. Month 99 takes the expiry month, so the
                       ' sample holder was born on 12 December 21 years back.
                       Assert.Equal("636014025527823=0912" & (Date.Now.Year - 21) & "9912", dialog.txtTrack2.Text)
                       Assert.Equal("Ready to scan..." & vbCrLf, dialog.txtText.Text)

                       ' The second click parses the sample. The 02 after the six-digit IIN
                       ' becomes B, just as 01 becomes A in MSRDataTests. The age is read back
                       ' rather than fixed because it depends on whether 12 December has passed.
                       dialog.btnTest.PerformClick()
                       Assert.Equal("B5527823", dialog.txtIDNumber.Text)
                       Assert.Contains("AGE: " & dialog.txtAge.Text & " ", dialog.txtText.Text)

                       ' A track 1 that starts with digits instead of a two-letter state fails to
                       ' parse, and the dialog logs the message rather than letting it escape.
                       dialog.txtTrack1.Text = "12IRVINE^A$B^C^"
                       dialog.btnTest.PerformClick()
                       Assert.Contains("Error: Invalid card type.", dialog.txtText.Text)
                   End Sub)
    End Sub

    <Fact()> Public Sub ClearEmptiesTheLog()
        WithDialog(Sub(dialog)
                       dialog.tbMSRControl.SelectedTab = dialog.TabPage3
                       dialog.btnClear.PerformClick()
                       Assert.Equal("", dialog.txtText.Text)
                   End Sub)
    End Sub

    <Fact()> Public Sub SaveWritesTheDeviceNameIntoTheConfigAndWarns()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        ' The assertion reads the config from the current directory, so a copy of the shipped
        ' config is placed in a throwaway folder that becomes the current directory.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AgeVerify.exe.config"), IO.Path.Combine(folder, "AgeVerify.exe.config"))
        Dim previous As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = folder
        Try
            Dim warned As Boolean = False
            WithDialog(Sub(dialog)
                           dialog.txtDevice.Text = " MSR2 "
                           ' Save shows a modal warning that blocks PerformClick. The timer finds
                           ' that other visible form, records the warning and closes it so the
                           ' click can return.
                           WhenShown(Function(shown) Not TypeOf shown Is frmAgeVerifyConfig,
                                     Sub(shown)
                                         warned = True
                                         shown.Close()
                                     End Sub)
                           dialog.btnSave.PerformClick()
                       End Sub)
            Assert.True(warned)
            ' The spaces typed around the device name must be trimmed before the value is written.
            Assert.Contains("key=""OPOSDeviceName"" value=""MSR2""", IO.File.ReadAllText("AgeVerify.exe.config"))
        Finally
            ' The old directory is restored first, so the temporary folder is no longer current
            ' when it is deleted.
            Environment.CurrentDirectory = previous
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact()> Public Sub ResetClearsTheFieldsAndTracksAndReopensTheReader()
        WithDialog(Sub(dialog)
                       OPOSMSRClass.Swipe(CardSwipe(Date.Today.AddYears(-30)))
                       dialog.btnReset.PerformClick()
                       Assert.Equal("", dialog.txtTrack1.Text)
                       Assert.Equal("", dialog.txtFullName.Text)
                       Assert.EndsWith("Released and closed." & vbCrLf & "Ready to scan..." & vbCrLf, dialog.txtText.Text)
                       ' Reset closes the reader and opens it again, so the reader is claimed once
                       ' more after the two log lines.
                       Assert.True(dialog.oposMSR1.Claimed)
                   End Sub)
    End Sub

    <Fact()> Public Sub CloseReleasesTheReaderAndClosesTheDialog()
        Dim dialog As New frmAgeVerifyConfig
        dialog.Show()
        dialog.btnClose.PerformClick()
        Assert.True(dialog.IsDisposed)
        ' Close must leave the reader control in state 1 even though the form is already disposed.
        Assert.Equal(1, dialog.oposMSR1.CtlState)
    End Sub

End Class

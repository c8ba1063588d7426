''' <summary>
''' Verifies a customer's age from a swiped ID card's magnetic stripe through an OPOS magnetic
''' stripe reader control, and lets the user change which reader device the program opens. On load,
''' the device name is read from the application config and the reader is opened, claimed and
''' enabled. Each swipe raises a data event that copies the tracks into a fresh MSRData, parses
''' them, and shows either the parsed fields with a green or red alcohol verdict or a yellow parse
''' error. Reset closes and reopens the reader, the test button parses typed-in or sample tracks,
''' and Save rewrites the device name in the config file.
''' </summary>
Public Class frmAgeVerifyConfig

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the parsed card; it is replaced by a new instance on every swipe or test parse so no
    ''' fields carry over from the previous card.
    ''' </summary>
    Dim m_MSR As MSRData = New MSRData

    Private Sub frmAgeVerifyConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txtText.Text = ""

        txtDevice.Text = GetDeviceName()

        'Initialize the OPOS control to the designated device name
        OpenDevice()

    End Sub

    Private Sub OpenDevice()

        Dim openResult As Int32
        Dim claimResult As Int32

        'Open the MSR control with the correct device name.
        With oposMSR1
            ' Data events and enabling are set whether or not open and claim succeed; only both
            ' results being zero counts as ready.
            openResult = .Open(txtDevice.Text)
            claimResult = .ClaimDevice(1000)
            .DeviceEnabled = True
            .DataEventEnabled = True
            If openResult = 0 And claimResult = 0 Then
                txtStatus.Text = "Ready to scan..."
                txtStatus.BackColor = System.Drawing.Color.White
                txtStatus.ForeColor = System.Drawing.Color.Black
                txtAge.BackColor = System.Drawing.Color.White
                txtAge.ForeColor = System.Drawing.Color.Black
                'Device is ready for scanning
                txtText.Text &= txtStatus.Text & vbCrLf
            Else
                'Device is NOT ready for scanning - disable all unneccessary elements
                'If this happens, then the OCX control is in a broken state and the user will have to restart the program.
                txtText.Text &= "Unable to Claim Device" & vbCrLf & "======================" & vbCrLf _
                & "Open: " & openResult & vbCrLf & "Claim: " & claimResult & vbCrLf
                ' On failure the raw open and claim codes are logged above so the user can see
                ' which step failed before the control is released and closed.
                .ReleaseDevice()
                .Close()
            End If
        End With
    End Sub

    Private Sub CloseAndRelease()
        ' Release and close happen only when the device is enabled; the log line is written in
        ' both cases.
        If oposMSR1.DeviceEnabled = True Then
            oposMSR1.ReleaseDevice()
            oposMSR1.Close()
        End If

        txtText.Text &= "Released and closed." & vbCrLf
    End Sub

    Private Sub ResetMSR()
        CloseAndRelease()
        OpenDevice()
    End Sub

    Private Function GetDeviceName() As String
        Dim oAppReader As System.Configuration.AppSettingsReader = New _
            System.Configuration.AppSettingsReader()

        ' AppSettingsReader throws if the OPOSDeviceName key is absent from appSettings, so
        ' loading depends on that key being present.
        Return oAppReader.GetValue("OPOSDeviceName", GetType(String))
    End Function

    Private Sub SetDeviceName()
        Dim doc As System.Xml.XmlDocument = New System.Xml.XmlDocument
        doc.XmlResolver = Nothing
        ' The relative file name resolves against the current working directory, not necessarily
        ' the executable's folder.
        doc.Load("AgeVerify.exe.config")

        Dim node As System.Xml.XmlNode = doc.SelectSingleNode("configuration/appSettings/add[@key='OPOSDeviceName']")
        ' Expects an add element with that key; if none exists the node is Nothing and this line
        ' throws.
        node.Attributes("value").Value = txtDevice.Text.Trim
        doc.Save("AgeVerify.exe.config")

        GetDeviceName()
    End Sub

    Private Sub ParseLicense()
        Try
            ' Parsing failures are caught and their message is passed on; an empty message means
            ' success to DisplayResults.
            m_MSR.ParseUSLicense()
            DisplayResults(String.Empty)
        Catch ex As Exception
            DisplayResults(ex.Message)
        End Try
    End Sub

    Private Sub DisplayResults(ByVal Message As String)
        If Message = String.Empty Then
            txtDOB.Text = m_MSR.BirthDate.ToString("MM/dd/yyyy")
            txtAge.Text = m_MSR.Age().ToString
            txtState.Text = m_MSR.State
            txtIDNumber.Text = m_MSR.DriversLicenseNumber
            txtExpires.Text = m_MSR.ExpirationDate
            ' Collapses the double space left by an empty middle name, e.g. "JOHN  SMITH" becomes
            ' "JOHN SMITH".
            txtFullName.Text = String.Format("{0} {1} {2}", m_MSR.FirstName, m_MSR.MiddleName, m_MSR.LastName).Replace("  ", " ")
            txtAddress1.Text = m_MSR.StreetAddress
            txtAddress2.Text = String.Format("{0}, {1}", m_MSR.City, m_MSR.State)
            Me.BackColor = SystemColors.Control

            ' The verdict turns on Age being at least 21: 21 gives green, 20 gives red. The age
            ' box copies the status colors below.
            If m_MSR.Age >= 21 Then
                txtStatus.BackColor = Color.Green
                txtStatus.ForeColor = Color.White
                txtStatus.Text = "Customer OK to buy alcohol"
            Else
                txtStatus.BackColor = Color.Red
                txtStatus.ForeColor = Color.White
                txtStatus.Text = "NO ALCOHOL ALLOWED"
            End If

            txtAge.BackColor = txtStatus.BackColor
            txtAge.ForeColor = txtStatus.ForeColor
            txtText.Text &= "AGE: " & m_MSR.Age().ToString & " " & txtStatus.Text & vbCrLf
        Else
            txtStatus.BackColor = Color.Yellow
            ' The whole form turns yellow so a failed read stands out from a completed verdict.
            Me.BackColor = txtStatus.BackColor
            txtStatus.Text = "PARSE ERROR - UNABLE TO VERIFY MAGNETIC STRIP" & vbCrLf

            txtText.Text &= ""
            txtText.Text &= "==============================" & vbCrLf
            txtText.Text &= "PARSE ERROR - UNABLE TO VERIFY MAGNETIC STRIP" & vbCrLf
            txtText.Text &= "==============================" & vbCrLf
            txtText.Text &= "Error: " & Message & vbCrLf
            txtText.Text &= "==============================" & vbCrLf

        End If

    End Sub

    Private Sub ResetForm()
        ' Reopening the reader before clearing the fields gives the user a fresh device state as
        ' well as a blank form.
        ResetMSR()
        txtDOB.Text = ""
        txtAge.Text = ""
        txtState.Text = ""
        txtIDNumber.Text = ""
        txtExpires.Text = ""
        txtFullName.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        Me.BackColor = SystemColors.Control
        ResetDebug()
    End Sub

    Private Sub ResetDebug()
        txtTrack1.Text = ""
        txtTrack2.Text = ""
        txtTrack3.Text = ""
        txtTrack4.Text = ""
    End Sub

    Private Sub oposMSR1_DataEvent(ByVal sender As Object, ByVal e As AxOposMSR_CCO._IOPOSMSREvents_DataEventEvent) Handles oposMSR1.DataEvent
        ' Each swipe fills a new MSRData with all four tracks and mirrors them into the debug
        ' boxes before parsing.
        m_MSR = New MSRData
        m_MSR.Track1Data = oposMSR1.Track1Data.ToString
        m_MSR.Track2Data = oposMSR1.Track2Data.ToString
        m_MSR.Track3Data = oposMSR1.Track3Data.ToString
        m_MSR.Track4Data = oposMSR1.Track4Data.ToString
        txtTrack1.Text = oposMSR1.Track1Data.ToString
        txtTrack2.Text = oposMSR1.Track2Data.ToString
        txtTrack3.Text = oposMSR1.Track3Data.ToString
        txtTrack4.Text = oposMSR1.Track4Data.ToString

        ParseLicense()
        ' The reader turns data events off when it delivers one; turn them on for the next swipe.
        oposMSR1.DataEventEnabled = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        'If the device is opened, then close and release the device before exiting.
        If oposMSR1.DeviceEnabled = True Then
            oposMSR1.ReleaseDevice()
            oposMSR1.Close()
        End If
        Me.Close()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetForm()
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        ' The button has two modes: with both track boxes filled it parses their text, otherwise
        ' it only fills in sample tracks, so a second click is needed to parse them.
        If txtTrack1.Text.Trim <> String.Empty AndAlso _
            txtTrack2.Text.Trim <> String.Empty Then
            m_MSR = New MSRData
            m_MSR.Track1Data = txtTrack1.Text
            m_MSR.Track2Data = txtTrack2.Text

            ParseLicense()
        Else
            txtTrack1.Text = "CAIRVINE^PERSON$TEST$A^1234 MAIN STREET #A123^  "
            ' The year inserted into the sample track is 21 years before the current year.
            txtTrack2.Text = "636014025527823=0912" & Year(Date.Now) - 21 & "9912"
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        txtText.Text = ""
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The running form keeps the reader it already opened; the new name is only read from the
        ' config on the next start.
        SetDeviceName()
        MessageBox.Show("You must restart the application for your change to take effect.", "CyvoFen Age Verification", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub
End Class

Imports System.Configuration
Imports System.IO

''' <summary>
''' Full-screen age check: each card swipe or test swipe replaces m_MSR, parses it and paints the
''' form green (21 or older), red (under 21) or yellow (parse error).
''' </summary>
Public Class frmFullScreen

    ' MSRData help tell us whats in the MSR
    Dim m_MSR As New MSRData

    <STAThread()> Public Shared Sub Main()
        Application.Run(New frmFullScreen)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub FullScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_MSR.OPOSDeviceName = GetDeviceName()
        UpdatePanelPosition()
        OpenDevice()
        SetImageFromResource(0)
    End Sub

    Private Sub UpdatePanelPosition()
        ' Centres the panel on the form; for example, a form 600 high and a panel 590 high give
        ' Top = 5.
        pnlContainer.Top = CInt((Me.Height / 2) - (pnlContainer.Height / 2))
        pnlContainer.Left = CInt((Me.Width / 2) - (pnlContainer.Width / 2))
    End Sub

    Private Function GetDeviceName() As String
        Dim appSettings As AppSettingsReader = New AppSettingsReader()
        ' AppSettingsReader throws if the OPOSDeviceName key is missing from the configuration.
        Return CStr(appSettings.GetValue("OPOSDeviceName", GetType(String)))
    End Function

    ''' <summary>
    ''' State 1 shows the valid image, -1 the invalid image, and any other value the reset image.
    ''' </summary>
    Private Sub SetImageFromResource(ByVal State As Integer)

        Dim bm As Bitmap
        Dim resource As String = "AgeVerify-Reset.bmp"
        Select Case State
            Case 1
                ' Sign valid
                resource = "AgeVerify-Valid.bmp"
            Case -1
                ' Parse failure
                resource = "AgeVerify-Invalid.bmp"
        End Select

        ' The name must match the embedded resource name exactly, including the "AgeVerify."
        ' prefix. If no resource matches, the stream is Nothing and creating the Bitmap fails.
        resource = "AgeVerify." & resource
        Dim resourceStream As Stream = Me.GetType.Assembly.GetManifestResourceStream(resource)
        bm = New Bitmap(resourceStream)
        ' The stream stays open, as the bitmap reads from it for its whole life; the previous
        ' bitmap is released.
        Dim previous As Image = pctResult.Image
        pctResult.Image = bm
        If previous IsNot Nothing Then previous.Dispose()

    End Sub

    Private Sub OpenDevice()
        m_MSR.OPOSDeviceName = GetDeviceName()

        Dim claimResult As Integer = 0 'success return value
        Dim openResult As Integer = 0

        With oposMSR1
            openResult = .Open(m_MSR.OPOSDeviceName)
            ' The OPOS claim timeout is in milliseconds.
            claimResult = .ClaimDevice(1000)
            .DeviceEnabled = True       'Enable Device
            ' Without this, the control raises no DataEvent for a swipe.
            .DataEventEnabled = True    'Enable data read.

            ' Both Open and ClaimDevice must return 0, the OPOS success code, before the form
            ' shows the ready state.
            If openResult = 0 AndAlso claimResult = 0 Then
                txtStatus.Text = vbNewLine & "Ready to Scan..."
                txtStatus.BackColor = Color.White
                txtStatus.ForeColor = Color.Black
                txtAge.BackColor = Color.White
                txtAge.ForeColor = Color.Black
            Else
                'Show failure
                txtStatus.Text = vbNewLine & "Unable to Connect to Scanner"
                .ReleaseDevice()     'Release device
                .Close()             'Close device
            End If
        End With
    End Sub

    Private Sub CloseAndRelease()
        ' Only an enabled device is released and closed; otherwise this does nothing.
        If oposMSR1.DeviceEnabled = True Then
            'Release device
            oposMSR1.ReleaseDevice()
            'Close device
            oposMSR1.Close()
        End If
    End Sub

    Private Sub ResetMSR()
        ' Release old connection
        CloseAndRelease()
        ' Connect again
        OpenDevice()
    End Sub

    Private Sub ParseLicense()
        Try
            ' Any exception from parsing reaches DisplayResults as a non-empty message, which
            ' shows the yellow parse-error screen.
            m_MSR.ParseUSLicense()
            DisplayResults(String.Empty)
        Catch ex As Exception
            DisplayResults(ex.Message)
        End Try
    End Sub

    Private Sub DisplayResults(ByVal Message As String)
        If Message = String.Empty Then
            txtDOB.Text = m_MSR.BirthDate.ToString("MM/dd/yyyy")
            txtAge.Text = m_MSR.Age.ToString
            txtState.Text = m_MSR.State
            txtIDNumber.Text = m_MSR.DriversLicenseNumber
            ' Expiration format is not consistent everywhere.  So, display as is
            txtExpires.Text = m_MSR.ExpirationDate
            ' Removes the double space left when the middle name is empty, so "A  B" becomes "A
            ' B".
            txtFullName.Text = String.Format("{0} {1} {2}", m_MSR.FirstName, m_MSR.MiddleName, m_MSR.LastName).Replace("  ", " ")
            txtAddress1.Text = m_MSR.StreetAddress
            txtAddress2.Text = String.Format("{0}, {1}", m_MSR.City, m_MSR.State)

            'Some ID's only have first 20 characters, and not even full zip, so no way to verify address

            If m_MSR.Age >= 21 Then
                ' Diplay Valid Sign
                SetImageFromResource(1)
                txtStatus.BackColor = System.Drawing.Color.Green
                txtStatus.ForeColor = System.Drawing.Color.White
                txtStatus.Text = String.Format("Customer OK{0}to Purchase Alcohol", vbNewLine)
            Else
                'Display No Ale  Sign
                SetImageFromResource(-1)
                txtStatus.BackColor = System.Drawing.Color.Red
                txtStatus.ForeColor = System.Drawing.Color.White
                txtStatus.Text = String.Format("NO{0}ALCOHOL{0}ALLOWED", vbNewLine)
            End If

            'Always make Status Box match Age Box
            txtAge.BackColor = txtStatus.BackColor
            txtAge.ForeColor = txtStatus.ForeColor
            ' .. and the background of the form
            Me.BackColor = txtStatus.BackColor
        Else
            ' Unable to parse MSR, stop processing
            txtStatus.BackColor = Color.Yellow
            ' .. and the background of the form
            Me.BackColor = txtStatus.BackColor
            txtStatus.Text = "PARSE ERROR" & vbNewLine & "UNABLE TO VERIFY" & vbNewLine & "MAGNETIC STRIP"
            SetImageFromResource(-1)
        End If

    End Sub

    Private Sub ResetForm()
        ' Reconnects the reader before the fields are cleared.
        ResetMSR()
        txtDOB.Text = ""
        txtAge.Text = ""
        txtState.Text = ""
        txtIDNumber.Text = ""
        txtExpires.Text = ""
        txtFullName.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        Me.BackColor = Color.White
        txtStatus.BackColor = Color.White
        txtStatus.ForeColor = Color.Black
        txtAge.BackColor = Color.White
        SetImageFromResource(0)
    End Sub

    Private Sub DoTest(ByVal OfAge As Boolean)
        ' Reset to new object
        m_MSR = New MSRData
        'Fill-in fake track 1 and track 2 data
        m_MSR.Track1Data = "CAIRVINE^PERSON$TEST$TEST^1234 TEST STREET^  "
        'Base test on right now so sample expires this year
        Dim dtNow As DateTime = System.DateTime.Now
        'Assume of age, than Subtract 21 years, and if not of age, add one day back to make under age
        Dim dateOfBirth As DateTime = dtNow.Date.AddYears(-21)
        ' One day short of the 21st birthday, so the customer is still 20.
        If Not OfAge Then dateOfBirth = dateOfBirth.AddDays(1)

        ' After "=" come 12 characters: the two-digit current year, the birth month, the
        ' four-digit birth year, "99" and the birth day.
        m_MSR.Track2Data = String.Format("999999011111111={0}{1}{2}99{3}", dtNow.ToString("yy"), dateOfBirth.ToString("MM"), dateOfBirth.Year, dateOfBirth.ToString("dd"))

        'process Driver's License
        ParseLicense()

        'Display the results
        txtStatus.Text = "** TEST **" & vbNewLine & txtStatus.Text.Replace(vbNewLine, " ") & vbNewLine & " ** TEST **"
    End Sub

    ''' <summary>
    ''' A new MSRData for each swipe keeps fields from an earlier card from carrying over.
    ''' </summary>
    Private Sub oposMSR1_DataEvent(ByVal sender As Object, ByVal e As AxOposMSR_CCO._IOPOSMSREvents_DataEventEvent) Handles oposMSR1.DataEvent
        'Get new instance for 2nd-nth tests
        m_MSR = New MSRData
        'Get Track1 data
        m_MSR.Track1Data = oposMSR1.Track1Data.ToString() 'field seperator ^ first 4 bytes char SS, last 12 Char control
        'Get Track2 data
        m_MSR.Track2Data = oposMSR1.Track2Data.ToString() 'field seperator = first 12 bytes char SS, last 20 Char control
        'Get Track3 data
        m_MSR.Track3Data = oposMSR1.Track3Data.ToString()
        'Get Track4 data
        m_MSR.Track4Data = oposMSR1.Track4Data.ToString()

        'process Driver's License
        ParseLicense()
        ' The reader turns data events off when it delivers one; turn them on for the next swipe.
        oposMSR1.DataEventEnabled = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Errors are ignored here so Exit always closes the form.
        Try
            If oposMSR1.DeviceEnabled = True Then
                'Release device
                oposMSR1.ReleaseDevice()
                'Close device
                oposMSR1.Close()
            End If
        Catch ex As Exception
            ' Do not worry about errors during shutdown
        End Try
        Me.Close()
    End Sub

    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        ResetForm()
    End Sub

    Private Sub mnuTestOfAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestOfAge.Click
        DoTest(True)
    End Sub

    Private Sub mnuTestUnderAge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTestUnderAge.Click
        DoTest(False)
    End Sub

    ''' <summary>
    ''' The reader is closed while the dialog is open. ResetForm then reopens it, and OpenDevice
    ''' reads the device name from the configuration again.
    ''' </summary>
    Private Sub mnuConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigure.Click
        'Used for presenting a configuration screen that others can easily be added to
        Dim frm As New frmAgeVerifyConfig
        ' Close device connection for configuration
        CloseAndRelease()
        ' Add configuration screen(s)
        frm.ShowDialog()
        ' Re-open
        ResetForm()
        'dispose of memory used for configuration screen
        frm.Dispose()
        frm = Nothing
    End Sub

End Class

Partial Class frmAgeVerifyConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents oposMSR1 As AxOposMSR_CCO.AxOPOSMSR
    Friend WithEvents txtDevice As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents tbMSRControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtTrack1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTrack2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTrack3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTrack4 As System.Windows.Forms.TextBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents txtText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents grpID As System.Windows.Forms.GroupBox
    Friend WithEvents grpAge As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtDOB As System.Windows.Forms.TextBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents txtExpires As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnSave As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAgeVerifyConfig))
        Me.btnClose = New System.Windows.Forms.Button
        Me.oposMSR1 = New AxOposMSR_CCO.AxOPOSMSR
        Me.txtDevice = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnReset = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.btnTest = New System.Windows.Forms.Button
        Me.tbMSRControl = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.btnSave = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.txtText = New System.Windows.Forms.TextBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.txtTrack4 = New System.Windows.Forms.TextBox
        Me.txtTrack3 = New System.Windows.Forms.TextBox
        Me.txtTrack2 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTrack1 = New System.Windows.Forms.TextBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpAge = New System.Windows.Forms.GroupBox
        Me.txtDOB = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.grpID = New System.Windows.Forms.GroupBox
        Me.txtExpires = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtIDNumber = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.oposMSR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbMSRControl.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpAge.SuspendLayout()
        Me.grpID.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(328, 312)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 40)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "&Close"
        '
        'oposMSR1
        '
        Me.oposMSR1.Enabled = True
        Me.oposMSR1.Location = New System.Drawing.Point(16, 296)
        Me.oposMSR1.Name = "oposMSR1"
        Me.oposMSR1.OcxState = CType(resources.GetObject("oposMSR1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.oposMSR1.Size = New System.Drawing.Size(48, 40)
        Me.oposMSR1.TabIndex = 3
        '
        'txtDevice
        '
        Me.txtDevice.Location = New System.Drawing.Point(128, 22)
        Me.txtDevice.Name = "txtDevice"
        Me.txtDevice.Size = New System.Drawing.Size(248, 20)
        Me.txtDevice.TabIndex = 0
        Me.txtDevice.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "OPOS Device Name"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(240, 312)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 40)
        Me.btnReset.TabIndex = 0
        Me.btnReset.Text = "&Reset"
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(216, 232)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.TabIndex = 5
        Me.btnTest.Text = "&Test Data"
        '
        'tbMSRControl
        '
        Me.tbMSRControl.Controls.Add(Me.TabPage2)
        Me.tbMSRControl.Controls.Add(Me.TabPage3)
        Me.tbMSRControl.Controls.Add(Me.TabPage1)
        Me.tbMSRControl.Location = New System.Drawing.Point(8, 8)
        Me.tbMSRControl.Name = "tbMSRControl"
        Me.tbMSRControl.SelectedIndex = 0
        Me.tbMSRControl.Size = New System.Drawing.Size(392, 296)
        Me.tbMSRControl.TabIndex = 7
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnSave)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtDevice)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(384, 270)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Configuration"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(288, 216)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 32)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txtText)
        Me.TabPage3.Controls.Add(Me.btnClear)
        Me.TabPage3.Controls.Add(Me.txtTrack4)
        Me.TabPage3.Controls.Add(Me.txtTrack3)
        Me.TabPage3.Controls.Add(Me.txtTrack2)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.txtTrack1)
        Me.TabPage3.Controls.Add(Me.btnTest)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(384, 270)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Debug"
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(8, 136)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtText.Size = New System.Drawing.Size(368, 88)
        Me.txtText.TabIndex = 4
        Me.txtText.Text = ""
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(296, 232)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.TabIndex = 6
        Me.btnClear.Text = "C&lear Log"
        '
        'txtTrack4
        '
        Me.txtTrack4.Location = New System.Drawing.Point(64, 103)
        Me.txtTrack4.Name = "txtTrack4"
        Me.txtTrack4.Size = New System.Drawing.Size(312, 20)
        Me.txtTrack4.TabIndex = 3
        Me.txtTrack4.Text = ""
        '
        'txtTrack3
        '
        Me.txtTrack3.Location = New System.Drawing.Point(64, 74)
        Me.txtTrack3.Name = "txtTrack3"
        Me.txtTrack3.Size = New System.Drawing.Size(312, 20)
        Me.txtTrack3.TabIndex = 2
        Me.txtTrack3.Text = ""
        '
        'txtTrack2
        '
        Me.txtTrack2.Location = New System.Drawing.Point(64, 45)
        Me.txtTrack2.Name = "txtTrack2"
        Me.txtTrack2.Size = New System.Drawing.Size(312, 20)
        Me.txtTrack2.TabIndex = 1
        Me.txtTrack2.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 107)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Track 4"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Track 3"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Track 2"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Track 1"
        '
        'txtTrack1
        '
        Me.txtTrack1.Location = New System.Drawing.Point(64, 16)
        Me.txtTrack1.Name = "txtTrack1"
        Me.txtTrack1.Size = New System.Drawing.Size(312, 20)
        Me.txtTrack1.TabIndex = 0
        Me.txtTrack1.Text = ""
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpAge)
        Me.TabPage1.Controls.Add(Me.grpID)
        Me.TabPage1.Controls.Add(Me.txtStatus)
        Me.TabPage1.Controls.Add(Me.txtAddress2)
        Me.TabPage1.Controls.Add(Me.txtAddress1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.txtFullName)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(384, 270)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Test Output"
        '
        'grpAge
        '
        Me.grpAge.Controls.Add(Me.txtDOB)
        Me.grpAge.Controls.Add(Me.Label11)
        Me.grpAge.Controls.Add(Me.txtAge)
        Me.grpAge.Controls.Add(Me.Label10)
        Me.grpAge.Location = New System.Drawing.Point(8, 32)
        Me.grpAge.Name = "grpAge"
        Me.grpAge.Size = New System.Drawing.Size(368, 40)
        Me.grpAge.TabIndex = 15
        Me.grpAge.TabStop = False
        '
        'txtDOB
        '
        Me.txtDOB.Location = New System.Drawing.Point(48, 13)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(104, 20)
        Me.txtDOB.TabIndex = 0
        Me.txtDOB.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(256, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 11)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "AGE"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAge
        '
        Me.txtAge.Location = New System.Drawing.Point(296, 13)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(56, 20)
        Me.txtAge.TabIndex = 1
        Me.txtAge.Text = ""
        Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 11)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "DOB"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpID
        '
        Me.grpID.Controls.Add(Me.txtExpires)
        Me.grpID.Controls.Add(Me.Label12)
        Me.grpID.Controls.Add(Me.Label9)
        Me.grpID.Controls.Add(Me.Label6)
        Me.grpID.Controls.Add(Me.txtIDNumber)
        Me.grpID.Controls.Add(Me.txtState)
        Me.grpID.Location = New System.Drawing.Point(8, 80)
        Me.grpID.Name = "grpID"
        Me.grpID.Size = New System.Drawing.Size(368, 80)
        Me.grpID.TabIndex = 14
        Me.grpID.TabStop = False
        Me.grpID.Text = "Identification"
        '
        'txtExpires
        '
        Me.txtExpires.Location = New System.Drawing.Point(160, 48)
        Me.txtExpires.Name = "txtExpires"
        Me.txtExpires.Size = New System.Drawing.Size(192, 20)
        Me.txtExpires.TabIndex = 2
        Me.txtExpires.Text = ""
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(104, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Expires"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(120, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "ID #"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "State"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtIDNumber
        '
        Me.txtIDNumber.Location = New System.Drawing.Point(160, 16)
        Me.txtIDNumber.Name = "txtIDNumber"
        Me.txtIDNumber.Size = New System.Drawing.Size(192, 20)
        Me.txtIDNumber.TabIndex = 1
        Me.txtIDNumber.Text = ""
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(48, 16)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(56, 20)
        Me.txtState.TabIndex = 0
        Me.txtState.Text = ""
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(8, 8)
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(368, 20)
        Me.txtStatus.TabIndex = 0
        Me.txtStatus.Text = "Ready To Scan..."
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(80, 232)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(280, 20)
        Me.txtAddress2.TabIndex = 3
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(80, 208)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(280, 20)
        Me.txtAddress1.TabIndex = 2
        Me.txtAddress1.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 23)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Address"
        '
        'txtFullName
        '
        Me.txtFullName.Location = New System.Drawing.Point(80, 176)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(280, 20)
        Me.txtFullName.TabIndex = 1
        Me.txtFullName.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 176)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 23)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Name"
        '
        'frmAgeVerifyConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(416, 357)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbMSRControl)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.oposMSR1)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmAgeVerifyConfig"
        Me.Text = "CyvoFen Age Verification Configuration"
        CType(Me.oposMSR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbMSRControl.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpAge.ResumeLayout(False)
        Me.grpID.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

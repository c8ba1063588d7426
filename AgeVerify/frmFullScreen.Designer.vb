Partial Class frmFullScreen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents pnlContainer As System.Windows.Forms.Panel
    Friend WithEvents txtDOB As System.Windows.Forms.TextBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents txtIDNumber As System.Windows.Forms.TextBox
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents txtExpires As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFullName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents oposMSR1 As AxOposMSR_CCO.AxOPOSMSR
    Friend WithEvents txtStatus As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents pctResult As System.Windows.Forms.PictureBox
    Friend WithEvents mnuAgeVerify As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTest As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTestOfAge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTestUnderAge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConfigure As System.Windows.Forms.MenuItem
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFullScreen))
        Me.btnClose = New System.Windows.Forms.Button
        Me.txtStatus = New System.Windows.Forms.TextBox
        Me.pnlContainer = New System.Windows.Forms.Panel
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtFullName = New System.Windows.Forms.TextBox
        Me.txtExpires = New System.Windows.Forms.TextBox
        Me.txtIDNumber = New System.Windows.Forms.TextBox
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.txtDOB = New System.Windows.Forms.TextBox
        Me.btnReset = New System.Windows.Forms.Button
        Me.pctResult = New System.Windows.Forms.PictureBox
        Me.oposMSR1 = New AxOposMSR_CCO.AxOPOSMSR
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.mnuAgeVerify = New System.Windows.Forms.MenuItem
        Me.mnuTest = New System.Windows.Forms.MenuItem
        Me.mnuTestOfAge = New System.Windows.Forms.MenuItem
        Me.mnuTestUnderAge = New System.Windows.Forms.MenuItem
        Me.mnuConfigure = New System.Windows.Forms.MenuItem
        Me.pnlContainer.SuspendLayout()
        CType(Me.oposMSR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnClose.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(432, 456)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(104, 72)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "E&xit"
        '
        'txtStatus
        '
        Me.txtStatus.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStatus.Location = New System.Drawing.Point(200, 80)
        Me.txtStatus.Multiline = True
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Size = New System.Drawing.Size(328, 64)
        Me.txtStatus.TabIndex = 1
        Me.txtStatus.Text = "Ready to Scan..."
        Me.txtStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlContainer
        '
        Me.pnlContainer.BackColor = System.Drawing.Color.Transparent
        Me.pnlContainer.BackgroundImage = CType(resources.GetObject("pnlContainer.BackgroundImage"), System.Drawing.Image)
        Me.pnlContainer.Controls.Add(Me.Label7)
        Me.pnlContainer.Controls.Add(Me.Label6)
        Me.pnlContainer.Controls.Add(Me.Label5)
        Me.pnlContainer.Controls.Add(Me.Label4)
        Me.pnlContainer.Controls.Add(Me.Label3)
        Me.pnlContainer.Controls.Add(Me.Label2)
        Me.pnlContainer.Controls.Add(Me.Label1)
        Me.pnlContainer.Controls.Add(Me.txtAddress2)
        Me.pnlContainer.Controls.Add(Me.txtAddress1)
        Me.pnlContainer.Controls.Add(Me.txtFullName)
        Me.pnlContainer.Controls.Add(Me.txtExpires)
        Me.pnlContainer.Controls.Add(Me.txtIDNumber)
        Me.pnlContainer.Controls.Add(Me.txtState)
        Me.pnlContainer.Controls.Add(Me.txtAge)
        Me.pnlContainer.Controls.Add(Me.txtDOB)
        Me.pnlContainer.Controls.Add(Me.btnReset)
        Me.pnlContainer.Controls.Add(Me.txtStatus)
        Me.pnlContainer.Controls.Add(Me.btnClose)
        Me.pnlContainer.Controls.Add(Me.pctResult)
        Me.pnlContainer.Location = New System.Drawing.Point(48, 16)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(787, 590)
        Me.pnlContainer.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(120, 336)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 30)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Address"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(120, 296)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 30)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(120, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 30)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Expires"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(120, 200)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 30)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "ID #"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 30)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "State"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(464, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 30)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Age"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(464, 240)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 30)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "DOB"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAddress2
        '
        Me.txtAddress2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress2.Location = New System.Drawing.Point(200, 376)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(472, 26)
        Me.txtAddress2.TabIndex = 10
        Me.txtAddress2.Text = ""
        '
        'txtAddress1
        '
        Me.txtAddress1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress1.Location = New System.Drawing.Point(200, 336)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(472, 26)
        Me.txtAddress1.TabIndex = 9
        Me.txtAddress1.Text = ""
        '
        'txtFullName
        '
        Me.txtFullName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullName.Location = New System.Drawing.Point(200, 296)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(472, 26)
        Me.txtFullName.TabIndex = 8
        Me.txtFullName.Text = ""
        '
        'txtExpires
        '
        Me.txtExpires.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExpires.Location = New System.Drawing.Point(200, 240)
        Me.txtExpires.Name = "txtExpires"
        Me.txtExpires.Size = New System.Drawing.Size(160, 26)
        Me.txtExpires.TabIndex = 7
        Me.txtExpires.Text = ""
        '
        'txtIDNumber
        '
        Me.txtIDNumber.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDNumber.Location = New System.Drawing.Point(200, 200)
        Me.txtIDNumber.Name = "txtIDNumber"
        Me.txtIDNumber.Size = New System.Drawing.Size(160, 26)
        Me.txtIDNumber.TabIndex = 6
        Me.txtIDNumber.Text = ""
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtState.Location = New System.Drawing.Point(200, 160)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(104, 26)
        Me.txtState.TabIndex = 5
        Me.txtState.Text = ""
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(528, 184)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(144, 50)
        Me.txtAge.TabIndex = 4
        Me.txtAge.Text = ""
        Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDOB
        '
        Me.txtDOB.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDOB.Location = New System.Drawing.Point(528, 240)
        Me.txtDOB.Name = "txtDOB"
        Me.txtDOB.Size = New System.Drawing.Size(144, 26)
        Me.txtDOB.TabIndex = 3
        Me.txtDOB.Text = ""
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnReset.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(288, 456)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(104, 72)
        Me.btnReset.TabIndex = 2
        Me.btnReset.Text = "&Reset"
        '
        'pctResult
        '
        Me.pctResult.Location = New System.Drawing.Point(536, 56)
        Me.pctResult.Name = "pctResult"
        Me.pctResult.Size = New System.Drawing.Size(128, 128)
        Me.pctResult.TabIndex = 18
        Me.pctResult.TabStop = False
        '
        'oposMSR1
        '
        Me.oposMSR1.Enabled = True
        Me.oposMSR1.Location = New System.Drawing.Point(32, 360)
        Me.oposMSR1.Name = "oposMSR1"
        Me.oposMSR1.OcxState = CType(resources.GetObject("oposMSR1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.oposMSR1.Size = New System.Drawing.Size(56, 40)
        Me.oposMSR1.TabIndex = 18
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAgeVerify})
        '
        'mnuAgeVerify
        '
        Me.mnuAgeVerify.Index = 0
        Me.mnuAgeVerify.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTest, Me.mnuConfigure})
        Me.mnuAgeVerify.Text = "&Age Verification"
        '
        'mnuTest
        '
        Me.mnuTest.Index = 0
        Me.mnuTest.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTestOfAge, Me.mnuTestUnderAge})
        Me.mnuTest.Text = "Test"
        '
        'mnuTestOfAge
        '
        Me.mnuTestOfAge.Index = 0
        Me.mnuTestOfAge.Text = "Test Of Age"
        '
        'mnuTestUnderAge
        '
        Me.mnuTestUnderAge.Index = 1
        Me.mnuTestUnderAge.Text = "Test Under Age"
        '
        'mnuConfigure
        '
        Me.mnuConfigure.Index = 1
        Me.mnuConfigure.Text = "&Configure"
        '
        'frmFullScreen
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(856, 595)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlContainer)
        Me.Controls.Add(Me.oposMSR1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmFullScreen"
        Me.Text = "CyvoFen Age Verification"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlContainer.ResumeLayout(False)
        CType(Me.oposMSR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

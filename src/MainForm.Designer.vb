<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ProgDescription = New System.Windows.Forms.Label()
        Me.ACGuestGroupBox = New System.Windows.Forms.GroupBox()
        Me.ACGuestErrorDescLabel = New System.Windows.Forms.Label()
        Me.ACGuestErrorLabel = New System.Windows.Forms.Label()
        Me.QuitButton = New System.Windows.Forms.Button()
        Me.NoInternetGroupBox = New System.Windows.Forms.GroupBox()
        Me.NoInternetDescLabel = New System.Windows.Forms.Label()
        Me.NoInternetLabel = New System.Windows.Forms.Label()
        Me.UpdateFoundGroupBox = New System.Windows.Forms.GroupBox()
        Me.UpdateNoButton = New System.Windows.Forms.Button()
        Me.UpdateYesButton = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.UpdateVersionLabel = New System.Windows.Forms.Label()
        Me.UpdateFoundLabel = New System.Windows.Forms.Label()
        Me.LoadingGroupBox = New System.Windows.Forms.GroupBox()
        Me.CanNotConnectGroupBox = New System.Windows.Forms.GroupBox()
        Me.VPNErrorLabel = New System.Windows.Forms.Label()
        Me.CanNotConnectDescLabel = New System.Windows.Forms.Label()
        Me.CanNotConnectErrorLabel = New System.Windows.Forms.Label()
        Me.VersionLabel = New System.Windows.Forms.Label()
        Me.AskForCredsGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UsernameExample = New System.Windows.Forms.Label()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.UsernameTextBox = New System.Windows.Forms.TextBox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.ConnectErrorLabel = New System.Windows.Forms.Label()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.SuccessGroupBox = New System.Windows.Forms.GroupBox()
        Me.MapResultsLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PersistentCheckBox = New System.Windows.Forms.CheckBox()
        Me.ACGuestGroupBox.SuspendLayout()
        Me.NoInternetGroupBox.SuspendLayout()
        Me.UpdateFoundGroupBox.SuspendLayout()
        Me.CanNotConnectGroupBox.SuspendLayout()
        Me.AskForCredsGroupBox.SuspendLayout()
        Me.SuccessGroupBox.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.Location = New System.Drawing.Point(12, 9)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(360, 31)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "MMSERVER Drive Mapper"
        '
        'ProgDescription
        '
        Me.ProgDescription.AutoSize = True
        Me.ProgDescription.Location = New System.Drawing.Point(18, 44)
        Me.ProgDescription.Name = "ProgDescription"
        Me.ProgDescription.Size = New System.Drawing.Size(367, 26)
        Me.ProgDescription.TabIndex = 1
        Me.ProgDescription.Text = "This program will attempt to connect you to the MMSERVER network shares" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "used by Game Development," &
    " IMM, IMD, ICA, and BIT"
        '
        'ACGuestGroupBox
        '
        Me.ACGuestGroupBox.Controls.Add(Me.ACGuestErrorDescLabel)
        Me.ACGuestGroupBox.Controls.Add(Me.ACGuestErrorLabel)
        Me.ACGuestGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.ACGuestGroupBox.Name = "ACGuestGroupBox"
        Me.ACGuestGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.ACGuestGroupBox.TabIndex = 2
        Me.ACGuestGroupBox.TabStop = False
        Me.ACGuestGroupBox.Text = "ACGuest Error"
        '
        'ACGuestErrorDescLabel
        '
        Me.ACGuestErrorDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ACGuestErrorDescLabel.Location = New System.Drawing.Point(105, 66)
        Me.ACGuestErrorDescLabel.Name = "ACGuestErrorDescLabel"
        Me.ACGuestErrorDescLabel.Size = New System.Drawing.Size(359, 108)
        Me.ACGuestErrorDescLabel.TabIndex = 3
        Me.ACGuestErrorDescLabel.Text = "The ACGuest WiFi network allows limited access to the internet but does NOT allow" & _
    " access to network resources.  You must be connected to the ACSecure WiFi."
        Me.ACGuestErrorDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ACGuestErrorLabel
        '
        Me.ACGuestErrorLabel.AutoSize = True
        Me.ACGuestErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ACGuestErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.ACGuestErrorLabel.Location = New System.Drawing.Point(65, 29)
        Me.ACGuestErrorLabel.Name = "ACGuestErrorLabel"
        Me.ACGuestErrorLabel.Size = New System.Drawing.Size(438, 37)
        Me.ACGuestErrorLabel.TabIndex = 2
        Me.ACGuestErrorLabel.Text = "ACGuest Wireless Detected"
        '
        'QuitButton
        '
        Me.QuitButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuitButton.Location = New System.Drawing.Point(475, 331)
        Me.QuitButton.Name = "QuitButton"
        Me.QuitButton.Size = New System.Drawing.Size(106, 38)
        Me.QuitButton.TabIndex = 3
        Me.QuitButton.Text = "Quit"
        Me.QuitButton.UseVisualStyleBackColor = True
        '
        'NoInternetGroupBox
        '
        Me.NoInternetGroupBox.Controls.Add(Me.NoInternetDescLabel)
        Me.NoInternetGroupBox.Controls.Add(Me.NoInternetLabel)
        Me.NoInternetGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.NoInternetGroupBox.Name = "NoInternetGroupBox"
        Me.NoInternetGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.NoInternetGroupBox.TabIndex = 4
        Me.NoInternetGroupBox.TabStop = False
        Me.NoInternetGroupBox.Text = "No Internet Error"
        '
        'NoInternetDescLabel
        '
        Me.NoInternetDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoInternetDescLabel.Location = New System.Drawing.Point(105, 66)
        Me.NoInternetDescLabel.Name = "NoInternetDescLabel"
        Me.NoInternetDescLabel.Size = New System.Drawing.Size(359, 63)
        Me.NoInternetDescLabel.TabIndex = 1
        Me.NoInternetDescLabel.Text = "You must be connected to the college network to use this application"
        Me.NoInternetDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NoInternetLabel
        '
        Me.NoInternetLabel.AutoSize = True
        Me.NoInternetLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NoInternetLabel.ForeColor = System.Drawing.Color.Red
        Me.NoInternetLabel.Location = New System.Drawing.Point(28, 29)
        Me.NoInternetLabel.Name = "NoInternetLabel"
        Me.NoInternetLabel.Size = New System.Drawing.Size(512, 37)
        Me.NoInternetLabel.TabIndex = 0
        Me.NoInternetLabel.Text = "No Internet Connection Detected"
        '
        'UpdateFoundGroupBox
        '
        Me.UpdateFoundGroupBox.Controls.Add(Me.UpdateNoButton)
        Me.UpdateFoundGroupBox.Controls.Add(Me.UpdateYesButton)
        Me.UpdateFoundGroupBox.Controls.Add(Me.Label4)
        Me.UpdateFoundGroupBox.Controls.Add(Me.UpdateVersionLabel)
        Me.UpdateFoundGroupBox.Controls.Add(Me.UpdateFoundLabel)
        Me.UpdateFoundGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.UpdateFoundGroupBox.Name = "UpdateFoundGroupBox"
        Me.UpdateFoundGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.UpdateFoundGroupBox.TabIndex = 5
        Me.UpdateFoundGroupBox.TabStop = False
        Me.UpdateFoundGroupBox.Text = "Update Found"
        '
        'UpdateNoButton
        '
        Me.UpdateNoButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateNoButton.Location = New System.Drawing.Point(292, 168)
        Me.UpdateNoButton.Name = "UpdateNoButton"
        Me.UpdateNoButton.Size = New System.Drawing.Size(130, 54)
        Me.UpdateNoButton.TabIndex = 6
        Me.UpdateNoButton.Text = "No"
        Me.UpdateNoButton.UseVisualStyleBackColor = True
        '
        'UpdateYesButton
        '
        Me.UpdateYesButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateYesButton.Location = New System.Drawing.Point(147, 169)
        Me.UpdateYesButton.Name = "UpdateYesButton"
        Me.UpdateYesButton.Size = New System.Drawing.Size(130, 54)
        Me.UpdateYesButton.TabIndex = 5
        Me.UpdateYesButton.Text = "Yes"
        Me.UpdateYesButton.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(131, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(306, 25)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Would you like to update now?"
        '
        'UpdateVersionLabel
        '
        Me.UpdateVersionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateVersionLabel.Location = New System.Drawing.Point(89, 66)
        Me.UpdateVersionLabel.Name = "UpdateVersionLabel"
        Me.UpdateVersionLabel.Size = New System.Drawing.Size(391, 32)
        Me.UpdateVersionLabel.TabIndex = 3
        Me.UpdateVersionLabel.Text = "A new version of this application was found."
        Me.UpdateVersionLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UpdateFoundLabel
        '
        Me.UpdateFoundLabel.AutoSize = True
        Me.UpdateFoundLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UpdateFoundLabel.ForeColor = System.Drawing.Color.Red
        Me.UpdateFoundLabel.Location = New System.Drawing.Point(168, 29)
        Me.UpdateFoundLabel.Name = "UpdateFoundLabel"
        Me.UpdateFoundLabel.Size = New System.Drawing.Size(233, 37)
        Me.UpdateFoundLabel.TabIndex = 2
        Me.UpdateFoundLabel.Text = "Update Found"
        '
        'LoadingGroupBox
        '
        Me.LoadingGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.LoadingGroupBox.Name = "LoadingGroupBox"
        Me.LoadingGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.LoadingGroupBox.TabIndex = 6
        Me.LoadingGroupBox.TabStop = False
        Me.LoadingGroupBox.Text = "Loading Application..."
        '
        'CanNotConnectGroupBox
        '
        Me.CanNotConnectGroupBox.Controls.Add(Me.VPNErrorLabel)
        Me.CanNotConnectGroupBox.Controls.Add(Me.CanNotConnectDescLabel)
        Me.CanNotConnectGroupBox.Controls.Add(Me.CanNotConnectErrorLabel)
        Me.CanNotConnectGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.CanNotConnectGroupBox.Name = "CanNotConnectGroupBox"
        Me.CanNotConnectGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.CanNotConnectGroupBox.TabIndex = 7
        Me.CanNotConnectGroupBox.TabStop = False
        Me.CanNotConnectGroupBox.Text = "Can Not Connect to MMSERVER"
        '
        'VPNErrorLabel
        '
        Me.VPNErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VPNErrorLabel.Location = New System.Drawing.Point(0, 119)
        Me.VPNErrorLabel.Name = "VPNErrorLabel"
        Me.VPNErrorLabel.Size = New System.Drawing.Size(569, 120)
        Me.VPNErrorLabel.TabIndex = 4
        Me.VPNErrorLabel.Text = "You are not connected to the college VPN server." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If you are away from the colleg" &
    "e (i.e. at home) you need to connect to the college VPN server before running th" &
    "is application."
        Me.VPNErrorLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CanNotConnectDescLabel
        '
        Me.CanNotConnectDescLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanNotConnectDescLabel.Location = New System.Drawing.Point(9, 66)
        Me.CanNotConnectDescLabel.Name = "CanNotConnectDescLabel"
        Me.CanNotConnectDescLabel.Size = New System.Drawing.Size(554, 32)
        Me.CanNotConnectDescLabel.TabIndex = 3
        Me.CanNotConnectDescLabel.Text = "Something is preventing a connection to the server."
        Me.CanNotConnectDescLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CanNotConnectErrorLabel
        '
        Me.CanNotConnectErrorLabel.AutoSize = True
        Me.CanNotConnectErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CanNotConnectErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.CanNotConnectErrorLabel.Location = New System.Drawing.Point(17, 29)
        Me.CanNotConnectErrorLabel.Name = "CanNotConnectErrorLabel"
        Me.CanNotConnectErrorLabel.Size = New System.Drawing.Size(535, 37)
        Me.CanNotConnectErrorLabel.TabIndex = 2
        Me.CanNotConnectErrorLabel.Text = "Can NOT Connect to MMSERVER"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Location = New System.Drawing.Point(12, 356)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(48, 13)
        Me.VersionLabel.TabIndex = 9
        Me.VersionLabel.Text = "Version: "
        '
        'AskForCredsGroupBox
        '
        Me.AskForCredsGroupBox.Controls.Add(Me.PersistentCheckBox)
        Me.AskForCredsGroupBox.Controls.Add(Me.Label2)
        Me.AskForCredsGroupBox.Controls.Add(Me.UsernameExample)
        Me.AskForCredsGroupBox.Controls.Add(Me.ConnectButton)
        Me.AskForCredsGroupBox.Controls.Add(Me.PasswordTextBox)
        Me.AskForCredsGroupBox.Controls.Add(Me.UsernameTextBox)
        Me.AskForCredsGroupBox.Controls.Add(Me.PasswordLabel)
        Me.AskForCredsGroupBox.Controls.Add(Me.ConnectErrorLabel)
        Me.AskForCredsGroupBox.Controls.Add(Me.UsernameLabel)
        Me.AskForCredsGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.AskForCredsGroupBox.Name = "AskForCredsGroupBox"
        Me.AskForCredsGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.AskForCredsGroupBox.TabIndex = 11
        Me.AskForCredsGroupBox.TabStop = False
        Me.AskForCredsGroupBox.Text = "Enter College Username and Password"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label2.Location = New System.Drawing.Point(175, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(203, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Default Passwords look like: yA12345678"
        '
        'UsernameExample
        '
        Me.UsernameExample.AutoSize = True
        Me.UsernameExample.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.UsernameExample.Location = New System.Drawing.Point(175, 62)
        Me.UsernameExample.Name = "UsernameExample"
        Me.UsernameExample.Size = New System.Drawing.Size(101, 13)
        Me.UsernameExample.TabIndex = 8
        Me.UsernameExample.Text = "Example: abcd1234"
        '
        'ConnectButton
        '
        Me.ConnectButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectButton.Location = New System.Drawing.Point(399, 24)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(153, 92)
        Me.ConnectButton.TabIndex = 7
        Me.ConnectButton.Text = "Connect"
        Me.ConnectButton.UseVisualStyleBackColor = True
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordTextBox.Location = New System.Drawing.Point(175, 81)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(206, 35)
        Me.PasswordTextBox.TabIndex = 6
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameTextBox.Location = New System.Drawing.Point(175, 24)
        Me.UsernameTextBox.MaxLength = 8
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(206, 35)
        Me.UsernameTextBox.TabIndex = 5
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = True
        Me.PasswordLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.Location = New System.Drawing.Point(30, 87)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(135, 29)
        Me.PasswordLabel.TabIndex = 4
        Me.PasswordLabel.Text = "Password:"
        '
        'ConnectErrorLabel
        '
        Me.ConnectErrorLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectErrorLabel.ForeColor = System.Drawing.Color.Red
        Me.ConnectErrorLabel.Location = New System.Drawing.Point(10, 140)
        Me.ConnectErrorLabel.Name = "ConnectErrorLabel"
        Me.ConnectErrorLabel.Size = New System.Drawing.Size(553, 99)
        Me.ConnectErrorLabel.TabIndex = 3
        Me.ConnectErrorLabel.Text = "Connect Error Message"
        Me.ConnectErrorLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ConnectErrorLabel.Visible = False
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = True
        Me.UsernameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(30, 30)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(139, 29)
        Me.UsernameLabel.TabIndex = 2
        Me.UsernameLabel.Text = "Username:"
        '
        'SuccessGroupBox
        '
        Me.SuccessGroupBox.Controls.Add(Me.MapResultsLabel)
        Me.SuccessGroupBox.Controls.Add(Me.Label3)
        Me.SuccessGroupBox.Location = New System.Drawing.Point(12, 83)
        Me.SuccessGroupBox.Name = "SuccessGroupBox"
        Me.SuccessGroupBox.Size = New System.Drawing.Size(569, 242)
        Me.SuccessGroupBox.TabIndex = 12
        Me.SuccessGroupBox.TabStop = False
        Me.SuccessGroupBox.Text = "Success"
        '
        'MapResultsLabel
        '
        Me.MapResultsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MapResultsLabel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.MapResultsLabel.Location = New System.Drawing.Point(46, 75)
        Me.MapResultsLabel.Name = "MapResultsLabel"
        Me.MapResultsLabel.Size = New System.Drawing.Size(476, 164)
        Me.MapResultsLabel.TabIndex = 4
        Me.MapResultsLabel.Text = "Z: (Home Drive)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Y: (Dropbox)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "X: (Public)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "W:" &
    " (Team Drives)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "V: (Resources)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "U: (Common)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "N:" &
    " (ITS Home Drive)"
        Me.MapResultsLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label3.Location = New System.Drawing.Point(6, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(557, 58)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "The following network shares have been successfully mapped."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(411, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(170, 85)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'PersistentCheckBox
        '
        Me.PersistentCheckBox.AutoSize = True
        Me.PersistentCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PersistentCheckBox.Location = New System.Drawing.Point(399, 117)
        Me.PersistentCheckBox.Name = "PersistentCheckBox"
        Me.PersistentCheckBox.Size = New System.Drawing.Size(142, 24)
        Me.PersistentCheckBox.TabIndex = 10
        Me.PersistentCheckBox.Text = "Make Persistent"
        Me.PersistentCheckBox.UseVisualStyleBackColor = True
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(593, 381)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.QuitButton)
        Me.Controls.Add(Me.ProgDescription)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.AskForCredsGroupBox)
        Me.Controls.Add(Me.CanNotConnectGroupBox)
        Me.Controls.Add(Me.ACGuestGroupBox)
        Me.Controls.Add(Me.LoadingGroupBox)
        Me.Controls.Add(Me.UpdateFoundGroupBox)
        Me.Controls.Add(Me.NoInternetGroupBox)
        Me.Controls.Add(Me.SuccessGroupBox)
        Me.Name = "MainForm"
        Me.Text = "MMSERVER Drive Mapper"
        Me.ACGuestGroupBox.ResumeLayout(False)
        Me.ACGuestGroupBox.PerformLayout()
        Me.NoInternetGroupBox.ResumeLayout(False)
        Me.NoInternetGroupBox.PerformLayout()
        Me.UpdateFoundGroupBox.ResumeLayout(False)
        Me.UpdateFoundGroupBox.PerformLayout()
        Me.CanNotConnectGroupBox.ResumeLayout(False)
        Me.CanNotConnectGroupBox.PerformLayout()
        Me.AskForCredsGroupBox.ResumeLayout(False)
        Me.AskForCredsGroupBox.PerformLayout()
        Me.SuccessGroupBox.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TitleLabel As Label
    Friend WithEvents ProgDescription As Label
    Friend WithEvents ACGuestGroupBox As GroupBox
    Friend WithEvents QuitButton As Button
    Friend WithEvents NoInternetGroupBox As GroupBox
    Friend WithEvents UpdateFoundGroupBox As GroupBox
    Friend WithEvents LoadingGroupBox As GroupBox
    Friend WithEvents NoInternetDescLabel As Label
    Friend WithEvents NoInternetLabel As Label
    Friend WithEvents ACGuestErrorDescLabel As Label
    Friend WithEvents ACGuestErrorLabel As Label
    Friend WithEvents CanNotConnectGroupBox As GroupBox
    Friend WithEvents CanNotConnectDescLabel As Label
    Friend WithEvents CanNotConnectErrorLabel As Label
    Friend WithEvents UpdateVersionLabel As Label
    Friend WithEvents UpdateFoundLabel As Label
    Friend WithEvents VersionLabel As Label
    Friend WithEvents AskForCredsGroupBox As GroupBox
    Friend WithEvents ConnectErrorLabel As Label
    Friend WithEvents UsernameLabel As Label
    Friend WithEvents PasswordTextBox As TextBox
    Friend WithEvents UsernameTextBox As TextBox
    Friend WithEvents PasswordLabel As Label
    Friend WithEvents ConnectButton As Button
    Friend WithEvents SuccessGroupBox As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents UsernameExample As Label
    Friend WithEvents VPNErrorLabel As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents MapResultsLabel As Label
    Friend WithEvents UpdateNoButton As Button
    Friend WithEvents UpdateYesButton As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents PersistentCheckBox As CheckBox
End Class

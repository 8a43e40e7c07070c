Imports System.Net
Imports System.IO
Imports System.Runtime.InteropServices

Public Class MainForm
    'API Code
    'Doc Used: https://www.vbforums.com/showthread.php?241398-RESOLVED-Connecting-to-a-Network-Drive
    Public Structure NETRESOURCE
        Public dwScope As Integer
        Public dwType As Integer
        Public dwDisplayType As Integer
        Public dwUsage As Integer
        Public lpLocalName As String
        Public lpRemoteName As String
        Public lpComment As String
        Public lpProvider As String
    End Structure
    Public Declare Function WNetAddConnection2 Lib "mpr.dll" Alias "WNetAddConnection2A" (ByRef lpNetResource As NETRESOURCE, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpPassword As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpUserName As String, ByVal dwFlags As Integer) As Integer
    Public Declare Function WNetCancelConnection2 Lib "mpr.dll" Alias "WNetCancelConnection2A" (<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpName As String, ByVal dwFlags As Integer, ByVal fForce As Integer) As Integer

    'Constants for API
    Private Const NO_ERROR = 0
    Public Const FORCE_DISCONNECT = True
    Public Const RESOURCETYPE_DISK = &H1&
    Private Const ERROR_BAD_NETPATH = 53&
    Private Const ERROR_NETWORK_ACCESS_DENIED = 65&
    Private Const ERROR_INVALID_PASSWORD = 86&
    Private Const ERROR_NETWORK_BUSY = 54&

    'Variables
    Public Shared PROGRAM_VERSION As Decimal = 1.04D
    Public Shared DOMAIN_NAME As String = "campusdomain"
    Public Shared SERVER_ADDRESS As String = "mmserver.campus.example"
    Public Shared BAD_WIFI_NAME As String = "ACGuest"
    Public Shared VPN_NAME_STRING As String = "Cisco AnyConnect Secure Mobility Client"
    Public Shared CONNECTION_SPECIFIC As String = "Connection-specific DNS Suffix  . : campus.example"
    Public Shared COLLEGE_DNS As String = "DNS Servers . . . . . . . . . . . : 10.254.21.2"
    'Update Variables
    Public Shared UPDATE_VERSIONFILE_LOCATION As String = "https://updates.example/DriveMapper/Version.txt"
    Public Shared UPDATE_PROGRAMFILE_LOCATION As String = "https://updates.example/DriveMapper/MMServer-DriveMapper.exe"
    Public Shared UPDATER_PROGRAM As String = "https://updates.example/DriveMapper/MMDM-Updater.exe"
    'These are used with the update processing
    Public Shared UpdateYesNo As Boolean = False
    Public Shared UpdateClicked As Boolean = False
    Private Sub QuitButton_Click(sender As Object, e As EventArgs) Handles QuitButton.Click
        Application.Exit()
    End Sub
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VersionLabel.Text = "Version: " + PROGRAM_VERSION.ToString
    End Sub
    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        LoadingGroupBox.BringToFront()
        WaitForSeconds(1)
        If My.Computer.Network.IsAvailable Then
            CheckForUpdate()
            If OnACGuestNetwork() Then
                'ACGuest
                ACGuestGroupBox.BringToFront()
            ElseIf CanNOTConnectMMServer() Then
                'Can't Connect
                CanNotConnectGroupBox.BringToFront()
            Else
                'Ask For Username and Password
                AskForCredsGroupBox.BringToFront()
                UsernameTextBox.Select()

                'Check Domain
                If String.Equals(Environment.UserDomainName.ToLower, DOMAIN_NAME) Then
                    'On College Network change interface
                    UsernameTextBox.Text = Environment.UserName.ToLower
                    UsernameTextBox.Enabled = False
                    PasswordTextBox.Text = "placeholder"
                    PasswordTextBox.Enabled = False
                End If
            End If
        Else
            'No Internet
            NoInternetGroupBox.BringToFront()
        End If

    End Sub
    Private Sub CheckForUpdate()
        'Create Client
        Dim UpdateClient As New WebClient()
        'Remove updater if there is already in in the folder
        File.Delete(Application.StartupPath + "\MMDM-Updater.exe")
        'Read the version file
        Dim newversion As String
        Try
            newversion = UpdateClient.DownloadString(UPDATE_VERSIONFILE_LOCATION) 'gets the version from txt file on web server
        Catch ex As Exception
            Exit Sub
        End Try
        'Compare the Versions
        'If the product version is greater than the software version return true 
        If Decimal.Parse(newversion.Trim(), Globalization.CultureInfo.InvariantCulture) > PROGRAM_VERSION Then
            'update the label and buttons
            QuitButton.Visible = False
            UpdateVersionLabel.Text = "Version " + newversion.Trim + " is available for download."
            'Put the group box in focus
            UpdateFoundGroupBox.BringToFront()
            'Wait for a button to be clicked
            While UpdateClicked = False
                WaitForSeconds(1)
            End While

            'If update was declined...
            If UpdateYesNo = False Then
                'Show the quit button and exit
                QuitButton.Visible = True
                Exit Sub
            End If

            'If we get here lets disable the buttons because you only get one chance
            UpdateYesButton.Enabled = False
            UpdateNoButton.Enabled = False


            'Download the Updater
            Try
                UpdateClient.DownloadFile(UPDATER_PROGRAM, Application.StartupPath + "\MMDM-Updater.exe")
            Catch ex As Exception
                QuitButton.Visible = True
                Exit Sub
            End Try

            'Open the Updater
            System.Diagnostics.Process.Start(Application.StartupPath + "\MMDM-Updater.exe", Application.ExecutablePath + "|" + UPDATE_PROGRAMFILE_LOCATION)
            Application.Exit()
        End If
    End Sub
    Private Function OnACGuestNetwork() As Boolean

        'Check to see if the computer is connected to the ACGuest wireless 
        Using proc As New Process
            Dim processinfo As New ProcessStartInfo("cmd.exe", "/c netsh wlan show interfaces")
            processinfo.UseShellExecute = False
            processinfo.CreateNoWindow = True
            processinfo.RedirectStandardOutput = True
            proc.StartInfo = processinfo
            proc.Start()
            Using procreader As IO.StreamReader = proc.StandardOutput
                If procreader.ReadToEnd.Contains(BAD_WIFI_NAME) Then
                    Return True
                Else
                    Return False
                End If
            End Using
        End Using

    End Function
    Private Function CanNOTConnectMMServer() As Boolean
        'Returns True If Can Not Connect
        Try
            'This will use the college DNS if using the VPN will give an error if can not connect
            Dns.GetHostEntry(SERVER_ADDRESS)
            If Not My.Computer.Network.Ping(SERVER_ADDRESS) Then Throw New NetworkInformation.PingException(SERVER_ADDRESS + " does not answer")
            Return False
        Catch ex As Exception
            'Check to see if you are connected to the college VPN 
            Using proc As New Process
                Dim processinfo As New ProcessStartInfo("cmd.exe", "/c ipconfig /all")
                processinfo.UseShellExecute = False
                processinfo.CreateNoWindow = True
                processinfo.RedirectStandardOutput = True
                proc.StartInfo = processinfo
                proc.Start()
                Using procreader As IO.StreamReader = proc.StandardOutput
                    Dim procresult = procreader.ReadToEnd
                    'Check to see if VPN connected and update the VPN label
                    If procresult.Contains(VPN_NAME_STRING) Then
                        VPNErrorLabel.Visible = False
                    Else
                        'If connected to college network but VPN is not connected, check the DNS to see if the college DNS is being used
                        'If all else fails put up an error message for connecting to the VPN

                        'Is college network configured but no DNS server
                        If procresult.Contains(CONNECTION_SPECIFIC) And Not (procresult.Contains(COLLEGE_DNS)) Then
                            VPNErrorLabel.Text = "Your network configuration is using external DNS servers." + Environment.NewLine + Environment.NewLine + "Please allow DHCP to provide the DNS server information."
                        Else
                            'If here need to connect to the college VPN
                            VPNErrorLabel.Text = "You are not connected to the college VPN server." + Environment.NewLine + Environment.NewLine + "If you are away from the college (i.e. at home) you need to connect to the college VPN server before running this application."
                        End If
                        VPNErrorLabel.Visible = True

                    End If

                End Using
            End Using
            Return True
        End Try
    End Function
    Private Sub WaitForSeconds(seconds As Integer)
        For i As Integer = 0 To seconds * 100
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
        Next
    End Sub
    Private Sub ConnectButton_Click(sender As Object, e As EventArgs) Handles ConnectButton.Click
        'If no domain assign domain else leave domain null for network logon
        Dim MyDomain As String
        Dim mypassword As String
        'Reset
        ConnectErrorLabel.Visible = False
        ConnectButton.Enabled = False
        'Check to see if persistent button is checked
        Dim persistent As Integer = 0
        If PersistentCheckBox.Checked Then
            persistent = 6153
        End If


        Dim NetRes As NETRESOURCE
        Dim mapresult As Integer
        NetRes = New NETRESOURCE

        If String.Equals(Environment.UserDomainName.ToLower, DOMAIN_NAME) Then
            'If on the college network mydomain becomes nothing so the network login will be used
            MyDomain = Nothing
            mypassword = Nothing

        Else
            MyDomain = DOMAIN_NAME + "\" + UsernameTextBox.Text
            mypassword = PasswordTextBox.Text
        End If
        NetRes.dwType = RESOURCETYPE_DISK

        'Unmap all shares
        WNetCancelConnection2("Z:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("Y:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("X:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("W:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("V:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("U:", RESOURCETYPE_DISK, FORCE_DISCONNECT)
        WNetCancelConnection2("N:", RESOURCETYPE_DISK, FORCE_DISCONNECT)

        'Map Dropbox First

        NetRes.lpRemoteName = "\\mmserver.campus.example\dropbox$"
        NetRes.lpLocalName = "Y:"

        mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, 0)
        MapResultsLabel.Text = "Y: (Dropbox)....."
        If mapresult = NO_ERROR Then
            MapResultsLabel.Text += "Success"
        Else
            MapResultsLabel.Text += "Failed"
        End If
        MapResultsLabel.Text += Environment.NewLine

        If mapresult = NO_ERROR Then
            'Map X - Public Share
            NetRes.lpRemoteName = "\\mmserver.campus.example\public$"
            NetRes.lpLocalName = "X:"
            MapResultsLabel.Text += "X: (Public)....."
            mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
            'If result indicates error display appropriate message.
            If mapresult = NO_ERROR Then
                MapResultsLabel.Text += "Success"
            Else
                MapResultsLabel.Text += "Failed"
            End If
            MapResultsLabel.Text += Environment.NewLine

            'Map W - Team Drives Share
            NetRes.lpRemoteName = "\\mmserver.campus.example\teamdrives$"
            NetRes.lpLocalName = "W:"
            MapResultsLabel.Text += "W: (Team Drives)....."
            mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
            'If result indicates error display appropriate message.
            If mapresult = NO_ERROR Then
                MapResultsLabel.Text += "Success"
            Else
                MapResultsLabel.Text += "Failed"
            End If
            MapResultsLabel.Text += Environment.NewLine

            'Map V - Resources
            NetRes.lpRemoteName = "\\mmserver.campus.example\resources$"
            NetRes.lpLocalName = "V:"
            MapResultsLabel.Text += "V: (Resources)....."
            mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
            'If result indicates error display appropriate message.
            If mapresult = NO_ERROR Then
                MapResultsLabel.Text += "Success"
            Else
                MapResultsLabel.Text += "Failed"
            End If
            MapResultsLabel.Text += Environment.NewLine

            'Map U - Common
            NetRes.lpRemoteName = "\\mmserver.campus.example\common$"
            NetRes.lpLocalName = "U:"
            MapResultsLabel.Text += "U: (Common)....."
            mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
            'If result indicates error display appropriate message.
            If mapresult = NO_ERROR Then
                MapResultsLabel.Text += "Success"
            Else
                MapResultsLabel.Text += "Failed"
            End If
            MapResultsLabel.Text += Environment.NewLine


            'Map Z - Home Drive and N - ITS Home Drive
            If UsernameTextBox.Text Like "????####" Then
                'Student
                NetRes.lpRemoteName = "\\mmserver.campus.example\homedirs$\" + UsernameTextBox.Text
                NetRes.lpLocalName = "Z:"
                MapResultsLabel.Text += "Z: (Home Drive)....."
                mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
                If mapresult = NO_ERROR Then
                    MapResultsLabel.Text += "Success"
                Else
                    MapResultsLabel.Text += "Failed"
                End If
                MapResultsLabel.Text += Environment.NewLine

                NetRes.lpRemoteName = "\\fileshare.campus.example\students$\" + UsernameTextBox.Text.Substring(0, 1) + "\" + UsernameTextBox.Text
                NetRes.lpLocalName = "N:"
                MapResultsLabel.Text += "N: (ITS Home Drive)....."
                mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
                'If result indicates error display appropriate message.
                If mapresult = NO_ERROR Then
                    MapResultsLabel.Text += "Success"
                Else
                    MapResultsLabel.Text += "Failed"
                End If
            Else
                'Faculty
                NetRes.lpRemoteName = "\\mmserver.campus.example\teacherhd$\" + UsernameTextBox.Text
                NetRes.lpLocalName = "Z:"
                MapResultsLabel.Text += "Z: (Home Drive)....."
                mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
                If mapresult = NO_ERROR Then
                    MapResultsLabel.Text += "Success"
                Else
                    MapResultsLabel.Text += "Failed"
                End If
                MapResultsLabel.Text += Environment.NewLine

                NetRes.lpRemoteName = "\\fileshare.campus.example\staff$\" + UsernameTextBox.Text
                NetRes.lpLocalName = "N:"
                MapResultsLabel.Text += "N: (ITS Home Drive)....."
                mapresult = WNetAddConnection2(NetRes, mypassword, MyDomain, persistent)
                'If result indicates error display appropriate message.
                If mapresult = NO_ERROR Then
                    MapResultsLabel.Text += "Success"
                Else
                    MapResultsLabel.Text += "Failed"
                End If
            End If

            SuccessGroupBox.BringToFront()
        Else
            'Error mapping drive from above
            If mapresult = ERROR_BAD_NETPATH Then
                ConnectErrorLabel.Text = "Bad Network Path.  Error Code: " & mapresult & Environment.NewLine
                ConnectErrorLabel.Text += "You may have a Firewall (AVG, BitDefender, Avast, etc.)" + Environment.NewLine
                ConnectErrorLabel.Text += "installed that could be blocking the connection."

            ElseIf mapresult = ERROR_INVALID_PASSWORD Then
                ConnectErrorLabel.Text = "Invalid Username or Password.  Error Code: " & mapresult & Environment.NewLine
                ConnectErrorLabel.Text += "Your account gets locked out after 5 failed attempts" + Environment.NewLine
                ConnectErrorLabel.Text += "and will remain locked for 15 minutes."

            ElseIf mapresult = ERROR_NETWORK_ACCESS_DENIED Then
                ConnectErrorLabel.Text = "Access Denied.  Error Code: " & mapresult & Environment.NewLine
                ConnectErrorLabel.Text += "Please report this issue and include your username." + Environment.NewLine

            ElseIf mapresult = ERROR_NETWORK_BUSY Then
                ConnectErrorLabel.Text = "Network Busy.  Error Code: " & mapresult & Environment.NewLine
                ConnectErrorLabel.Text += "Try again later." + Environment.NewLine

            Else
                ConnectErrorLabel.Text = "Unknown Error.  Error Code: " & mapresult & Environment.NewLine
            End If
            ConnectErrorLabel.Visible = True
            ConnectButton.Enabled = True
            PasswordTextBox.Select()
            PasswordTextBox.SelectAll()
        End If
    End Sub

    'Allow the Connect button to be pressed when any text field is selected
    Private Sub UsernameTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UsernameTextBox.KeyPress
        If e.KeyChar = vbCr Then
            ConnectButton.PerformClick()
        End If
    End Sub

    Private Sub PasswordTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PasswordTextBox.KeyPress
        If e.KeyChar = vbCr Then
            ConnectButton.PerformClick()
        End If
    End Sub

    'Select the text on focus
    Private Sub PasswordTextBox_GotFocus(sender As Object, e As EventArgs) Handles PasswordTextBox.GotFocus
        PasswordTextBox.SelectAll()
    End Sub

    Private Sub UsernameTextBox_GotFocus(sender As Object, e As EventArgs) Handles UsernameTextBox.GotFocus
        UsernameTextBox.SelectAll()
    End Sub

    Private Sub UpdateYesButton_Click(sender As Object, e As EventArgs) Handles UpdateYesButton.Click
        'Clicked a button
        UpdateClicked = True
        'Update yes or no
        UpdateYesNo = True
    End Sub

    Private Sub UpdateNoButton_Click(sender As Object, e As EventArgs) Handles UpdateNoButton.Click
        'Clicked a button
        UpdateClicked = True
        'Update yes or no
        UpdateYesNo = False
    End Sub
End Class

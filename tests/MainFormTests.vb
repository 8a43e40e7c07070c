'Drives MainForm as the program shows it, with the stand-ins in stubs/ for cmd.exe, mpr.dll and the updater
Public Class MainFormTests
    Implements IDisposable

    Private ReadOnly Root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the thread that created it while that thread processes
    ''' messages, so ClickOnUpdateFound can press a button on the form every 100 ms check without
    ''' another thread.
    ''' </summary>
    Private ReadOnly Clicker As New Timer With {.Interval = 100}
    Private Form As MainForm
    ''' <summary>
    ''' Only ServeUpdate sets this, so it is Nothing in most tests, and Dispose stops it with ?.
    ''' </summary>
    Private UpdateServer As Net.Sockets.TcpListener

    Public Sub New()
        'By default: no guest Wi-Fi, no VPN, the server answers and no update server does
        MainForm.SERVER_ADDRESS = "localhost"
        MainForm.DOMAIN_NAME = "campusdomain"
        MainForm.UPDATE_VERSIONFILE_LOCATION = "http://127.0.0.1:1/DriveMapper/Version.txt"
        ' MainForm's settings are accessed through the class, so they are Shared and carry over
        ' from one test to the next in the same process; every test resets them here.
        MainForm.UpdateClicked = False
        ' Setting a variable to Nothing removes it, which undoes any value that an earlier test
        ' set.
        For Each name In {"WIFI_SSID", "VPN_ADAPTER", "RESOLV_CONF"}
            Environment.SetEnvironmentVariable(name, Nothing)
        Next
        Environment.SetEnvironmentVariable("MPR_ROOT", Root)
        IO.Directory.CreateDirectory(Root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clicker.Dispose()
        Form?.Dispose()
        UpdateServer?.Stop()
        ' The validation callback applies to the whole process, so it is cleared here and later
        ' tests do not accept the test certificate.
        Net.ServicePointManager.ServerCertificateValidationCallback = Nothing
        IO.Directory.Delete(Root, True)
    End Sub

    'Shows the window; its start-up checks run as it opens. Returns the screen in front, Nothing once closed.
    Private Function Screen() As String
        Form = New MainForm()
        Form.Show()
        ' The screen in front is read as the name of the form's first control, for example
        ' "AskForCredsGroupBox".
        Return If(Form.IsDisposed, Nothing, Form.Controls(0).Name)
    End Function

    Private Function Find(name As String) As Control
        ' Searches nested controls too; an unknown name throws because the result array is empty.
        Return Form.Controls.Find(name, True)(0)
    End Function

    <Fact>
    Public Sub StartOpensWindowWithVersion()
        Screen()
        Assert.True(Form.Visible)
        Assert.Equal("Version: 1.04", Find("VersionLabel").Text)
    End Sub

    <Fact>
    Public Sub QuitClosesWindow()
        Screen()
        CType(Find("QuitButton"), Button).PerformClick()
        ' Lets the form process the close before Visible is checked.
        Application.DoEvents()
        Assert.False(Form.Visible)
    End Sub

    <Fact>
    Public Sub GuestWifiShowsACGuestScreen()
        Environment.SetEnvironmentVariable("WIFI_SSID", "ACGuest")
        Assert.Equal("ACGuestGroupBox", Screen())
    End Sub

    <Theory>
    <InlineData("Cisco AnyConnect Secure Mobility Client", "search campus.example", "")>
    <InlineData(Nothing, "search campus.example", "Your network configuration is using external DNS servers.")>
    <InlineData(Nothing, "search home.example", "You are not connected to the college VPN server.")>
    Public Sub UnreachableServerShowsCanNotConnectScreen(vpn As String, search As String, message As String)
        MainForm.SERVER_ADDRESS = "mmserver.invalid"
        Environment.SetEnvironmentVariable("VPN_ADAPTER", vpn)
        ' Writes a search line and a loopback nameserver to resolv.conf. With a VPN adapter
        ' present, no message is expected. Without one, the "campus.example" search gives the
        ' external DNS message and "home.example" gives the not-connected message.
        IO.File.WriteAllText(Root + "/resolv.conf", search + vbLf + "nameserver 127.0.0.53" + vbLf)
        Environment.SetEnvironmentVariable("RESOLV_CONF", Root + "/resolv.conf")
        Assert.Equal("CanNotConnectGroupBox", Screen())
        ' The label shows only when a message is expected; StartsWith with "" passes for any text.
        Assert.Equal(message <> "", Find("VPNErrorLabel").Visible)
        Assert.StartsWith(message, Find("VPNErrorLabel").Text)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ReachableServerAsksForCredentials(onCollegeDomain As Boolean)
        ' Making DOMAIN_NAME the machine's own lower-cased domain makes the form fill in the
        ' lower-cased user name and lock both text boxes.
        If onCollegeDomain Then MainForm.DOMAIN_NAME = Environment.UserDomainName.ToLower
        Assert.Equal("AskForCredsGroupBox", Screen())
        Assert.Equal(If(onCollegeDomain, Environment.UserName.ToLower, ""), Find("UsernameTextBox").Text)
        Assert.Equal(Not onCollegeDomain, Find("UsernameTextBox").Enabled)
        Assert.Equal(Not onCollegeDomain, Find("PasswordTextBox").Enabled)
    End Sub

    'Lays out the shares under the mpr.dll stand-in's root, each holding a file that names it, and two accounts
    Private Sub LayOut(ParamArray shares As String())
        For Each share In shares
            ' Backslashes become slashes, so "mmserver.campus.example\homedirs$\abcd1234" becomes
            ' nested folders under Root.
            Dim folder = IO.Directory.CreateDirectory(Root + "/" + share.Replace("\", "/")).FullName
            IO.File.WriteAllText(folder + "/share", share)
        Next
        IO.File.WriteAllText(Root + "/users", "campusdomain\abcd1234 secret" + vbLf + "campusdomain\jsmith secret" + vbLf)
    End Sub

    Private Sub Connect(user As String, password As String, persistent As Boolean)
        Screen()
        Find("UsernameTextBox").Text = user
        Find("PasswordTextBox").Text = password
        CType(Find("PersistentCheckBox"), CheckBox).Checked = persistent
        CType(Find("ConnectButton"), Button).PerformClick()
    End Sub

    <Theory>
    <InlineData("abcd1234", "mmserver.campus.example\homedirs$\abcd1234", "fileshare.campus.example\students$\a\abcd1234", False)>
    <InlineData("jsmith", "mmserver.campus.example\teacherhd$\jsmith", "fileshare.campus.example\staff$\jsmith", True)>
    Public Sub ConnectMapsAllDrives(user As String, home As String, itsHome As String, persistent As Boolean)
        Dim shares = {"mmserver.campus.example\dropbox$", "mmserver.campus.example\public$", "mmserver.campus.example\teamdrives$",
                      "mmserver.campus.example\resources$", "mmserver.campus.example\common$", home, itsHome}
        ' Drives pair with shares by index: Y: maps to dropbox$, Z: to the home share and N: to
        ' the second home share.
        Dim drives = {"Y:", "X:", "W:", "V:", "U:", "Z:", "N:"}
        LayOut(shares)
        Connect(user, "secret", persistent)
        Assert.Equal("SuccessGroupBox", Form.Controls(0).Name)
        For i = 0 To 6
            Assert.Equal(shares(i), IO.File.ReadAllText(Root + "/" + drives(i) + "/share"))
            ' When the box is ticked, every drive except Y: (i = 0) is expected to also get a copy
            ' under Root/persistent. For example, for jsmith X: through N: appear there, but Y:
            ' does not.
            Assert.Equal(persistent And i > 0, IO.File.Exists(Root + "/persistent/" + drives(i) + "/share"))
        Next
        ' Splitting on the marker gives one more piece than there are occurrences, so seven
        ' successes give eight pieces.
        Assert.Equal(7, Find("MapResultsLabel").Text.Split({".....Success"}, StringSplitOptions.None).Length - 1)
    End Sub

    <Theory>
    <InlineData("wrong", "mmserver.campus.example\dropbox$", "Invalid Username or Password.  Error Code: 86")>
    <InlineData("secret", "mmserver.campus.example\public$", "Bad Network Path.  Error Code: 53")>
    Public Sub FailedDropboxShowsErrorAndAllowsRetry(password As String, share As String, message As String)
        ' Only one share exists. With the wrong password, dropbox$ exists but the login fails
        ' (code 86). With the right one, only public$ exists, so dropbox$ gives a bad-path error
        ' (code 53).
        LayOut(share)
        Connect("abcd1234", password, False)
        Assert.Equal("AskForCredsGroupBox", Form.Controls(0).Name)
        Assert.True(Find("ConnectErrorLabel").Visible)
        Assert.StartsWith(message, Find("ConnectErrorLabel").Text)
        Assert.True(Find("ConnectButton").Enabled)
    End Sub

    'Serves Version.txt and the updater stand-in on 127.0.0.1, under the program's scheme and over TLS with a certificate
    'that only the tests trust, and points the program at them
    Private Sub ServeUpdate(version As String)
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint.
        UpdateServer = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        UpdateServer.Start()
        ' Keeps the scheme of UPDATER_PROGRAM and replaces only the host, port and path, giving a
        ' prefix that ends in "/DriveMapper/".
        Dim prefix = New UriBuilder(MainForm.UPDATER_PROGRAM) With {.Host = "127.0.0.1", .Port = CType(UpdateServer.LocalEndpoint, Net.IPEndPoint).Port, .Path = "/DriveMapper/"}.ToString()
        Dim files As New Collections.Generic.Dictionary(Of String, Byte()) From {
            {"Version.txt", Text.Encoding.ASCII.GetBytes(version + vbCrLf)},
            {"MMDM-Updater.exe", IO.File.ReadAllBytes(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MMDM-Updater.exe"))}}
        ' Within the sh -c script, $0 is the path given after it, so the key and certificate are
        ' written as update.pfx.key and update.pfx.crt beside update.pfx. The empty export
        ' password matches the "" used to load it next, and WaitForExit makes sure the file is
        ' complete first.
        Process.Start("sh", "-c ""openssl req -x509 -newkey rsa:2048 -nodes -subj /CN=127.0.0.1 -keyout $0.key -out $0.crt && openssl pkcs12 -export -legacy -passout pass: -inkey $0.key -in $0.crt -out $0"" " + Root + "/update.pfx").WaitForExit()
        Dim certificate As New Security.Cryptography.X509Certificates.X509Certificate2(Root + "/update.pfx", "")
        ' Ignores the reported errors and accepts only a certificate whose hash equals the
        ' generated one, so the self-signed certificate passes.
        Net.ServicePointManager.ServerCertificateValidationCallback = Function(sender, cert, chain, errors) cert.GetCertHashString() = certificate.GetCertHashString()
        ' Serves one request per connection, forever, in the background; each Using block closes
        ' the connection after its response.
        Threading.Tasks.Task.Run(Sub()
                                     While True
                                         Using client = UpdateServer.AcceptTcpClient(), tls As New Net.Security.SslStream(client.GetStream())
                                             tls.AuthenticateAsServer(certificate)
                                             ' Only the request line is read; for "GET
                                             ' /DriveMapper/Version.txt HTTP/1.1" the second word
                                             ' gives the file name "Version.txt".
                                             Dim body = files(IO.Path.GetFileName(New IO.StreamReader(tls).ReadLine().Split(" "c)(1)))
                                             ' Content-Length is the body's byte count, and
                                             ' "Connection: close" matches the connection ending
                                             ' after each reply.
                                             Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" + vbCrLf + "Content-Length: " & body.Length & vbCrLf + "Connection: close" + vbCrLf + vbCrLf)
                                             tls.Write(head, 0, head.Length)
                                             tls.Write(body, 0, body.Length)
                                         End Using
                                     End While
                                 End Sub)
        MainForm.UPDATE_VERSIONFILE_LOCATION = prefix + "Version.txt"
        MainForm.UPDATER_PROGRAM = prefix + "MMDM-Updater.exe"
        MainForm.UPDATE_PROGRAMFILE_LOCATION = prefix + "MMServer-DriveMapper.exe"
    End Sub

    'Clicks the button once the Update Found screen is in front and waits for an answer
    Private Sub ClickOnUpdateFound(button As String)
        ' Stops the timer before clicking so the button is pressed only once.
        AddHandler Clicker.Tick, Sub()
                                     If Form.Controls(0).Name = "UpdateFoundGroupBox" Then
                                         Clicker.Stop()
                                         CType(Find(button), Button).PerformClick()
                                     End If
                                 End Sub
        Clicker.Start()
    End Sub

    <Theory>
    <InlineData("1.05", "Version 1.05 is available for download.")>
    <InlineData("1.04", "A new version of this application was found.")>
    Public Sub DeclinedOrNoUpdateGoesOnToStartUpChecks(version As String, label As String)
        ServeUpdate(version)
        ClickOnUpdateFound("UpdateNoButton")
        ' After No, the start-up checks go on to the credentials screen, and the update label
        ' keeps the text set for the version that was served.
        Assert.Equal("AskForCredsGroupBox", Screen())
        Assert.Equal(label, Find("UpdateVersionLabel").Text)
        Assert.True(Find("QuitButton").Visible)
    End Sub

    <Fact>
    Public Sub AcceptedUpdateStartsDownloadedUpdater()
        Dim log = IO.Path.Combine(Application.StartupPath, "MMDM-Updater.log")
        IO.File.Delete(log)
        ServeUpdate("1.05")
        ClickOnUpdateFound("UpdateYesButton")
        ' After Yes, the form closes during start-up, so Screen returns Nothing.
        Assert.Null(Screen())
        ' The updater runs as a separate process, so the log is polled for up to 30 seconds.
        Dim until = Date.Now.AddSeconds(30)
        While Not IO.File.Exists(log) And Date.Now < until
            Threading.Thread.Sleep(100)
        End While
        Assert.Equal(Application.ExecutablePath + "|" + MainForm.UPDATE_PROGRAMFILE_LOCATION, IO.File.ReadAllText(log))
        IO.File.Delete(log)
        ' Removes the downloaded updater so later runs start without it.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "MMDM-Updater.exe"))
    End Sub
End Class

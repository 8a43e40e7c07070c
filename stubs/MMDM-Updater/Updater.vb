'Stand-in for MMDM-Updater.exe, the separate program that replaces the drive mapper with the
'version it downloads. This one only writes what it was handed, "<program path>|<download
'address>", into MMDM-Updater.log beside itself, and ends. Its own path may come with the
'Windows separator that the drive mapper starts it with.
Module Updater
    Sub Main(args As String())
        Dim folder = IO.Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\", "/"))
        IO.File.WriteAllText(IO.Path.Combine(folder, "MMDM-Updater.log"), String.Join(" ", args))
    End Sub
End Module

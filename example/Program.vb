''' <summary>
''' Writes a sample configuration of two programs, two users and workstation settings to an XML
''' file, reads it back and prints what was loaded. The path is the first command-line argument, or
''' config.xml in the working directory when none is given. The writer is closed before the reader
''' opens the same path, so the read sees the finished file. A login result is then built from the
''' first loaded user and printed.
''' </summary>
Module Program
    Sub Main(ByVal args As String())
        Dim path As String = If(args.Length > 0, args(0), "config.xml")
        Dim programs As New ArrayList From {New ICProgram("Calculator", "C:\Windows\calc.exe", ProgType.Normal), New ICProgram("Updater", "C:\Tools\update.exe", ProgType.Autorun)}
        Dim users As New ArrayList From {New ICUser("alice", "alice-pw", PrivLevel.Standard), New ICUser("bob", "bob-pw", PrivLevel.Standard)}
        Dim details As New WorkstationDetails("kiosk", "kiosk-pw", "Office Laser", True, "C:\wallpaper.jpg", False, "http://intranet/")
        ' ICProgram and ICUser are passed as extra types because the lists are ArrayLists.
        ' XmlSerializer cannot otherwise handle their items, and serialization fails without them.
        Dim serializer As New XmlSerializer(GetType(Container), New Type() {GetType(ICProgram), GetType(ICUser)})
        Using writer As New StreamWriter(path)
            serializer.Serialize(writer, New Container(programs, users, details))
        End Using
        Dim loaded As Container
        Using reader As New StreamReader(path)
            loaded = CType(serializer.Deserialize(reader), Container)
        End Using
        Console.WriteLine("Loaded " & path)
        ' The typed loop variable casts each item, so an item of any other type would throw
        ' InvalidCastException.
        For Each p As ICProgram In loaded.Programs
            Console.WriteLine("Program: {0} ({1}) {2}", p.Name, p.ProgType, p.FilePath)
        Next
        For Each u As ICUser In loaded.Users
            Console.WriteLine("User: {0} ({1})", u.Username, u.PrivLevel)
        Next
        Dim w As WorkstationDetails = loaded.WorkstationDetails
        Console.WriteLine("Workstation: user {0}, printer {1}, ask for password {2}, wallpaper {3}, external drives {4}, home page {5}", _
            w.WindowsUserName, w.DefaultPrinterName, w.AskForPassword, w.WallpaperPath, w.AllowExternalDrives, w.IEHomePage)
        ' Users(0) throws if the loaded user list is empty. Here it is alice, as written above.
        Dim first As ICUser = CType(loaded.Users(0), ICUser)
        Dim login As New LoginResults(True, first.Username, "1", first.PrivLevel)
        Console.WriteLine("Login: {0} (id {1}, {2}) passed challenge {3}", login.UserName, login.UserID, login.PrivLevel, login.PassedChallenge)
    End Sub
End Module

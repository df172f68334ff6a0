Public Class ConfigTests
    <Fact()> _
    Public Sub ProgramEntriesKeepTheirFieldsInAContainer()
        ' Nothing is passed for the workstation details, so this test only touches the program
        ' list.
        Dim c As New Container(New ArrayList From {New ICProgram("Notepad", "C:\notepad.exe", ProgType.Whitelist)}, New ArrayList, Nothing)
        Dim p As ICProgram = CType(c.Programs(0), ICProgram)
        Assert.Equal("Notepad", p.Name)
        Assert.Equal("C:\notepad.exe", p.FilePath)
        Assert.Equal(ProgType.Whitelist, p.ProgType)
    End Sub

    <Fact()> _
    Public Sub UserAccountsKeepTheirFieldsInAContainer()
        Dim c As New Container(New ArrayList, New ArrayList From {New ICUser("ann", "secret", PrivLevel.Standard)}, Nothing)
        Dim u As ICUser = CType(c.Users(0), ICUser)
        Assert.Equal("ann", u.Username)
        Assert.Equal("secret", u.Password)
        Assert.Equal(PrivLevel.Standard, u.PrivLevel)
    End Sub

    <Fact()> _
    Public Sub WorkstationArgumentsLandInTheirOwnFields()
        Dim w As New WorkstationDetails("kiosk", "pw", "Laser", True, "C:\wall.jpg", False, "http://intranet/")
        ' The expected array must follow the constructor's argument order for the seven values to
        ' line up with their properties.
        Assert.Equal(New Object() {"kiosk", "pw", "Laser", True, "C:\wall.jpg", False, "http://intranet/"}, _
            New Object() {w.WindowsUserName, w.WindowsUserPassword, w.DefaultPrinterName, w.AskForPassword, w.WallpaperPath, w.AllowExternalDrives, w.IEHomePage})
    End Sub

    <Fact()> _
    Public Sub LoginResultsCarryTheirValuesAndStartUnpassed()
        Dim r As New LoginResults(True, "ann", "7", PrivLevel.Standard)
        Assert.Equal(New Object() {True, "ann", "7", PrivLevel.Standard}, New Object() {r.PassedChallenge, r.UserName, r.UserID, r.PrivLevel})
        ' A LoginResults built with no arguments starts with PassedChallenge False.
        Assert.False(New LoginResults().PassedChallenge)
    End Sub

    ''' <summary>
    ''' Serializes into an in-memory string and deserializes it with the same serializer, so the
    ''' type list matches both ways. Deserialize returns Object, which is cast back to T. Pass
    ''' extraTypes whenever the value holds ArrayLists.
    ''' </summary>
    Private Shared Function RoundTrip(Of T)(ByVal value As T, ByVal ParamArray extraTypes As Type()) As T
        Dim s As New XmlSerializer(GetType(T), extraTypes)
        Dim w As New StringWriter()
        s.Serialize(w, value)
        Return CType(s.Deserialize(New StringReader(w.ToString())), T)
    End Function

    <Fact()> _
    Public Sub ContainerAndLoginResultsSurviveAnXmlRoundTrip()
        Dim c As Container = RoundTrip(New Container( _
            New ArrayList From {New ICProgram("Calc", "calc.exe", ProgType.Normal), New ICProgram("Boot", "boot.exe", ProgType.Autorun)}, _
            New ArrayList From {New ICUser("ann", "secret", PrivLevel.Standard)}, _
            New WorkstationDetails("kiosk", "pw", "Laser", True, "wall.jpg", False, "http://intranet/")), GetType(ICProgram), GetType(ICUser))
        ' Reading index 1 checks that the second program, Boot, kept its position as well as its
        ' fields.
        Dim p As ICProgram = CType(c.Programs(1), ICProgram)
        Dim u As ICUser = CType(c.Users(0), ICUser)
        Dim w As WorkstationDetails = c.WorkstationDetails
        ' A count of 2 shows that the round trip neither dropped nor added list items.
        Assert.Equal(2, c.Programs.Count)
        Assert.Equal(New Object() {"Boot", "boot.exe", ProgType.Autorun}, New Object() {p.Name, p.FilePath, p.ProgType})
        Assert.Equal(New Object() {"ann", "secret", PrivLevel.Standard}, New Object() {u.Username, u.Password, u.PrivLevel})
        Assert.Equal(New Object() {"kiosk", "pw", "Laser", True, "wall.jpg", False, "http://intranet/"}, _
            New Object() {w.WindowsUserName, w.WindowsUserPassword, w.DefaultPrinterName, w.AskForPassword, w.WallpaperPath, w.AllowExternalDrives, w.IEHomePage})
        ' No extra types are passed here. Rebuilding a LoginResults relies on its parameterless
        ' constructor, which XmlSerializer requires.
        Dim r As LoginResults = RoundTrip(New LoginResults(True, "ann", "7", PrivLevel.Standard))
        Assert.Equal(New Object() {True, "ann", "7", PrivLevel.Standard}, New Object() {r.PassedChallenge, r.UserName, r.UserID, r.PrivLevel})
    End Sub
End Class

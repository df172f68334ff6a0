''' <summary>
''' Serializable bundle of per-workstation settings covering Windows sign-in, printing, desktop
''' wallpaper, drive access and browser start page; the full constructor copies each argument into
''' its field.
''' </summary>
<Serializable()> _
Public Class WorkstationDetails
    ''' <summary>
    ''' This one declaration gives all three fields the type String.
    ''' </summary>
    Public WindowsUserName, WindowsUserPassword, DefaultPrinterName As String
    Public AskForPassword As Boolean
    Public WallpaperPath As String
    Public AllowExternalDrives As Boolean
    Public IEHomePage As String
    ''' <summary>
    ''' Leaves every String field Nothing and both flags False.
    ''' </summary>
    Public Sub New()

    End Sub
    Public Sub New(ByVal WindowsUserName As String, ByVal WindowsUserPassword As String, ByVal DefaultPrinterName As String, ByVal AskForPassword As Boolean, ByVal WallpaperPath As String, ByVal AllowExternalDrives As Boolean, ByVal IEHomePage As String)
        Me.WindowsUserName = WindowsUserName
        Me.WindowsUserPassword = WindowsUserPassword
        Me.DefaultPrinterName = DefaultPrinterName
        Me.AskForPassword = AskForPassword
        Me.WallpaperPath = WallpaperPath
        Me.AllowExternalDrives = AllowExternalDrives
        Me.IEHomePage = IEHomePage
    End Sub
End Class

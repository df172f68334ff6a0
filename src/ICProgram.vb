''' <summary>
''' Serializable record of one program entry, holding its name, file path and ProgType category; the
''' empty constructor leaves all three unset.
''' </summary>
<Serializable()> _
Public Class ICProgram
    Public Name As String
    Public FilePath As String
    Public ProgType As ProgType
    Public Sub New()

    End Sub
    Public Sub New(ByVal Name As String, ByVal FilePath As String, ByVal ProgramType As ProgType)
        Me.FilePath = FilePath
        Me.Name = Name
        Me.ProgType = ProgramType
    End Sub
End Class

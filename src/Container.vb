''' <summary>
''' Bundles program and user lists with one workstation settings object; the full constructor keeps
''' the caller's references as given.
''' </summary>
Public Class Container
    Public Programs As ArrayList
    Public Users As ArrayList
    Public WorkstationDetails As WorkstationDetails
    Public Sub New()

    End Sub
    Public Sub New(ByVal Programs As ArrayList, ByVal Users As ArrayList, ByVal WorkstationDetails As WorkstationDetails)
        Me.Programs = Programs
        Me.Users = Users
        Me.WorkstationDetails = WorkstationDetails
    End Sub
End Class

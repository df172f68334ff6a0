''' <summary>
''' Serializable outcome of a login attempt, carrying whether the challenge was passed together with
''' the user's name, string ID and privilege level.
''' </summary>
<Serializable()> _
Public Class LoginResults
    Public PassedChallenge As Boolean
    Public UserName As String
    Public UserID As String
    Public PrivLevel As PrivLevel
    Public Sub New()

    End Sub
    Public Sub New(ByVal PassedChallenge As Boolean, ByVal UserName As String, ByVal UserID As String, ByVal PrivLevel As PrivLevel)
        Me.PassedChallenge = PassedChallenge
        Me.UserName = UserName
        Me.UserID = UserID
        Me.PrivLevel = PrivLevel
    End Sub
End Class

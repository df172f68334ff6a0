''' <summary>
''' Serializable user record with name, password and PrivLevel, stored exactly as passed to the
''' constructor in public fields.
''' </summary>
<Serializable()> _
Public Class ICUser
    Public Username As String
    Public Password As String
    Public PrivLevel As PrivLevel
    Public Sub New()

    End Sub
    Public Sub New(ByVal Username As String, ByVal Password As String, ByVal PrivLevel As PrivLevel)
        Me.Username = Username
        Me.Password = Password
        Me.PrivLevel = PrivLevel
    End Sub
End Class

Imports Xunit

<Collection("System")>
Public Class LoginTests

    <Fact>
    Public Sub GoodPasswordLogsInAndWrongPasswordIsRefused()
        Dim user As New clsUser("U0001", "master", "Ship Master (Master)")
        Assert.True(user.ValidUser)
        Assert.Equal(1, user.Verified)
        Assert.Equal("9", user.AccessLevel)

        Assert.False(New clsUser("U0001", "wrong", "Ship Master (Master)").ValidUser)
    End Sub
End Class

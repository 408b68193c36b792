Imports DevExpress.XtraEditors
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
        ' By login and password, each is matched as itself: the built-in administrator's, split otherwise, is refused.
        Assert.True(New clsUser("ADMI", "ALLSHIPS").ValidUser)
        Assert.False(New clsUser("ADMIA", "LLSHIPS").ValidUser)
    End Sub

    <Fact>
    Public Sub UserPickedThenClearedLeavesTheLoginOpen()
        Using login As New dlgLogin
            login.Show()
            Dim users As LookUpEdit = CType(login.Controls.Find("cmbUsers", True).Single(), LookUpEdit)
            ' The user picks the first user, then empties the box.
            users.ItemIndex = 0
            users.EditValue = Nothing
            Assert.True(login.Visible)
            Assert.Null(login.User)
        End Using
    End Sub
End Class

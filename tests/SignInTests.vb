Public Class SignInTests

    <Fact>
    Public Sub StoredPasswordHashChecksOnlyItsOwnPassword()
        Dim hasher As New PasswordHasher()
        Dim stored As String = hasher.Hash("Glass#2024")
        Assert.Equal(3, stored.Split("."c).Length)
        Assert.True(hasher.Check(stored, "Glass#2024"))
        Assert.False(hasher.Check(stored, "glass#2024"))
        Assert.False(hasher.Check("not-a-hash", "Glass#2024"))
    End Sub

End Class

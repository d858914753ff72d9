Imports MyTaxBookTelmevik
Imports Xunit

Public Class CmpSeedTests
    ' As the program's getEncryptData/getDecryptData call it: a seed key, then a key from the user ID.
    <Fact>
    Public Sub EncryptThenDecryptGivesTheInputBackUnderItsKeyOnly()
        Dim seed As New CmpSeed With {.SeedKey = "SEED_KEY_PLACEHOLDER"}
        Dim key = seed.GetSeedKeyID("user01")
        Assert.Equal(16, key.Length)
        Dim enc = seed.SetEncryptData(key, "800101-1234567 가나다")
        Assert.NotEqual("800101-1234567 가나다", enc)
        Assert.Equal("800101-1234567 가나다", seed.GetDeCryptData(key, enc))
        Assert.NotEqual("800101-1234567 가나다", seed.GetDeCryptData(seed.GetSeedKeyID("user02"), enc))
    End Sub
End Class

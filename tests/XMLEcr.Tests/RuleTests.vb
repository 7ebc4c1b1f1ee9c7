Public Class RuleTests
    <Fact>
    Public Sub VerifyClipsAGoodPacketAndRefusesBadOnes()
        Dim v As New UdpVerify.Verify
        Dim payload = Text.Encoding.ASCII.GetBytes("00/v/")
        Dim sum As Integer = payload.Sum(Function(b) CInt(b)) Mod 256 Mod 100
        Dim good = payload.Concat(Text.Encoding.ASCII.GetBytes(sum.ToString("00"))).ToArray()
        Assert.True(v.verifypacket(good))
        Assert.Equal("00/v/", Text.Encoding.ASCII.GetString(good))
        Dim bad = payload.Concat(Text.Encoding.ASCII.GetBytes(((sum + 1) Mod 100).ToString("00"))).ToArray()
        Assert.False(v.verifypacket(bad))
        Assert.False(v.verifypacket(New Byte() {48, 48}))
    End Sub
End Class

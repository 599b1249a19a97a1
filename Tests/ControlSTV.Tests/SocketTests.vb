' Socket.UDP: what its callers cannot use fails where they make it, not later and silently.
Public Class SocketTests

    <Fact>
    Public Sub RemoteHostThatIsNoAddressThrows()
        Dim udp As New Global.Socket.UDP()
        Try
            udp.RemoteHost = "127.0.9.2"
            Assert.Throws(Of FormatException)(Sub() udp.RemoteHost = "amplificador")
            Assert.Equal("127.0.9.2", udp.RemoteHost)
        Finally
            udp.Close()
        End Try
    End Sub

End Class

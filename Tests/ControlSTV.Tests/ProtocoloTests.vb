Imports STV_DLL

' Rules of STV_DLL.STV seen from a bare UDP peer on loopback that stands where the amplifier's
' command port (60000) would be.
Public Class ProtocoloTests

    Private Shared Function RecibeComando(ByVal peer As UdpClient, ByVal comando As UShort, ByVal hasta As DateTime) As Byte()
        Dim origen As New IPEndPoint(IPAddress.Any, 0)
        peer.Client.ReceiveTimeout = 500
        While DateTime.Now < hasta
            Try
                Dim trama() As Byte = peer.Receive(origen)
                If trama.Length >= 6 AndAlso trama(2) * 256 + trama(3) = comando Then Return trama
            Catch ex As SocketException
            End Try
        End While
        Return Nothing
    End Function

    <Fact>
    Public Sub SetCommandGoesOutAsSizeCommandRwChecksumPayload()
        Using peer As New UdpClient(New IPEndPoint(IPAddress.Parse("127.0.9.1"), 60000))
            Dim amp As New STV()
            Dim trama() As Byte
            Try
                Assert.Equal(STV.STV_ERR_OK, amp.Connect("127.0.9.1"))
                amp.set_Power_On(True)
                trama = RecibeComando(peer, 65499, DateTime.Now.AddSeconds(5))
            Finally
                amp.Dispose()
            End Try
            ' 1 byte of payload, command FF DB, RW 2 (set), checksum (0+1+255+219+2+1) mod 256, payload 1.
            Assert.Equal(New Byte() {0, 1, 255, 219, 2, 222, 1}, trama)
        End Using
    End Sub

End Class

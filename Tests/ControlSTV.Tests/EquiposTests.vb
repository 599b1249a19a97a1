Imports System.Windows.Forms

' Jobs of the device list: add, select, remove, save and load the list, sort.
Public Class EquiposTests

    <Fact>
    Public Sub AddOneAmplifierShowsModelFirmwareAndState()
        Using amp As New Amplificador("127.0.10.1", "--model", "4", "--version", "2.0.7")
            EnVentanaPrincipal(Sub(frm)
                                   AnadeEquipo(frm, amp.IP)
                                   Assert.True(Conectado(frm, amp.IP))
                                   Dim celdas As DataGridViewCellCollection = Fila(frm, amp.IP).Cells
                                   Assert.Equal("STV-4200", celdas(1).Value)
                                   Assert.Equal("2.0.7", celdas(2).Value)
                               End Sub)
        End Using
    End Sub

End Class

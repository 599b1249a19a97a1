Imports System.Windows.Forms

' The main window built and shown as the program does (its Load runs).
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowLoadsWithTitleTabsGridAndSwitchesLanguage()
        EnVentanaPrincipal(
            Sub(frm)
                ' Load titles the window "<entry assembly> - <version>"; under the test runner the
                ' entry assembly is the runner.
                Dim entrada As Reflection.AssemblyName = Reflection.Assembly.GetEntryAssembly().GetName()
                Assert.Equal(entrada.Name & " - " & entrada.Version.ToString(), frm.Text)

                Dim tabs As TabControl = frm.tbcSTV
                Assert.Equal({"tbcSTVgeneral", "tbcSTVmedidas", "tbcSTVcanales", "tbcSTVprioridad", "tbcSTVcobranet", "tbcSTVlogs"},
                             tabs.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name).ToArray())
                Assert.Equal("Measurements", tabs.TabPages(1).Text)
                Assert.Equal(5, frm.dgvEquipos.Columns.Count)
                Assert.True(frm.dgvEquipos.Visible)

                Dim etiqueta As Control = frm.Controls.Find("Label139", True)(0)
                Assert.Equal("Device information", etiqueta.Text)
                frm.ToolStripMenuItem4.PerformClick()   ' Idioma > Español
                Assert.Equal("Información del equipo", etiqueta.Text)
                Assert.Equal("Medidas", tabs.TabPages(1).Text)
                frm.ToolStripMenuItem3.PerformClick()   ' Language > English
                Assert.Equal("Device information", etiqueta.Text)
                Assert.Equal("Measurements", tabs.TabPages(1).Text)
            End Sub)
    End Sub

End Class

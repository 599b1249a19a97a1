Imports System.Runtime.ExceptionServices
Imports System.Windows.Forms

' The main window built and shown as the program does (its Load runs), on a thread of its own so
' the cultures that ChangeLanguage sets stay there.
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowLoadsWithTitleTabsGridAndSwitchesLanguage()
        Dim fallo As ExceptionDispatchInfo = Nothing
        Dim hilo As New Thread(
            Sub()
                Try
                    ' Close disposes the shown window; a second Dispose would run its Disposed handler again.
                    Dim frm As New ControlSTV.frmControlSTV()
                    Try
                        frm.Show()
                        Application.DoEvents()

                        ' Load titles the window "<entry assembly> - <version>"; under the test
                        ' runner the entry assembly is the runner.
                        Dim entrada As Reflection.AssemblyName = Reflection.Assembly.GetEntryAssembly().GetName()
                        Assert.Equal(entrada.Name & " - " & entrada.Version.ToString(), frm.Text)

                        Dim tabs As TabControl = CType(frm.Controls.Find("tbcSTV", True)(0), TabControl)
                        Assert.Equal({"tbcSTVgeneral", "tbcSTVmedidas", "tbcSTVcanales", "tbcSTVprioridad", "tbcSTVcobranet", "tbcSTVlogs"},
                                     tabs.TabPages.Cast(Of TabPage)().Select(Function(p) p.Name).ToArray())
                        Assert.Equal("Measurements", tabs.TabPages(1).Text)
                        Dim grid As DataGridView = CType(frm.Controls.Find("dgvEquipos", True)(0), DataGridView)
                        Assert.Equal(5, grid.Columns.Count)
                        Assert.True(grid.Visible)

                        Dim idioma As ToolStripMenuItem = CType(frm.MainMenuStrip.Items("IdiomaToolStripMenuItem"), ToolStripMenuItem)
                        Dim etiqueta As Control = frm.Controls.Find("Label139", True)(0)
                        Assert.Equal("Device information", etiqueta.Text)
                        idioma.DropDownItems("ToolStripMenuItem4").PerformClick()   ' Idioma > Español
                        Assert.Equal("Información del equipo", etiqueta.Text)
                        Assert.Equal("Medidas", tabs.TabPages(1).Text)
                        idioma.DropDownItems("ToolStripMenuItem3").PerformClick()   ' Language > English
                        Assert.Equal("Device information", etiqueta.Text)
                        Assert.Equal("Measurements", tabs.TabPages(1).Text)
                    Finally
                        frm.Close()
                    End Try
                Catch ex As Exception
                    fallo = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        hilo.SetApartmentState(ApartmentState.STA)
        hilo.Start()
        hilo.Join()
        If fallo IsNot Nothing Then fallo.Throw()
    End Sub

End Class

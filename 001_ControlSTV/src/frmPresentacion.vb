Imports System.Reflection

Public Class frmPresentacion

    Private Sub frmPresentacion_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim aNombre As AssemblyName
        Dim ensamblado As Assembly

        ' GetEntryAssembly returns the started executable, so the label shows the application's
        ' version even if this form sits in a library.
        ensamblado = Assembly.GetEntryAssembly()
        aNombre = ensamblado.GetName
        Dim v As System.Version = aNombre.Version

        ' Shows the version of the running executable, e.g. 1.2.0.0.
        lblVersion.Text = v.ToString
    End Sub
End Class

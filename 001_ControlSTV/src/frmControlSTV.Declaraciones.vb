Imports STV_DLL.stv.util
Imports STV_DLL.stv.thermal
Imports STV_DLL.stv.generator
Imports STV_DLL.stv.freqAmp



Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Variables"



#End Region

End Class

' Declares the part of the frmControlSTV form class that holds its designer-created controls, its
' working state and its numeric constants, with no method bodies of its own. The control fields
' are Friend WithEvents, so any Handles clause in the partial class binds to whichever object the
' field currently holds. The state fields hold the equipos collection, the drawing objects behind
' vumetroIN and vumetroOUT, the current stvActiva and channel, and references to child forms that
' stay Nothing until something creates them. The constants define single-bit error flags, a 128 by
' 64 one-bit bitmap size and sequential result codes for bitmap checks, all fixed at compile time.
Imports STV_DLL
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmControlSTV
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different control to one detaches the
    ''' handlers from the old object and attaches them to the new one. Friend access lets other code
    ''' in the same assembly reach each control directly.
    ''' </summary>
    Friend WithEvents rb2200 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents btnGenReset As System.Windows.Forms.Button
    Friend WithEvents cbxLogoGen As System.Windows.Forms.CheckBox
    Friend WithEvents pnlMedFA As System.Windows.Forms.Panel
    Friend WithEvents tbxFA75Vdn As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents tbxFA75Vdp As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents tbxFA75Vin As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents tbxFA75Vip As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents tbxFA230V As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tbxFA230i As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tbxFA12vn As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbxFA12vp As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents tbxGenINominal As System.Windows.Forms.TextBox
    Friend WithEvents tbxGenCNominal As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents mnuPrincipal As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarIPsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargarIPsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator entries in the menus only draw a divider between items and carry no
    ''' command of their own.
    ''' </summary>
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEquipoGuardarPreset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEquipoCargarPreset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEquipoSeleccionarTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEquipoDeseleccionarTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEquipoEliminarSeleccionados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEquipoEliminarTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuContextualEquiposResetearTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuEquipoResetearSeleccionados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuEquipoResetearTodos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlPrioPresets As System.Windows.Forms.Panel
    Friend WithEvents btnPrioCargaFabrica As System.Windows.Forms.Button
    Friend WithEvents btnPrioCargaPreset As System.Windows.Forms.Button
    Friend WithEvents btnPrioGuardaPreset As System.Windows.Forms.Button
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents SensadoDeMódulosAmplificaciónDelEquipoSeleccionadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SensadoDeFuenteAliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SensadoDeFuenteAlimentaciónDeTodosLosEquiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarFirmwareDeLosEquiposSeleccionadosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualizarFirmwareDeTodosLosEquiposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' With SaveFileDialog and OpenFileDialog, ShowDialog returns DialogResult.OK only when the
    ''' user confirms a choice, and FileName holds the chosen path only in that case.
    ''' </summary>
    Friend WithEvents sfdPresetEquipo As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofdPresetEquipo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents gbxErrMods As System.Windows.Forms.GroupBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents gbxErrChans As System.Windows.Forms.GroupBox
    Friend WithEvents cbxClipC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxClipC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestDerivC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestDerivC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestSimC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestSimC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestGanC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestGanC1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProtC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProtC1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents cbxErrMpcM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrMpcM1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrPresetAdauM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrPresetAdauM1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrRunAdauM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrRunAdauM1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrWrAdauM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrWrAdauM1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrEepromM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrEepromM1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents cbxExRotoC2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExRotoC1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents cbxExRotoC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxExRotoC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxClipC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxClipC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestDerivC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestDerivC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestSimC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestSimC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestGanC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTestGanC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProtC4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxProtC3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrWrPresetEepromM2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxErrWrPresetEepromM1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label181 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label183 As System.Windows.Forms.Label
    Friend WithEvents Label184 As System.Windows.Forms.Label
    Friend WithEvents Label185 As System.Windows.Forms.Label
    Friend WithEvents Label186 As System.Windows.Forms.Label
    Friend WithEvents Label187 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label189 As System.Windows.Forms.Label
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents Label174 As System.Windows.Forms.Label
    Friend WithEvents Label175 As System.Windows.Forms.Label
    Friend WithEvents Label176 As System.Windows.Forms.Label
    Friend WithEvents Label177 As System.Windows.Forms.Label
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents cbxMedClipNCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipPCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedDCCh1 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedDCCh4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipNCh4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipPCh4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedDCCh3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipNCh3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipPCh3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedDCCh2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipNCh2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMedClipPCh2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A single ToolTip component can serve many controls, because its text is set separately for
    ''' each control through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btngenValoresFab As System.Windows.Forms.Button
    Friend WithEvents btnKnC1cob As System.Windows.Forms.Button
    Friend WithEvents btnBdC1cob As System.Windows.Forms.Button
    Friend WithEvents btnBdC4cob As System.Windows.Forms.Button
    Friend WithEvents btnKnC4cob As System.Windows.Forms.Button
    Friend WithEvents btnBdC3cob As System.Windows.Forms.Button
    Friend WithEvents btnKnC3cob As System.Windows.Forms.Button
    Friend WithEvents btnBdC2cob As System.Windows.Forms.Button
    Friend WithEvents btnKnC2cob As System.Windows.Forms.Button
    Friend WithEvents btnBdCPcob As System.Windows.Forms.Button
    Friend WithEvents btnKnCPcob As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkGLineal As System.Windows.Forms.CheckBox
    Friend WithEvents chkDC As System.Windows.Forms.CheckBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents chkGLinealPrio As System.Windows.Forms.CheckBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents ckEnableEtherNet As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbPowerOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbStandby As System.Windows.Forms.RadioButton
    Friend WithEvents rbAnalogica As System.Windows.Forms.RadioButton
    Friend WithEvents rbDigital As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' These column objects belong to a DataGridView and are also held as fields, so code can refer
    ''' to a column directly instead of by name or index.
    ''' </summary>
    Friend WithEvents IP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Equipo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Firmware As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells of a DataGridViewImageColumn display an Image value, so whatever goes into the Estado
    ''' cells must be an Image.
    ''' </summary>
    Friend WithEvents Estado As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Cells of a DataGridViewCheckBoxColumn hold a Boolean or CheckState value, which the user can
    ''' toggle directly in the grid.
    ''' </summary>
    Friend WithEvents Logo As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents IdiomaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem


#Region "Variables"
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0.
    ''' </summary>
    Private equipos As New Collection
    'Vúmetros
    Private vumGradiente As System.Drawing.Drawing2D.LinearGradientBrush
    ''' <summary>
    ''' Before a ColorBlend is assigned to a gradient brush's InterpolationColors, its Colors and
    ''' Positions arrays must be the same length. Positions must also start at 0 and end at 1, or
    ''' the assignment throws.
    ''' </summary>
    Private vumColors As System.Drawing.Drawing2D.ColorBlend
    ''' <summary>
    ''' These Graphics objects and the gradient brush above are disposable GDI+ resources, and each
    ''' Graphics object is tied to the surface it was created from. Drawing through one after that
    ''' surface is disposed fails.
    ''' </summary>
    Private vumetroIN As Graphics
    Private vumetroOUT As Graphics

    'Funcionamiento de la comunicación
    Private Automatico As Boolean

    'Estado de la STV
    Private stvActiva As sEquipo
    ''' <summary>
    ''' A Byte holds only 0 to 255 and starts at 0 until it is assigned.
    ''' </summary>
    Private stvCanalActivo As Byte

    ''' <summary>
    ''' Each child-form field stays Nothing until a form is created and assigned to it. A form that
    ''' has been closed and disposed throws ObjectDisposedException if it is shown again, so a new
    ''' instance must be assigned first.
    ''' </summary>
    Private sensadoModulos As frmSensadoModulos
    Private sensadoFuente As frmSensadoFuente
    ''' <summary>
    ''' Because this field is Public Shared, a single frmBootLoader reference is shared by every
    ''' frmControlSTV instance. Other classes can reach it as frmControlSTV.cargaFirmware.
    ''' </summary>
    Public Shared cargaFirmware As frmBootLoader
    Private cargaLogo As frmLogo

    ''' <summary>
    ''' Like the other child-form fields, this starts as Nothing.
    ''' </summary>
    Private frmMsj As frmMensaje

    ''' <summary>
    ''' The ResourceManager looks up the base name "ControlSTV.Textos" in the assembly that contains
    ''' frmControlSTV. Lookups use CurrentUICulture unless a culture is passed, and fall back to the
    ''' neutral resources. GetString returns Nothing for an unknown key, and throws
    ''' MissingManifestResourceException if no resources for that base name can be found.
    ''' </summary>
    Private rm As New System.Resources.ResourceManager("ControlSTV.Textos", GetType(frmControlSTV).Assembly)


#End Region

#Region "Constantes"
    ''' <summary>
    ''' Being Private Const, this value is visible only inside frmControlSTV. The compiler
    ''' substitutes 1000 wherever the name appears, so editing it here changes every use at once.
    ''' </summary>
    Private Const TMR_CON As Integer = 1000

    'Estados de error de la STV
    Const STV_ER_OK As Integer = &H0
    ''' <summary>
    ''' Each error constant is a distinct power of two, so several can be combined in one Integer
    ''' with Or, and one can be tested with (value And flag) &lt;&gt; 0. For example,
    ''' STV_ER_W_EEPROM Or STV_ER_PROTECT_C1 gives &amp;H41, and &amp;H41 And &amp;H40 gives
    ''' &amp;H40, which is nonzero. STV_ER_OK is zero, so And with it always yields 0; it can only
    ''' be checked by comparing the whole value with =.
    ''' </summary>
    Const STV_ER_W_EEPROM As Integer = &H1
    Const STV_ER_W_ADAU As Integer = &H2
    Const STV_ER_R_ADAU As Integer = &H4
    Const STV_ER_N_PRESET As Integer = &H8
    Const STV_ER_E2PROM As Integer = &H10
    Const STV_ER_MPC3008 As Integer = &H20
    Const STV_ER_PROTECT_C1 As Integer = &H40
    Const STV_ER_PROTECT_C2 As Integer = &H80
    Const STV_ER_G_C1 As Integer = &H100
    Const STV_ER_G_C2 As Integer = &H200

    ''' <summary>
    ''' These flags continue the same bit sequence from &amp;H400 up to &amp;H20000 without
    ''' overlapping the ones above. All eighteen flags therefore fit in the low 18 bits of an
    ''' Integer, and the highest is 131072.
    ''' </summary>
    Const STV_PUENTE_C1 As Integer = &H400
    Const STV_PUENTE_C2 As Integer = &H800
    Const STV_DERIVACION_C1 As Integer = &H1000
    Const STV_DERIVACION_C2 As Integer = &H2000
    Const STV_ALG_CLIP_C1 As Integer = &H4000
    Const STV_ALG_CLIP_C2 As Integer = &H8000
    Const STV_EXC_ROTO_C1 As Integer = &H10000
    Const STV_EXC_ROTO_C2 As Integer = &H20000

    ''' <summary>
    ''' The bitmap size is 128 pixels wide by 64 high.
    ''' </summary>
    Const C_BMP_ANCHO As Integer = 128
    Const C_BMP_ALTO As Integer = 64
    ''' <summary>
    ''' Integer division gives 128 \ 8 = 16 bytes per row, so a full image is 16 × 64 = 1024 bytes.
    ''' A width that is not a multiple of 8 would be truncated here; for example, 130 \ 8 = 16 would
    ''' drop the last two pixels of each row.
    ''' </summary>
    Const C_BMP_ANCHO_BYTES As Integer = C_BMP_ANCHO \ 8
    ''' <summary>
    ''' At one bit per pixel, each byte packs eight horizontally adjacent pixels, which is why the
    ''' row width in bytes divides the pixel width by 8.
    ''' </summary>
    Const C_BMP_BPP As Integer = 1

    ''' <summary>
    ''' These result codes are sequential values from 0 to 4, not bit flags, so combining them with
    ''' Or would give meaningless results and they should be compared with =. They are Public so
    ''' that other classes can compare against the same values.
    ''' </summary>
    Public Const E_BMP_OK As Integer = 0
    Public Const E_BMP_FICH As Integer = 1
    Public Const E_BMP_TAM As Integer = 2
    Public Const E_BMP_BPP As Integer = 3
    Public Const E_BMP_NO As Integer = 4

#End Region

End Class

''' <summary>
''' Records sense readings from one amplifier module of an STV device into a new Calc workbook,
''' driven through UNO automation over COM, and turns the recorded columns into line charts. Load
''' opens a visible workbook reduced to one sheet named Analysis. btIniciar writes the header row
''' and starts tmrPregunta, whose ticks append a row whenever the module reports a new sample;
''' btParar stops sampling and builds five chart sheets over the Analysis columns. tmrConexion keeps
''' the status label and the Start and Stop buttons in step with the connection and with
''' tmrPregunta. OO_Document and the row counter Linea are shared by every handler, and closing the
''' form stops both timers before closing the workbook.
''' </summary>
Public Class frmSensadoModulos


#Region " VARIABLES GLOBALES "

    ''' <summary>
    ''' Device object passed in by the caller; the two timers read only its connection flags and its
    ''' Info.modAmp sense data.
    ''' </summary>
    Private STV As STV_DLL.STV

    'referencias a los objetos (interfaces) utilizados para hacer macros
    Private OO_ServiceManager As Object
    ''' <summary>
    ''' OO_Desktop creates the workbook in frmSensadoModulos_Load. Every reference here is an
    ''' Object, so member calls are late-bound through the COM bridge, and a misspelt member fails
    ''' only at run time.
    ''' </summary>
    Private OO_Desktop As Object       'EscritorioOO
    ''' <summary>
    ''' The one workbook used for the whole session; every handler reaches its sheets through it,
    ''' and FormClosed closes it.
    ''' </summary>
    Private OO_Document As Object       'Libro
    ''' <summary>
    ''' Reassigned by btIniciar_Click, tmrPregunta_Tick and btParar_Click; tmrPregunta_Tick looks
    ''' Analysis up by name on each tick rather than relying on the value left here.
    ''' </summary>
    Private OO_Hoja As Object       'Hoja
    Private OO_Seleccion As Object      'Seleccion en la hoja
    Private OO_Filas As Object       'Filas de la seleccion
    Private OO_Fila As Object       'Filas individual
    Private OO_Columnas As Object       'Columnas de la selccion
    Private OO_Columna As Object      'Columnas individual

    ''' <summary>
    ''' Model, IP and module count come from the constructor; the first two are only displayed, and
    ''' the count limits which module can be chosen.
    ''' </summary>
    Private stv_equipo As String
    Private stv_ip As String
    ''' <summary>
    ''' Below 2, frmSensadoModulos_Load disables the second-module radio button.
    ''' </summary>
    Private stv_modulos As Byte

    ''' <summary>
    ''' 1-based sheet row for the next sample. btIniciar_Click puts the header in row 1 and sets
    ''' this to 3, leaving row 2 empty; each recorded tick adds 1, and btParar_Click uses it to size
    ''' every chart range.
    ''' </summary>
    Private Linea As Integer
    ''' <summary>
    ''' Supplies the localized sheet names. Sheets are always created and looked up by name through
    ''' this manager with CurrentCulture, so creation and lookup must use the same resource keys:
    ''' Analysis, ModVoltC1, ModVoltC2, ModCurrC1, ModCurrC2 and All.
    ''' </summary>
    Private rm As New System.Resources.ResourceManager("ControlSTV.Textos", GetType(frmSensadoModulos).Assembly)

#End Region

#Region " MANEJADORES DE EVENTOS "

    ''' <summary>
    ''' Stores the device and its description for Load and the timers; Calc is not touched until the
    ''' form loads.
    ''' </summary>
    Public Sub New(ByVal eq As STV_DLL.STV, ByVal modelo As String, ByVal ipstv As String, ByVal nmods As Byte)

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        STV = eq
        stv_equipo = modelo
        stv_ip = ipstv
        stv_modulos = nmods
    End Sub

    Private Sub frmSensadoModulos_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Both timers are stopped first, so no tick reaches the workbook or the device while they
        ' are being released below.
        Me.tmrConexion.Stop()
        Me.tmrPregunta.Stop()

        'cerramos Calc, pues ya tenemos el fichero guardado
        Try
            ' Any failure here, for instance a workbook the user already closed, is ignored so
            ' that the rest of the cleanup still runs.
            OO_Document.close(True)
        Catch ex As Exception
            'no puede cerrar el documento pues el usuario quizas ha cancelado el Guardar
        End Try

        ' Releasing the COM references lets the bridge free the Calc objects this form held.
        OO_Seleccion = Nothing
        OO_Hoja = Nothing
        OO_Document = Nothing
        OO_Desktop = Nothing
        OO_ServiceManager = Nothing

        ' STV is cleared last, after the timers that read it have been stopped.
        STV = Nothing
    End Sub

    ''' <summary>
    ''' Runs once per form. It fills the read-only info boxes, then creates Calc's service manager
    ''' and a new visible workbook whose only sheet becomes Analysis. Nothing in this method catches
    ''' exceptions, so a failure to create the automation objects propagates out of Load.
    ''' </summary>
    Private Sub frmSensadoModulos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim args(1) As Object

        ' tmrPregunta_Tick reads module index 1 whenever rbtMod1 is not checked, so with fewer
        ' than two modules only module index 0 can be chosen.
        If stv_modulos < 2 Then
            Me.rbtMod2.Enabled = False
        End If

        Me.tbxEquipo.Text = stv_equipo
        Me.tbxIP.Text = stv_ip

        'Creamos factoria de objetos
        OO_ServiceManager = CreateObject("com.sun.star.ServiceManager")

        'Creamos un escritorio
        Me.OO_Desktop = OO_ServiceManager.createInstance("com.sun.star.frame.Desktop")

        'creamos args: document.hidden = false
        args(0) = OO_ServiceManager.Bridge_GetStruct("com.sun.star.beans.PropertyValue")
        ' Hidden set to False asks loadComponentFromURL for a visible window; the
        ' private:factory/scalc URL creates an empty spreadsheet rather than opening a file.
        args(0).Name = "Hidden"
        args(0).Value = False

        'Creamos un libro nuevo en el escritorio
        Me.OO_Document = OO_Desktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, args)

        'borramos todas las hojas menos la uno
        Dim x As Object = OO_Document.getSheets.getByIndex(0)
        '------------------------------------------------------------------
        Dim OO_Ventana As Object = OO_Document.getCurrentController.getFrame.getContainerWindow
        ' The container and component windows are both made visible explicitly, so the user can
        ' see rows arrive during a run.
        OO_Ventana.setVisible(True)
        Dim OO_Controlador As Object = OO_Document.getCurrentController.getFrame.getComponentWindow
        OO_Controlador.setVisible(True)

        ' The number of sheets in a new workbook is not fixed here, so the active sheet is removed
        ' until only one is left, and that one is then renamed Analysis.
        While OO_Document.getSheets.getCount > 1
            x = OO_Document.getCurrentController.getActiveSheet    'Cogemos la hoja activa
            Dim OO_Sheets As Object = OO_Document.getSheets
            ' Removal works by name, so the active sheet's name is read first.
            Dim y As String = x.getName()
            OO_Sheets.removeByName(y)
        End While
        'renombramos la hoja 1
        x = OO_Document.getCurrentController.getActiveSheet
        ' btIniciar_Click later gives the active sheet this same name, and every lookup of
        ' Analysis depends on it.
        x.setName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Runs independently of sampling and reads only the connection flags and tmrPregunta.Enabled,
    ''' so it also re-enables Start when a failed tick has stopped tmrPregunta.
    ''' </summary>
    Private Sub tmrConexion_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrConexion.Tick
        ' Toggles on each tick to make the label blink: OrangeRed with REC while recording, or
        ' GreenYellow while idle, alternating with DarkSeaGreen.
        Static msparpadeo As Boolean = False

        Try
            ' Both the asynchronous and the synchronous link must report connected. Otherwise both
            ' buttons are disabled, so a run can be neither started nor stopped while
            ' disconnected.
            If STV.Asinc_Connect And STV.Sinc_Connect Then
                msparpadeo = Not msparpadeo
                If msparpadeo Then
                    If Me.tmrPregunta.Enabled Then
                        Me.lblConectado.BackColor = Color.OrangeRed
                        Me.lblConectado.Text = "REC"
                    Else
                        Me.lblConectado.BackColor = Color.GreenYellow
                        Me.lblConectado.Text = ""
                    End If
                Else
                    Me.lblConectado.BackColor = Color.DarkSeaGreen
                    Me.lblConectado.Text = ""
                End If
                ' Start and Stop mirror tmrPregunta, so while connected exactly one of them is
                ' enabled.
                If Me.tmrPregunta.Enabled Then
                    Me.btIniciar.Enabled = False
                    Me.btParar.Enabled = True
                Else
                    Me.btIniciar.Enabled = True
                    Me.btParar.Enabled = False
                End If
            Else
                Me.lblConectado.BackColor = Color.DarkSeaGreen
                Me.btIniciar.Enabled = False
                Me.btParar.Enabled = False
            End If
        Catch ex As Exception
            ' Any exception while reading the device is shown the same way as a lost connection.
            Me.lblConectado.BackColor = Color.DarkSeaGreen
            Me.btIniciar.Enabled = False
            Me.btParar.Enabled = False
        End Try
    End Sub

    ''' <summary>
    ''' Ends a run. It stops sampling, adds five sheets that each hold one line chart over columns
    ''' of Analysis, and enables the navigation buttons. Any exception ends the method silently and
    ''' skips the remaining steps, including enabling the result buttons.
    ''' </summary>
    Private Sub btParar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btParar.Click
        Try
            ' Only a running capture can be stopped. After a failed tick has disabled tmrPregunta,
            ' this returns early and no charts are built.
            If Not tmrPregunta.Enabled Then Exit Sub
            ' Stopping first means no more rows are appended, so Linea is final for the chart
            ' ranges below.
            Me.tmrPregunta.Stop()

            'Tomamos la hoja activa
            OO_Hoja = OO_Document.getCurrentController.getActiveSheet

            Dim cell As Object = OO_Hoja.getCellRangeByName("A1:AB1")
            Dim col As Object = cell.getColumns
            col.optimalWidth = True

            ' The chart sources need the index of Analysis, which is read from its range address.
            ' Each new sheet below is inserted at position 0, so inserting them in reverse order
            ' leaves the tabs as All, ModVoltC1, ModVoltC2, ModCurrC1, ModCurrC2, Analysis. If a
            ' name already exists, insertNewByName throws and every step after it is skipped.
            Dim hojaAnalisis As Object = OO_Document.getSheets.getByName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture))
            '------------------Hoja de calculo para voltimetro Current 2--------------------
            OO_Document.getSheets.insertNewByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture), 0)
            '---------------Hoja de calculo para voltimetro Current 1 -------------------------------------------------------------------
            OO_Document.getSheets.insertNewByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture), 0)
            '---------------Hoja de calculo para voltimetro Volt 2--------------------------------------------------------------------
            OO_Document.getSheets.insertNewByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture), 0)
            '---------------Hoja de calculo para voltimetro Volt 1--------------------------------------------------------------------
            OO_Document.getSheets.insertNewByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture), 0)
            '---------------Hoja de calculo para las graficas de todo------------------------------------------------------
            OO_Document.getSheets.insertNewByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture), 0)

            'Insertar grafico Primario de Voltimetro 1
            Dim VoltChartPre1 As Object = OO_Document.getSheets.getByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture))
            '--------------------tamaño grafica-------------------
            Dim Rectangle20 As Object
            ' The chart frame is in 1/100 mm, so each chart is 300 mm by 190 mm at the sheet's
            ' top-left corner; all five charts use the same size.
            Rectangle20 = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
            Rectangle20.X = 0
            Rectangle20.Y = 0
            Rectangle20.Width = 30000
            Rectangle20.Height = 19000

            ' Five ranges on Analysis for the channel 1 voltage chart: columns A, D and G, J to M,
            ' and AA. Each runs from the header row down to zero-based row Linea - 1; after 10
            ' samples, for example, Linea is 13, so EndRow is 12.
            Dim CellRangeAddress21(4) As Object
            CellRangeAddress21(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress21(0)
                ' Ranges point at the Analysis sheet by index, so each chart sits on its own sheet
                ' but reads its data from Analysis.
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 0
                .EndColumn = 0
                .StartRow = 0
                .EndRow = Linea - 1
            End With
            '--------------------------------------
            CellRangeAddress21(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress21(1)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 3
                .EndColumn = 3
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress21(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress21(2)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 6
                .EndColumn = 6
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress21(3) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress21(3)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 9
                .EndColumn = 12
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress21(4) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress21(4)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 26
                .EndColumn = 26
                .StartRow = 0
                .EndRow = Linea - 1
            End With
            '------------Insertar grafica  Voltimetro 1--------------
            Dim VoltChartEmb1 As Object
            With VoltChartPre1.getCharts
                ' With True, the first row of each range gives the series names, so the headers
                ' written in btIniciar_Click become the legend; with False, no column is taken as
                ' category labels.
                .addNewByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture), Rectangle20, CellRangeAddress21, True, False)
                ' The chart is fetched back by the same name to reach its embedded chart document,
                ' whose diagram type can then be set.
                VoltChartEmb1 = .getBYName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture)).getEmbeddedObject
            End With

            ' Replacing the diagram turns the default chart into a line chart with one line per
            ' column.
            VoltChartEmb1.setDiagram(VoltChartEmb1.createInstance("com.sun.star.chart.LineDiagram"))


            'Insertar grafico Secundario de Voltimetro 2
            Dim VoltChartPre2 As Object = OO_Document.getSheets.getByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture))
            '--------------------tamaño grafica------------------- 
            Dim Rectangle22 As Object
            Rectangle22 = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
            Rectangle22.X = 0
            Rectangle22.Y = 0
            Rectangle22.Width = 30000
            Rectangle22.Height = 19000

            ' Channel 2 voltage uses the matching columns N, Q, T, W to Z, and AB.
            Dim CellRangeAddress23(4) As Object
            CellRangeAddress23(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress23(0)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 13
                .EndColumn = 13
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress23(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress23(1)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 16
                .EndColumn = 16
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress23(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress23(2)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 19
                .EndColumn = 19
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress23(3) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress23(3)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 22
                .EndColumn = 25
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress23(4) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress23(4)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 27
                .EndColumn = 27
                .StartRow = 0
                .EndRow = Linea - 1
            End With
            '-------------Insertar grafica Voltimetro 2----------------------------------------
            Dim VoltChartEmb2 As Object
            With VoltChartPre2.getCharts
                .addNewByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture), Rectangle22, CellRangeAddress23, True, False)
                VoltChartEmb2 = .getBYName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture)).getEmbeddedObject
            End With

            VoltChartEmb2.setDiagram(VoltChartEmb2.createInstance("com.sun.star.chart.LineDiagram"))

            'Insertar graficas de current 1
            Dim CurrChartPre As Object = OO_Document.getSheets.getByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture))
            '--------------------tamaño grafica------------------- 
            Dim Rectangle24 As Object
            Rectangle24 = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
            Rectangle24.X = 0
            Rectangle24.Y = 0
            Rectangle24.Width = 30000
            Rectangle24.Height = 19000

            ' Channel 1 current chart: columns B, E and H, under the I_+, I_- and I_VPP headers
            ' for C1.
            Dim CellRangeAddress25(2) As Object
            CellRangeAddress25(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress25(0)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 1
                .EndColumn = 1
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress25(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress25(1)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 4
                .EndColumn = 4
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress25(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress25(2)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 7
                .EndColumn = 7
                .StartRow = 0
                .EndRow = Linea - 1
            End With
            '------------Insertar grafica Current 1---------------------------
            Dim CurrChartEmb As Object
            With CurrChartPre.getCharts
                .addNewByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture), Rectangle24, CellRangeAddress25, True, False)
                CurrChartEmb = .getBYName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture)).getEmbeddedObject
            End With

            CurrChartEmb.setDiagram(CurrChartEmb.createInstance("com.sun.star.chart.LineDiagram"))

            'Insertar grafica de current 2
            Dim CurrChartPre2 As Object = OO_Document.getSheets.getByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture))
            '--------------------tamaño grafica------------------- 
            Dim Rectangle26 As Object
            Rectangle26 = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
            Rectangle26.X = 0
            Rectangle26.Y = 0
            Rectangle26.Width = 30000
            Rectangle26.Height = 19000

            ' Channel 2 current chart: columns O, R and U.
            Dim CellRangeAddress27(2) As Object
            CellRangeAddress27(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress27(0)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 14
                .EndColumn = 14
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress27(1) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress27(1)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 17
                .EndColumn = 17
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            CellRangeAddress27(2) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress27(2)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 20
                .EndColumn = 20
                .StartRow = 0
                .EndRow = Linea - 1
            End With
            '-------------Insertar grafica Current 2----------------------------
            Dim CurrChartEmb2 As Object
            With CurrChartPre2.getCharts
                .addNewByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture), Rectangle26, CellRangeAddress27, True, False)
                CurrChartEmb2 = .getBYName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture)).getEmbeddedObject
            End With

            CurrChartEmb2.setDiagram(CurrChartEmb2.createInstance("com.sun.star.chart.LineDiagram"))

            'Insertar graficas de todo
            Dim AllChartPre As Object = OO_Document.getSheets.getByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture))
            '--------------------tamaño grafica------------------- 
            Dim Rectangle28 As Object
            Rectangle28 = OO_ServiceManager.Bridge_getStruct("com.sun.star.awt.Rectangle")
            Rectangle28.X = 0
            Rectangle28.Y = 0
            Rectangle28.Width = 30000
            Rectangle28.Height = 19000

            ' One range covers all 28 columns, A to AB, so the All chart plots every recorded
            ' value, clip and DC columns included.
            Dim CellRangeAddress29(0) As Object
            CellRangeAddress29(0) = OO_ServiceManager.Bridge_getStruct("com.sun.star.table.CellRangeAddress")
            With CellRangeAddress29(0)
                .Sheet = hojaAnalisis.getRangeAddress.Sheet
                .StartColumn = 0
                .EndColumn = 27
                .StartRow = 0
                .EndRow = Linea - 1
            End With

            '------------Insertar grafica de todo---------------------------
            Dim AllChartEmb As Object
            With AllChartPre.getCharts
                .addNewByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture), Rectangle28, CellRangeAddress29, True, False)
                AllChartEmb = .getBYName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture)).getEmbeddedObject
            End With

            AllChartEmb.setDiagram(AllChartEmb.createInstance("com.sun.star.chart.LineDiagram"))

            'seleccionamos la hoja activa: grafica
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture)))

            'habilitamos los botones de resultados
            disponibilidadResultados(True)

            'habilitamos el boton de iniciar
            btIniciar.Enabled = True
            ' Start is also enabled directly here; tmrConexion_Tick would otherwise do it on its
            ' next tick while connected.
            btParar.Enabled = False
        Catch ex As Exception
            'NO SE HACE NADA
        End Try
    End Sub

    ''' <summary>
    ''' Starts a run: it resets the workbook, writes the header row to Analysis and starts
    ''' tmrPregunta. Exceptions are swallowed; if one happens after the buttons are switched,
    ''' tmrConexion_Tick restores them from tmrPregunta's state.
    ''' </summary>
    Private Sub btIniciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btIniciar.Click
        ' True only until the first start; from then on, every start removes the previous run's
        ' sheets.
        Static nuevo As Boolean = True
        Dim s As Object

        Try
            ' Ignores clicks while recording is already under way.
            If tmrPregunta.Enabled Then Exit Sub

            ' Result buttons stay off during a run, because their sheets do not exist yet or are
            ' about to be removed.
            disponibilidadResultados(False)
            btParar.Enabled = True
            btIniciar.Enabled = False

            ' The first start reuses the sheet prepared in frmSensadoModulos_Load. Later starts drop the
            ' previous run's result sheets and its data, so anything unsaved is lost. hasByName
            ' skips sheets the user already deleted.
            If Not nuevo Then
                s = OO_Document.getSheets
                If s.hasByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture))
                End If
                If s.hasByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture))
                End If
                If s.hasByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture))
                End If
                If s.hasByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture))
                End If
                If s.hasByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture))
                End If

                ' A placeholder sheet is added before Analysis is removed, so the workbook never
                ' drops to zero sheets; the active sheet is renamed Analysis below.
                s.insertNewByName("Hoja 1", 0)
                If s.hasByName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture)) Then
                    s.removeByName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture))
                End If
            Else
                nuevo = False
            End If


            'Creamos una nueva hojas en el libro, escardamos previamente el valor de variable
            OO_Hoja = OO_Document.getCurrentController.getActiveSheet
            ' On a first start this is the sheet prepared by Load; its name is set again anyway.
            OO_Hoja.setName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture))
            ' Headers go in row 1. Their column order must match both the writes in
            ' tmrPregunta_Tick and the column indices used for the charts in btParar_Click.
            Linea = 1
            OO_Hoja.getCellRangeByName("A" & Linea).setString("V_+(C1)")
            OO_Hoja.getCellRangeByName("B" & Linea).setString("I_+(C1)")
            OO_Hoja.getCellRangeByName("C" & Linea).setString("CLIP_+(C1)")
            OO_Hoja.getCellRangeByName("D" & Linea).setString("V_-(C1)")
            OO_Hoja.getCellRangeByName("E" & Linea).setString("I_-(C1)")
            OO_Hoja.getCellRangeByName("F" & Linea).setString("CLIP_-(C1)")
            OO_Hoja.getCellRangeByName("G" & Linea).setString("V_VPP(C1)")
            OO_Hoja.getCellRangeByName("H" & Linea).setString("I_VPP(C1)")
            OO_Hoja.getCellRangeByName("I" & Linea).setString("DC(C1)")
            OO_Hoja.getCellRangeByName("J" & Linea).setString("VUM_E_RMS(C1)")
            OO_Hoja.getCellRangeByName("K" & Linea).setString("VUM_E_PEAK(C1)")
            OO_Hoja.getCellRangeByName("L" & Linea).setString("VUM_S_RMS(C1)")
            OO_Hoja.getCellRangeByName("M" & Linea).setString("VUM_S_PEAK(C1)")
            OO_Hoja.getCellRangeByName("N" & Linea).setString("V_+(C2)")
            OO_Hoja.getCellRangeByName("O" & Linea).setString("I_+(C2)")
            OO_Hoja.getCellRangeByName("P" & Linea).setString("CLIP_+(C2)")
            OO_Hoja.getCellRangeByName("Q" & Linea).setString("V_-(C2)")
            OO_Hoja.getCellRangeByName("R" & Linea).setString("I_-(C2)")
            OO_Hoja.getCellRangeByName("S" & Linea).setString("CLIP_-(C2)")
            OO_Hoja.getCellRangeByName("T" & Linea).setString("V_VPP(C2)")
            OO_Hoja.getCellRangeByName("U" & Linea).setString("I_VPP(C2)")
            OO_Hoja.getCellRangeByName("V" & Linea).setString("DC(C2)")
            OO_Hoja.getCellRangeByName("W" & Linea).setString("VUM_E_RMS(C2)")
            OO_Hoja.getCellRangeByName("X" & Linea).setString("VUM_E_PEAK(C2)")
            OO_Hoja.getCellRangeByName("Y" & Linea).setString("VUM_S_RMS(C2)")
            OO_Hoja.getCellRangeByName("Z" & Linea).setString("VUM_S_PEAK(C2)")
            OO_Hoja.getCellRangeByName("AA" & Linea).setString("V_RMS_DB(C1)")
            OO_Hoja.getCellRangeByName("AB" & Linea).setString("V_RMS_DB(C2)")

            ' Both values are in UNO units: 4000 makes each column 40 mm wide, and 150 is the bold
            ' font weight.
            OO_Hoja.getColumns.Width = 4000
            OO_Hoja.getCellRangeByName("A1:AB1").CharWeight = 150

            ' Data starts at row 3, leaving row 2 empty.
            Linea = 3

            ' Sampling starts only once the sheet is ready, because the first tick writes to row
            ' Linea of Analysis.
            Me.tmrPregunta.Start()
        Catch ex As Exception
            'Error interno de sintaxis u otro motivo
        End Try
    End Sub

    ''' <summary>
    ''' Runs on each tmrPregunta interval. It appends one row of 28 values for the selected module
    ''' when the device reports a new sample, and otherwise does nothing.
    ''' </summary>
    Private Sub tmrPregunta_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrPregunta.Tick
        ' Set while a tick runs and cleared on every exit path, so a tick that starts before the
        ' previous one finishes returns at once.
        Static enEjecucion As Boolean = False
        ' Last NewSense value recorded. It starts at 255 and persists across runs and module
        ' switches, so a row is written only when the selected module's value differs from it.
        Static anterior As Byte = 255

        Try
            If enEjecucion Then Exit Sub
            enEjecucion = True

            Dim tensionRP(1) As UInt32
            Dim tensionRN(1) As UInt32
            Dim corrienteRP(1) As UInt32
            Dim corrienteRN(1) As UInt32

            Dim tensionVpp(1) As UInt32
            Dim corrienteVpp(1) As UInt32

            Dim clipp(1) As Byte
            Dim clipn(1) As Byte

            Dim tdc(1) As Byte

            Dim vurms(1) As Int16
            Dim vupeak(1) As Int16

            Dim vdrms(1) As Int16
            Dim vdpeak(1) As Int16

            Dim RMSdB(1) As Int16

            Dim mod_index As Integer

            ' The radio button is read on each tick, so switching module mid-run puts both
            ' modules' samples into the same columns.
            If rbtMod1.Checked Then
                mod_index = 0
            Else
                mod_index = 1
            End If

            ' An unchanged NewSense means no new sample, so no row is written and Linea does not
            ' advance.
            If STV.Info.modAmp(mod_index).NewSense = anterior Then
                enEjecucion = False
                Exit Sub
            End If
            anterior = STV.Info.modAmp(mod_index).NewSense

            ' Each field is copied into a local array per channel, index 0 for channel 1 and index
            ' 1 for channel 2, before any cell is written.
            tensionRP(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.tensionRamaPositiva
            tensionRN(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.tensionRamaNegativa
            corrienteRP(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.corrienteRamaPositiva
            corrienteRN(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.corrienteRamaNegativa

            tensionRP(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.tensionRamaPositiva
            tensionRN(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.tensionRamaNegativa
            corrienteRP(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.corrienteRamaPositiva
            corrienteRN(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.corrienteRamaNegativa

            tensionVpp(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.tensionVpp
            tensionVpp(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.tensionVpp

            corrienteVpp(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.corrienteVpp
            corrienteVpp(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.corrienteVpp

            clipp(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.clipRamaPositiva
            clipn(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.clipRamaNegativa
            clipp(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.clipRamaPositiva
            clipn(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.clipRamaNegativa

            tdc(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.dc
            tdc(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.dc

            vurms(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.vumetroEntradaRMS
            vurms(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.vumetroEntradaRMS

            vupeak(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.vumetroEntradaPEAK
            vupeak(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.vumetroEntradaPEAK

            vdrms(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.vumetroSalidaRMS
            vdrms(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.vumetroSalidaRMS

            vdpeak(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.vumetroSalidaPEAK
            vdpeak(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.vumetroSalidaPEAK

            RMSdB(0) = STV.Info.modAmp(mod_index).Canal(0).Sense.tensionRMSdB
            RMSdB(1) = STV.Info.modAmp(mod_index).Canal(1).Sense.tensionRMSdB

            ' Rows go to the Analysis sheet, whichever sheet is active.
            OO_Hoja = OO_Document.getSheets.getByName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture))
            ' Voltages and currents are divided by 1000 and written as Double, so a raw 12345 is
            ' stored as 12.345; clip, DC, VU-meter and dB values are written unscaled.
            OO_Hoja.getCellRangeByName("A" & Linea).setValue(tensionRP(0) / 1000)
            OO_Hoja.getCellRangeByName("B" & Linea).setValue(corrienteRP(0) / 1000)
            OO_Hoja.getCellRangeByName("C" & Linea).setValue(clipp(0))
            OO_Hoja.getCellRangeByName("D" & Linea).setValue(tensionRN(0) / 1000)
            OO_Hoja.getCellRangeByName("E" & Linea).setValue(corrienteRN(0) / 1000)
            OO_Hoja.getCellRangeByName("F" & Linea).setValue(clipn(0))
            OO_Hoja.getCellRangeByName("G" & Linea).setValue(tensionVpp(0) / 1000)
            OO_Hoja.getCellRangeByName("H" & Linea).setValue(corrienteVpp(0) / 1000)

            OO_Hoja.getCellRangeByName("I" & Linea).setValue(tdc(0))

            OO_Hoja.getCellRangeByName("J" & Linea).setValue(vurms(0))
            OO_Hoja.getCellRangeByName("K" & Linea).setValue(vupeak(0))
            OO_Hoja.getCellRangeByName("L" & Linea).setValue(vdrms(0))
            OO_Hoja.getCellRangeByName("M" & Linea).setValue(vdpeak(0))

            OO_Hoja.getCellRangeByName("N" & Linea).setValue(tensionRP(1) / 1000)
            OO_Hoja.getCellRangeByName("O" & Linea).setValue(corrienteRP(1) / 1000)
            OO_Hoja.getCellRangeByName("P" & Linea).setValue(clipp(1))
            OO_Hoja.getCellRangeByName("Q" & Linea).setValue(tensionRN(1) / 1000)
            OO_Hoja.getCellRangeByName("R" & Linea).setValue(corrienteRN(1) / 1000)
            OO_Hoja.getCellRangeByName("S" & Linea).setValue(clipn(1))

            OO_Hoja.getCellRangeByName("T" & Linea).setValue(tensionVpp(1) / 1000)
            OO_Hoja.getCellRangeByName("U" & Linea).setValue(corrienteVpp(1) / 1000)

            OO_Hoja.getCellRangeByName("V" & Linea).setValue(tdc(1))

            OO_Hoja.getCellRangeByName("W" & Linea).setValue(vurms(1))
            OO_Hoja.getCellRangeByName("X" & Linea).setValue(vupeak(1))
            OO_Hoja.getCellRangeByName("Y" & Linea).setValue(vdrms(1))
            OO_Hoja.getCellRangeByName("Z" & Linea).setValue(vdpeak(1))

            OO_Hoja.getCellRangeByName("AA" & Linea).setValue(RMSdB(0))
            OO_Hoja.getCellRangeByName("AB" & Linea).setValue(RMSdB(1))

            ' Only a completed write moves on to the next row.
            Linea += 1

            enEjecucion = False
        Catch ex As Exception
            ' On any failure the guard is cleared and sampling stops. tmrConexion_Tick then
            ' re-enables Start, while btParar_Click returns early because tmrPregunta is no longer
            ' enabled.
            enEjecucion = False
            'seguramente Calc se ha cerrado a pesar de que tiene datos, Solicitada Parada
            ' muy infrecuente
            Me.tmrPregunta.Enabled = False
        End Try
    End Sub

#End Region

#Region "Funciones Públicas"

    ''' <summary>
    ''' Reads 4 bytes at Offset as a big-endian unsigned integer. The bytes are copied and reversed
    ''' before BitConverter decodes them, which matches a little-endian machine; for example, 00 00
    ''' 01 02 becomes 258. Null or short input returns 0.
    ''' </summary>
    Private Function bytesToUInt32(ByVal Array() As Byte, ByVal Offset As Integer) As UInt32
        Dim ret As UInt32 = 0
        Dim entr(3) As Byte

        If Array Is Nothing Then Return ret
        If Array.Length < Offset + 4 Then Return ret

        System.Buffer.BlockCopy(Array, Offset, entr, 0, 4)
        System.Array.Reverse(entr)
        ret = BitConverter.ToUInt32(entr, 0)
        Erase entr
        Return ret
    End Function

    ''' <summary>
    ''' Same as bytesToUInt32 for 2 bytes: 01 02 becomes 258.
    ''' </summary>
    Private Function bytesToUInt16(ByVal Array() As Byte, ByVal Offset As Integer) As UInt16
        Dim ret As UInt16 = 0
        Dim entr(1) As Byte

        If Array Is Nothing Then Return ret
        If Array.Length < Offset + 2 Then Return ret

        System.Buffer.BlockCopy(Array, Offset, entr, 0, 2)
        System.Array.Reverse(entr)
        ret = BitConverter.ToUInt16(entr, 0)
        Erase entr
        Return ret
    End Function

    ''' <summary>
    ''' Signed 2-byte big-endian read: FF FE becomes -2.
    ''' </summary>
    Private Function bytesToInt16(ByVal Array() As Byte, ByVal Offset As Integer) As Int16
        Dim ret As Int16 = 0
        Dim entr(1) As Byte

        If Array Is Nothing Then Return ret
        If Array.Length < Offset + 2 Then Return ret

        System.Buffer.BlockCopy(Array, Offset, entr, 0, 2)
        System.Array.Reverse(entr)
        ret = BitConverter.ToInt16(entr, 0)
        Erase entr
        Return ret
    End Function

    ''' <summary>
    ''' Reads 4 big-endian bytes as an IEEE 754 single: 3F 80 00 00 becomes 1.0.
    ''' </summary>
    Private Function bytesToSingle(ByVal Array() As Byte, ByVal Offset As Integer) As Single
        Dim ret As Single = 0
        Dim entr(3) As Byte

        If Array Is Nothing Then Return ret
        If Array.Length < Offset + 4 Then Return ret

        System.Buffer.BlockCopy(Array, Offset, entr, 0, 4)
        System.Array.Reverse(entr)
        ret = BitConverter.ToSingle(entr, 0)
        Erase entr
        Return ret
    End Function

    ''' <summary>
    ''' Switches all six result-sheet buttons together. They are off during a run and turned on only
    ''' after btParar_Click has built the sheets.
    ''' </summary>
    Private Sub disponibilidadResultados(ByVal r As Boolean)
        Me.btnAnalisis.Enabled = r
        Me.btnIC1.Enabled = r
        Me.btnIC2.Enabled = r
        Me.btnTC1.Enabled = r
        Me.btnTC2.Enabled = r
        Me.btnTodos.Enabled = r
    End Sub

#End Region

#Region " EVENTOS DE LOS BOTONES "

    ''' <summary>
    ''' Each navigation button activates one sheet by its localized name. If that sheet is missing,
    ''' for instance because the user deleted it, the lookup throws and the click does nothing.
    ''' </summary>
    Private Sub btnTC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTC1.Click
        Try
            'Ponemos en primer plano la hoja de Volt 1
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("ModVoltC1", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTC2.Click
        Try
            'Ponemos en primer plano la hoja de Volt 2
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("ModVoltC2", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnIC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIC1.Click
        Try
            'Ponemos en primer plano la hoja de Curr 1
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("ModCurrC1", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnIC2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIC2.Click
        Try
            'Ponemos en primer plano la hoja de Curr 2
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("ModCurrC2", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTodos.Click
        Try
            'Ponemos en primer plano la hoja de todo
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("All", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Unlike the chart sheets, Analysis exists from the moment the form loads.
    ''' </summary>
    Private Sub btnAnalisis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalisis.Click
        Try
            'Ponemos en primer plano la hoja de analisis
            OO_Document.getCurrentController.setActiveSheet(OO_Document.getSheets.getByName(rm.GetString("Analysis", System.Globalization.CultureInfo.CurrentCulture)))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing runs frmSensadoModulos_FormClosed, which stops the timers and closes the workbook.
    ''' </summary>
    Private Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Me.Close()
    End Sub
#End Region

End Class

' Starts a measurement run when the start button is clicked, unless the tmrPregunta timer is
' already running. On every run except the form's first, the result sheets of the previous run are
' deleted from the OO_Document workbook. The active sheet is then renamed "Análisis" and given a
' 28-column header row, the shared row counter Linea is moved to row 3, and the timer is started.
' Any exception is silently swallowed.
Partial Public Class frmSensadoModulos2
    Inherits System.Windows.Forms.Form

    Private Sub btIniciar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btIniciar.Click

        ' Static keeps its value between clicks on this form instance, so only the first click
        ' skips the cleanup of old sheets.
        Static Primera As Boolean = True

        Try

            ' A running timer means a run is already in progress, so a repeated click changes
            ' nothing.
            If tmrPregunta.Enabled = True Then Exit Sub

            '* Desactivar el tipo de disponibilidad y las flechas.
            disponibilidadResultados(False)

            btParar.Enabled = True
            btIniciar.Enabled = False

            ' From the second run on, sheets left by the previous run are removed by name, and
            ' each is checked first so that a missing sheet is skipped.
            If Not Primera Then

                Dim Hojas = OO_Document.getSheets

                'Borramos todas aquellas hojas de cálculos anteriores

                If Hojas.hasByName("Tensiones C1") Then

                    Hojas.removeByName("Tensiones C1")

                End If

                If Hojas.hasByName("Tensiones C2") Then

                    Hojas.removeByName("Tensiones C2")

                End If

                If Hojas.hasByName("Intensidades C1") Then

                    Hojas.removeByName("Intensidades C1")

                End If

                If Hojas.hasByName("Intensidades C2") Then

                    Hojas.removeByName("Intensidades C2")

                End If

                If Hojas.hasByName("Todas") Then

                    Hojas.removeByName("Todas")

                End If


                'Creamos una nueva hoja de cálculo
                'Se utiliza en analisis

                Hojas.insertNewByName("Hoja 1", 0)

                ' "Hoja 1" is inserted before "Análisis" is removed, because a Calc document must
                ' keep at least one sheet.
                If Hojas.hasByName("Análisis") Then

                    Hojas.removeByName("Análisis")

                End If

            Else

                Primera = False

            End If

            ' Whatever sheet is active becomes the analysis sheet, so the rename below relies on
            ' any old "Análisis" already being gone.
            OO_Hoja = OO_Document.getCurrentController.getActiveSheet

            OO_Hoja.setName("Análisis")

            'Eteréa
            Linea = 1

            ' Columns A–M hold the C1 values and N–Z the same quantities for C2. AA and AB hold
            ' the dB RMS value for each channel.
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

            ' UNO widths are in 1/100 mm, so 4000 is 40 mm. A CharWeight of 150 is the
            ' FontWeight.BOLD value.
            OO_Hoja.getColumns.Width = 4000
            OO_Hoja.getCellRangeByName("A1:AB1").CharWeight = 150

            ' The header is on row 1, and Linea skips row 2 so the next rows start at 3.
            Linea = 3

            ' The timer starts only after the sheet is ready.
            tmrPregunta.Start()

        Catch x As Exception

        End Try

    End Sub

End Class

' Samples amplifier sense readings on each timer tick and logs them as one spreadsheet row. The
' tick handler picks module 0 or 1 from the radio buttons and reads both channels of that module
' from STV.Info. Only when the module's NewSense value has changed since the last logged tick does
' it write a row at Linea in OO_Document and advance Linea. Linea and OO_Document are form state
' shared with the rest of the class. Any exception disables the timer.
Imports STV_DLL.STV

Partial Public Class frmSensadoModulos2
   Inherits System.Windows.Forms.Form

   Private Sub tmrPregunta_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrPregunta.Tick
      ' Guard flag kept across ticks, so a tick that starts while an earlier one is still running
      ' returns at once. It is cleared on every exit path below, including the unchanged-sample
      ' exit and the Catch, or every later tick would return immediately.
      Static Working As Boolean
      ' Last NewSense value logged, held across ticks and shared by both modules. Starting at 255
      ' means the first tick writes a row unless NewSense is itself 255. Switching modules writes
      ' a row whenever the other module's value differs.
      Static Ant_Sensado As Integer = 255

      Try
         If Working Then
            Exit Sub
         End If

         Working = True

         ' Each array has two elements, index 0 and 1, one per channel of the selected module.
         Dim tension(1) As UInt32
         Dim tensionN(1) As UInt32
         Dim corriente(1) As UInt32
         Dim corrienteN(1) As UInt32
         Dim vpp(1) As UInt32
         Dim ipp(1) As UInt32
         Dim clipP(1) As Byte
         Dim clipN(1) As Byte
         Dim dc(1) As Byte
         Dim vumetroRMS(1) As Short
         Dim vumetroPEAK(1) As Short
         Dim vumetroSalidaRMS(1) As Short
         Dim vumetroSalidaPEAK(1) As Short
         Dim Vrms(1) As Short

         Dim NumMod As Integer

         If rbtMod1.Checked Then
            NumMod = 0
         Else
            NumMod = 1
         End If
         ' An unchanged NewSense means no new sample, so no row is written. For example, NewSense
         ' staying at 7 over many ticks yields one row.
         If STV.Info.modAmp(NumMod).NewSense = Ant_Sensado Then
            Working = False
            Exit Sub
         End If

         Ant_Sensado = STV.Info.modAmp(NumMod).NewSense

         tension(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.tensionRamaPositiva
         tensionN(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.tensionRamaNegativa
         corriente(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.corrienteRamaPositiva
         corrienteN(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.corrienteRamaNegativa

         tension(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.tensionRamaPositiva
         tensionN(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.tensionRamaNegativa
         corriente(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.corrienteRamaPositiva
         corrienteN(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.corrienteRamaNegativa

         vpp(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.tensionVpp
         vpp(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.tensionVpp
         ipp(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.corrienteVpp
         ipp(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.corrienteVpp

         clipP(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.clipRamaPositiva
         clipN(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.clipRamaNegativa

         clipP(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.clipRamaPositiva
         clipN(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.clipRamaNegativa

         dc(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.dc
         dc(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.dc

         vumetroRMS(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.vumetroEntradaRMS
         vumetroRMS(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.vumetroEntradaRMS
         vumetroPEAK(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.vumetroEntradaPEAK
         vumetroPEAK(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.vumetroEntradaPEAK

         vumetroSalidaRMS(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.vumetroSalidaRMS
         vumetroSalidaRMS(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.vumetroSalidaRMS
         vumetroSalidaPEAK(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.vumetroSalidaPEAK
         vumetroSalidaPEAK(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.vumetroSalidaPEAK

         Vrms(0) = STV.Info.modAmp(NumMod).Canal(0).Sense.tensionRMSdB
         Vrms(1) = STV.Info.modAmp(NumMod).Canal(1).Sense.tensionRMSdB

         ' Rows go to the "Análisis" sheet, whichever sheet is active.
         OO_Hoja = OO_Document.getSheets().getByName("Análisis")
         ' Channel 0 fills columns A to M, and channel 1 fills N to Z in the same order. The /
         ' operator yields a Double, so a UInt32 reading of 12345 is written as 12.345. Clip, dc
         ' and meter values go in unscaled.
         OO_Hoja.getCellRangeByName("A" & Linea).setValue(tension(0) / 1000)
         OO_Hoja.getCellRangeByName("B" & Linea).setValue(corriente(0) / 1000)
         OO_Hoja.getCellRangeByName("C" & Linea).setValue(clipP(0))
         OO_Hoja.getCellRangeByName("D" & Linea).setValue(tensionN(0) / 1000)
         OO_Hoja.getCellRangeByName("E" & Linea).setValue(corrienteN(0) / 1000)
         OO_Hoja.getCellRangeByName("F" & Linea).setValue(clipN(0))
         OO_Hoja.getCellRangeByName("G" & Linea).setValue(vpp(0) / 1000)
         OO_Hoja.getCellRangeByName("H" & Linea).setValue(ipp(0) / 1000)
         OO_Hoja.getCellRangeByName("I" & Linea).setValue(dc(0))
         OO_Hoja.getCellRangeByName("J" & Linea).setValue(vumetroRMS(0))
         OO_Hoja.getCellRangeByName("K" & Linea).setValue(vumetroPEAK(0))
         OO_Hoja.getCellRangeByName("L" & Linea).setValue(vumetroSalidaRMS(0))
         OO_Hoja.getCellRangeByName("M" & Linea).setValue(vumetroSalidaPEAK(0))

         OO_Hoja.getCellRangeByName("N" & Linea).setValue(tension(1) / 1000)
         OO_Hoja.getCellRangeByName("O" & Linea).setValue(corriente(1) / 1000)
         OO_Hoja.getCellRangeByName("P" & Linea).setValue(clipP(1))
         OO_Hoja.getCellRangeByName("Q" & Linea).setValue(tensionN(1) / 1000)
         OO_Hoja.getCellRangeByName("R" & Linea).setValue(corrienteN(1) / 1000)
         OO_Hoja.getCellRangeByName("S" & Linea).setValue(clipN(1))
         OO_Hoja.getCellRangeByName("T" & Linea).setValue(vpp(1) / 1000)
         OO_Hoja.getCellRangeByName("U" & Linea).setValue(ipp(1) / 1000)
         OO_Hoja.getCellRangeByName("V" & Linea).setValue(dc(1))
         OO_Hoja.getCellRangeByName("W" & Linea).setValue(vumetroRMS(1))
         OO_Hoja.getCellRangeByName("X" & Linea).setValue(vumetroPEAK(1))
         OO_Hoja.getCellRangeByName("Y" & Linea).setValue(vumetroSalidaRMS(1))
         OO_Hoja.getCellRangeByName("Z" & Linea).setValue(vumetroSalidaPEAK(1))
         ' The two dB RMS values sit after both channel blocks, channel 0 in AA and channel 1 in
         ' AB.
         OO_Hoja.getCellRangeByName("AA" & Linea).setValue(Vrms(0))
         OO_Hoja.getCellRangeByName("AB" & Linea).setValue(Vrms(1))

         ' Advanced only after every cell of the row is written, so the next new sample goes on
         ' the following row.
         Linea = Linea + 1

         Working = False

      Catch ex As Exception

         ' Any failure stops sampling. Working is cleared so that re-enabling the timer resumes
         ' logging, and because Linea was not advanced, the same row is written again.
         Working = False
         tmrPregunta.Enabled = False

      End Try
   End Sub

End Class

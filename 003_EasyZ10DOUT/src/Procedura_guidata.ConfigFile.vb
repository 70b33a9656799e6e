' Saves and loads the wizard's device settings as a .z10dout key/value file through clsINI, and
' also holds the test-step handler and a word-splitting helper. Saving writes every combo box as
' "item text,selected index" and every numeric box as plain text, all under the single section
' sezMain. Loading reads the same keys back and restores each combo by its stored index alone. It
' then sets the timeout-enable combo from the safety delay, since that combo is not saved. A load
' through the button also moves the wizard to step 9, while loadCfgDefFromFile fills the same
' controls from default_ini without changing step.
Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    'Settings File Section

    'Settings File Key Names
    'Output Section
    'MODBUS Section

    Private Sub btnSaveCfgFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCfgFile.Click
        ' Any exception from the dialog, the file calls or encodeCmb ends the save at that point,
        ' and the message goes to visualizzaMsgErrore.
        Try
            Dim sfd As New SaveFileDialog()
            sfd.Title = My.Resources.SelSaveFile
            sfd.InitialDirectory = wkdir
            ' The filter limits the dialog to the .z10dout extension, the same one the load dialog
            ' uses.
            sfd.Filter = "(*.z10dout) | *.z10dout"

            If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim url As String = sfd.FileName
                If IO.File.Exists(url) Then IO.File.Delete(url)
                ' The target is deleted and recreated empty so no keys from an older file survive
                ' next to the new ones. Close releases the handle from File.Create before clsINI
                ' opens the file by path.
                IO.File.Create(url).Close()

                'write section output
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput1, encodeCmb(ComboBoxEnableDiagnostica1))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput2, encodeCmb(ComboBoxEnableDiagnostica2))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput3, encodeCmb(ComboBoxEnableDiagnostica3))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput4, encodeCmb(ComboBoxEnableDiagnostica4))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput5, encodeCmb(ComboBoxEnableDiagnostica5))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput6, encodeCmb(ComboBoxEnableDiagnostica6))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput7, encodeCmb(ComboBoxEnableDiagnostica7))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput8, encodeCmb(ComboBoxEnableDiagnostica8))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput9, encodeCmb(ComboBoxEnableDiagnostica9))
                clsINI.INI_SCRIVI(url, sezMain, KeyDiagnosticInput10, encodeCmb(ComboBoxEnableDiagnostica10))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault1, encodeCmb(ComboBoxStatoSicurezza1))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault2, encodeCmb(ComboBoxStatoSicurezza2))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault3, encodeCmb(ComboBoxStatoSicurezza3))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault4, encodeCmb(ComboBoxStatoSicurezza4))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault5, encodeCmb(ComboBoxStatoSicurezza5))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault6, encodeCmb(ComboBoxStatoSicurezza6))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault7, encodeCmb(ComboBoxStatoSicurezza7))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault8, encodeCmb(ComboBoxStatoSicurezza8))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault9, encodeCmb(ComboBoxStatoSicurezza9))
                clsINI.INI_SCRIVI(url, sezMain, KeyInputDefault10, encodeCmb(ComboBoxStatoSicurezza10))
                clsINI.INI_SCRIVI(url, sezMain, KeyRefreshTimeoutType, encodeCmb(ComboBoxTimeoutSicurezzaAggiornamento))
                clsINI.INI_SCRIVI(url, sezMain, KeyPowerSupplyDiagnostic, encodeCmb(ComboBoxDiagnosticaAlimentazione))
                clsINI.INI_SCRIVI(url, sezMain, KeyLedFailType, encodeCmb(ComboBoxTipoLampeggio))
                ' Numeric boxes are saved as their Decimal value in text form, and load turns them
                ' back with CDec.
                clsINI.INI_SCRIVI(url, sezMain, KeySafetyDelay, CStr(NumericUpDownTempoSicurezza.Value))
                clsINI.INI_SCRIVI(url, sezMain, KeyVoltageThreshold, CStr(NumericUpDownTensioneSoglia.Value))
                clsINI.INI_SCRIVI(url, sezMain, KeyShortDelay, CStr(NumericUpDownRitardoRilevazioneCortocircuito.Value))

                'write section MODBUS
                clsINI.INI_SCRIVI(url, sezMain, keyModConfiguration, encodeCmb(cmbMBon))
                ' MODBUS keys are written to sezMain like the output keys, so every key name must
                ' differ from all the others in that one section.
                clsINI.INI_SCRIVI(url, sezMain, keyModAddr, CStr(NumericUpDownModbusNewAddr.Value))
                clsINI.INI_SCRIVI(url, sezMain, keyModBaud, encodeCmb(ComboBoxNewBaud))
                clsINI.INI_SCRIVI(url, sezMain, keyModParity, encodeCmb(ComboBoxNewParity))
                clsINI.INI_SCRIVI(url, sezMain, keyModResponse, CStr(NumericUpDownModbusDelayResponse.Value))
            End If
        Catch ex As Exception
            ' A failed save can leave the file holding only the keys written before the exception.
            visualizzaMsgErrore(My.Resources.ErrSaveFile, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the stored form "text,index". For example, index 2 holding "19200" gives "19200,2".
    ''' With no selection (index -1) the Items lookup throws, which reaches the caller's Catch.
    ''' </summary>
    Private Function encodeCmb(ByRef c As ComboBox) As String
        Return CStr(c.Items(c.SelectedIndex)) & "," & String.Format("{0}", c.SelectedIndex)
    End Function

    ''' <summary>
    ''' Reverses encodeCmb by index only; the item text in the file is ignored, so reordering a
    ''' combo's items changes what an old file selects.
    ''' </summary>
    Private Sub decodeCmb(ByRef c As ComboBox, s As String)
        ' The index is taken from just after the first comma, so item text must contain no comma.
        ' For "19200,2" this gives "2". With no comma, IndexOf returns -1 and the whole string is
        ' kept, so "" (a missing key) makes CInt throw.
        Dim ind As String = s.Substring(s.IndexOf(",") + 1)
        ' The index must lie between -1 and the last item, or the SelectedIndex setter throws.
        c.SelectedIndex = CInt(ind)
    End Sub

    Private Sub btnLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadFile.Click
        Try
            Dim sfd As New OpenFileDialog()
            ' CheckFileExists makes the dialog refuse names that do not exist, so reads below only
            ' face missing keys, not a missing file.
            sfd.CheckFileExists = True
            sfd.Multiselect = False
            sfd.Title = My.Resources.SelLoadFile
            sfd.InitialDirectory = wkdir
            sfd.Filter = "(*.z10dout) | *.z10dout"

            If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim url As String = sfd.FileName
                ' MODBUS values are read first. A missing key returns "", which makes decodeCmb or
                ' CDec throw, and controls set before that point keep their new values.
                decodeCmb(cmbMBon, clsINI.INI_LEGGI(url, sezMain, keyModConfiguration, ""))
                ' NumericUpDown.Value throws if the stored number lies outside the control's
                ' Minimum and Maximum.
                NumericUpDownModbusNewAddr.Value = CDec(clsINI.INI_LEGGI(url, sezMain, keyModAddr, ""))
                decodeCmb(ComboBoxNewBaud, clsINI.INI_LEGGI(url, sezMain, keyModBaud, ""))
                decodeCmb(ComboBoxNewParity, clsINI.INI_LEGGI(url, sezMain, keyModParity, ""))
                NumericUpDownModbusDelayResponse.Value = CDec(clsINI.INI_LEGGI(url, sezMain, keyModResponse, ""))

                decodeCmb(ComboBoxEnableDiagnostica1, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput1, ""))
                decodeCmb(ComboBoxEnableDiagnostica2, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput2, ""))
                decodeCmb(ComboBoxEnableDiagnostica3, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput3, ""))
                decodeCmb(ComboBoxEnableDiagnostica4, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput4, ""))
                decodeCmb(ComboBoxEnableDiagnostica5, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput5, ""))
                decodeCmb(ComboBoxEnableDiagnostica6, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput6, ""))
                decodeCmb(ComboBoxEnableDiagnostica7, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput7, ""))
                decodeCmb(ComboBoxEnableDiagnostica8, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput8, ""))
                decodeCmb(ComboBoxEnableDiagnostica9, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput9, ""))
                decodeCmb(ComboBoxEnableDiagnostica10, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput10, ""))

                decodeCmb(ComboBoxStatoSicurezza1, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault1, ""))
                decodeCmb(ComboBoxStatoSicurezza2, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault2, ""))
                decodeCmb(ComboBoxStatoSicurezza3, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault3, ""))
                decodeCmb(ComboBoxStatoSicurezza4, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault4, ""))
                decodeCmb(ComboBoxStatoSicurezza5, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault5, ""))
                decodeCmb(ComboBoxStatoSicurezza6, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault6, ""))
                decodeCmb(ComboBoxStatoSicurezza7, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault7, ""))
                decodeCmb(ComboBoxStatoSicurezza8, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault8, ""))
                decodeCmb(ComboBoxStatoSicurezza9, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault9, ""))
                decodeCmb(ComboBoxStatoSicurezza10, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault10, ""))
                decodeCmb(ComboBoxTimeoutSicurezzaAggiornamento, clsINI.INI_LEGGI(url, sezMain, KeyRefreshTimeoutType, ""))
                decodeCmb(ComboBoxDiagnosticaAlimentazione, clsINI.INI_LEGGI(url, sezMain, KeyPowerSupplyDiagnostic, ""))
                decodeCmb(ComboBoxTipoLampeggio, clsINI.INI_LEGGI(url, sezMain, KeyLedFailType, ""))
                ' Loading the delay must finish before the check below, which reads it back.
                NumericUpDownTempoSicurezza.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeySafetyDelay, ""))
                NumericUpDownTensioneSoglia.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeyVoltageThreshold, ""))
                NumericUpDownRitardoRilevazioneCortocircuito.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeyShortDelay, ""))

                ' The enable combo is derived, not stored: a delay of 0 selects index 0 and any
                ' other value selects index 1.
                If NumericUpDownTempoSicurezza.Value = 0 Then
                    ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0
                Else
                    ComboBoxEnableTimeoutSicurezza.SelectedIndex = 1
                End If

                ' These lines run only when every read above succeeded, because an exception jumps
                ' straight to the Catch.
                stato = 9
                nuovaTab()
                btnIndietro.Enabled = True
                btnAvanti.Enabled = False
            End If
        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrLoadFile, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the controls from default_ini in the same key order as btnLoadFile_Click, but leaves
    ''' stato, the tab and the buttons unchanged.
    ''' </summary>
    Private Sub loadCfgDefFromFile()
        Try
            ' The file path comes from default_ini and no dialog is shown, so a missing file or
            ' key shows up only as the exception reported below.
            Dim url As String = default_ini
            decodeCmb(cmbMBon, clsINI.INI_LEGGI(url, sezMain, keyModConfiguration, ""))
            NumericUpDownModbusNewAddr.Value = CDec(clsINI.INI_LEGGI(url, sezMain, keyModAddr, ""))
            decodeCmb(ComboBoxNewBaud, clsINI.INI_LEGGI(url, sezMain, keyModBaud, ""))
            decodeCmb(ComboBoxNewParity, clsINI.INI_LEGGI(url, sezMain, keyModParity, ""))
            NumericUpDownModbusDelayResponse.Value = CDec(clsINI.INI_LEGGI(url, sezMain, keyModResponse, ""))

            decodeCmb(ComboBoxEnableDiagnostica1, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput1, ""))
            decodeCmb(ComboBoxEnableDiagnostica2, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput2, ""))
            decodeCmb(ComboBoxEnableDiagnostica3, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput3, ""))
            decodeCmb(ComboBoxEnableDiagnostica4, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput4, ""))
            decodeCmb(ComboBoxEnableDiagnostica5, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput5, ""))
            decodeCmb(ComboBoxEnableDiagnostica6, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput6, ""))
            decodeCmb(ComboBoxEnableDiagnostica7, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput7, ""))
            decodeCmb(ComboBoxEnableDiagnostica8, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput8, ""))
            decodeCmb(ComboBoxEnableDiagnostica9, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput9, ""))
            decodeCmb(ComboBoxEnableDiagnostica10, clsINI.INI_LEGGI(url, sezMain, KeyDiagnosticInput10, ""))

            decodeCmb(ComboBoxStatoSicurezza1, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault1, ""))
            decodeCmb(ComboBoxStatoSicurezza2, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault2, ""))
            decodeCmb(ComboBoxStatoSicurezza3, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault3, ""))
            decodeCmb(ComboBoxStatoSicurezza4, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault4, ""))
            decodeCmb(ComboBoxStatoSicurezza5, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault5, ""))
            decodeCmb(ComboBoxStatoSicurezza6, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault6, ""))
            decodeCmb(ComboBoxStatoSicurezza7, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault7, ""))
            decodeCmb(ComboBoxStatoSicurezza8, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault8, ""))
            decodeCmb(ComboBoxStatoSicurezza9, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault9, ""))
            decodeCmb(ComboBoxStatoSicurezza10, clsINI.INI_LEGGI(url, sezMain, KeyInputDefault10, ""))
            decodeCmb(ComboBoxTimeoutSicurezzaAggiornamento, clsINI.INI_LEGGI(url, sezMain, KeyRefreshTimeoutType, ""))
            decodeCmb(ComboBoxDiagnosticaAlimentazione, clsINI.INI_LEGGI(url, sezMain, KeyPowerSupplyDiagnostic, ""))
            decodeCmb(ComboBoxTipoLampeggio, clsINI.INI_LEGGI(url, sezMain, KeyLedFailType, ""))
            NumericUpDownTempoSicurezza.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeySafetyDelay, ""))
            NumericUpDownTensioneSoglia.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeyVoltageThreshold, ""))
            NumericUpDownRitardoRilevazioneCortocircuito.Value = CDec(clsINI.INI_LEGGI(url, sezMain, KeyShortDelay, ""))

            ' Same derivation as after a manual load, so the enable combo matches the default
            ' delay.
            If NumericUpDownTempoSicurezza.Value = 0 Then
                ComboBoxEnableTimeoutSicurezza.SelectedIndex = 0
            Else
                ComboBoxEnableTimeoutSicurezza.SelectedIndex = 1
            End If

        Catch ex As Exception
            ' Uses its own error text, which tells a default-file failure apart from a user-chosen
            ' file failure.
            visualizzaMsgErrore(My.Resources.ErrLoadFileDef, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the wizard to step 10 and starts Timer4 only after nuovaTab has run for the new step.
    ''' </summary>
    Private Sub btnTestCfg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestCfg.Click
        stato = 10
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        Timer4.Start()
    End Sub

    'This function copies the value of v in the reply array variable
    Private Sub setUnsignedLong(ByRef reply() As Integer, ByVal ind As Integer, ByVal v As ULong)
        ' The high word is v integer-divided by 65536. For v = 70000 this gives 1. Values below
        ' 2^32 keep it within 0..65535, so it fits the Integer slot.
        reply(ind) = v \ &H10000
        ' The low word is v modulo 65536. For v = 70000 this gives 4464, and 1*65536 + 4464 =
        ' 70000. The array must have room at ind + 1.
        reply(ind + 1) = v Mod &H10000
    End Sub
End Class

' Polls two transmitters over Modbus RTU on the serial port chosen in cmbModbusCom and fills their
' test panels with what they report. Each routine reopens the port at 9600 baud 8N1, binds the
' shared mRtu to mCom, and reads blocks of holding registers. If any read comes back empty or
' anything throws, it leaves through endRcvTest and returns False. Otherwise it formats
' measurement, scale, wiring and output values, then colours status panels from the bits of one
' status word. In manual output mode the percentage typed by the user is turned into milliamps and
' written back on every poll. The K121 routine keeps oldts and rtdohm between calls so the unit
' list is rebuilt only when the reported sensor code changes.
Imports Controlli

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when all four register blocks were read and shown; on failure the UI is
    ''' handed to endRcvTest and the port is not closed here.
    ''' </summary>
    Private Function rcvTestK121() As Boolean
        Try
            ' Any earlier session is closed first so Serial_Open always starts from a fresh port
            ' with the settings below.
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            ' mRtu must be bound to mCom after opening and before any read; its retry, address and
            ' timeout settings are reapplied on every call.
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300


            Dim localBuffI(-1) As Integer
            ' Element 0 packs two codes: the low byte is the sensor code and the high byte selects
            ' the display branch further down.
            localBuffI = mRtu.Read_Holding_Registers(273, 1)
            ' The progress bar advances after each read so a stall shows which block did not
            ' answer.
            pBarTestK121.Value = 10

            ' An empty array is treated as a failed read; every later block is skipped, so no
            ' label is half updated.
            If localBuffI.Length = 0 Then
                endRcvTest()
                Return False
            End If

            Dim localBuffI2(-1) As Integer
            localBuffI2 = mRtu.Read_Holding_Registers(47, 1)
            pBarTestK121.Value = 30

            If localBuffI2.Length = 0 Then
                endRcvTest()
                Return False
            End If


            Dim localBuffI3(-1) As Integer
            ' Six words are read here. Words 0 and 1 are decoded by getFloat as the measured
            ' value, word 2 holds the output in thousandths of a milliamp, word 4 the status flags
            ' and word 5 the manual-mode bit.
            localBuffI3 = mRtu.Read_Holding_Registers(22, 6)
            pBarTestK121.Value = 50

            If localBuffI3.Length = 0 Then
                endRcvTest()
                Return False
            End If


            Dim localBuffI4(-1) As Integer
            ' Words 0 and 1 are scale start and end in tenths. Word 2 is a bit field, word 3 is
            ' the filter combo index, and words 4 and 5 are read by getFloat for the wiring check.
            localBuffI4 = mRtu.Read_Holding_Registers(256, 6)
            pBarTestK121.Value = 60

            If localBuffI4.Length = 0 Then
                endRcvTest()
                Return False
            End If

            '-- modello inizializzato
            lblTestSensoreK121.Text =
                Label185.Text + " : " + Inpt_typeK121.Items(getCmbIndexSensoreK121(localBuffI(0) Mod 256))


            ' (word And &H400) \ &H400 gives 0 or 1, so bit 10 picks one of the first two items of
            ' cmbOutInvK121.
            lblTestUscitaK121.Text =
                            Label191.Text + " : " + cmbOutInvK121.Items(((localBuffI4(2) And &H400) \ &H400))

            ' The raw register value is used as a list index, so a value beyond the combo's item
            ' count raises an exception and ends in the Catch.
            lblTestFiltroK121.Text =
                            Label188.Text + " : " + cmbFilterK121.Items(localBuffI4(3))

            lblTestNfiliK121.Visible = False

            Dim nTest As Integer
            ' Example: a register value of 773 (&H0305) gives nTest = 5 and leaves 3 in element 0.
            ' The sensor label above must be built before this overwrite because it also takes the
            ' low byte.
            nTest = localBuffI(0) Mod 256
            localBuffI(0) = localBuffI(0) \ 256
            ' The INI lookup and the rebuild of the unit list happen only when the sensor code
            ' changes. This keeps the user's °C/°F choice from being reset on every poll.
            If oldts <> nTest Then
                ' rtdohm is read from the INI section named after the sensor's combo text; a
                ' missing key falls back to "0", which selects the °C/°F list.
                rtdohm = CInt(clsINI.INI_LEGGI(inifile, Inpt_typeK121.Items(getCmbIndexSensoreK121(nTest)), keySensorOhm, "0"))
                oldts = nTest

                ' For branches 1 and 2 a nonzero rtdohm limits the list to "ohm". Branch 3 always
                ' offers °C and °F. Other branches leave the list as it is.
                If localBuffI(0) = 1 Or localBuffI(0) = 2 Then
                    cmbTestTempUnitK121.Items.Clear()
                    If rtdohm = 0 Then
                        cmbTestTempUnitK121.Items.Add("°C")
                        cmbTestTempUnitK121.Items.Add("°F")
                        cmbTestTempUnitK121.SelectedIndex = 0
                    Else
                        cmbTestTempUnitK121.Items.Add("ohm")
                        cmbTestTempUnitK121.SelectedIndex = 0
                    End If
                ElseIf localBuffI(0) = 3 Then
                    cmbTestTempUnitK121.Items.Clear()
                    cmbTestTempUnitK121.Items.Add("°C")
                    cmbTestTempUnitK121.Items.Add("°F")
                    cmbTestTempUnitK121.SelectedIndex = 0
                End If
            End If

            If localBuffI(0) = 1 Or localBuffI(0) = 2 Then
                ' Index 0 or an ohm reading shows raw values. Otherwise every value goes through
                ' ToF, including the scale limits, so all three fields share one unit.
                If cmbTestTempUnitK121.SelectedIndex = 0 Or rtdohm <> 0 Then
                    txtValMisK121.Text =
                        getFloat(localBuffI3, 0).ToString("0.0")
                    ' Scale limits are in tenths: a register value of 1234 shows as 123.4 followed
                    ' by the selected unit.
                    lblTestInizioScalaK121.Text =
                        Label182.Text + " : " + (ToInt(localBuffI4(0)) / 10).ToString("0.0 ") + cmbTestTempUnitK121.SelectedItem
                    lblTestFondoScalaK121.Text =
                        Label181.Text + " : " + (ToInt(localBuffI4(1)) / 10).ToString("0.0 ") +
                        cmbTestTempUnitK121.SelectedItem
                Else
                    txtValMisK121.Text =
                        (ToF(getFloat(localBuffI3, 0))).ToString("0.0")
                    lblTestInizioScalaK121.Text =
                            Label182.Text + " : " + (ToF(ToInt(localBuffI4(0)) / 10)).ToString("0.0 ") + cmbTestTempUnitK121.SelectedItem
                    lblTestFondoScalaK121.Text =
                        Label181.Text + " : " + (ToF(ToInt(localBuffI4(1)) / 10)).ToString("0.0 ") +
                        cmbTestTempUnitK121.SelectedItem
                End If

                lblValMisK121.Text = cmbTestTempUnitK121.SelectedItem

                txtCJCK121.Visible = False
                lblCJCtestK121.Visible = False
                lblCJCUnitK121.Visible = False
                cmbTestTempUnitK121.Visible = True
                lblTestNfiliK121.Visible = True
                Dim nfili As Single
                ' The value from words 4 and 5 is only compared with zero. It separates the two
                ' wiring texts when bit 8 of word 2 is set.
                nfili = getFloat(localBuffI4, 4)

                ' Bit 8 clear always shows the third wiring text, whatever the float holds.
                If (localBuffI4(2) And &H100) <> 0 Then
                    If nfili = 0 Then
                        lblTestNfiliK121.Text =
                            lblNfiliK121.Text & " : " & My.Resources.nfili4
                    Else
                        lblTestNfiliK121.Text =
                            lblNfiliK121.Text & " : " & My.Resources.nfili2
                    End If

                Else
                    lblTestNfiliK121.Text =
                            lblNfiliK121.Text & " : " & My.Resources.nfili3
                End If
            ElseIf localBuffI(0) = 3 Then

                ' Branch 3 shows the same scales as branches 1 and 2 but also shows the CJC field,
                ' which is hidden in every other branch.
                If cmbTestTempUnitK121.SelectedIndex = 0 Then
                    txtValMisK121.Text =
                        getFloat(localBuffI3, 0).ToString("0.0")
                    lblTestInizioScalaK121.Text =
                        Label182.Text + " : " + (ToInt(localBuffI4(0)) / 10).ToString("0.0 ") + cmbTestTempUnitK121.SelectedItem
                    lblTestFondoScalaK121.Text =
                        Label181.Text + " : " + (ToInt(localBuffI4(1)) / 10).ToString("0.0 ") +
                        cmbTestTempUnitK121.SelectedItem
                Else
                    txtValMisK121.Text =
                        (ToF(getFloat(localBuffI3, 0))).ToString("0.0")
                    lblTestInizioScalaK121.Text =
                            Label182.Text + " : " + (ToF(ToInt(localBuffI4(0)) / 10)).ToString("0.0 ") + cmbTestTempUnitK121.SelectedItem
                    lblTestFondoScalaK121.Text =
                        Label181.Text + " : " + (ToF(ToInt(localBuffI4(1)) / 10)).ToString("0.0 ") +
                        cmbTestTempUnitK121.SelectedItem
                End If
                lblValMisK121.Text = cmbTestTempUnitK121.SelectedItem

                txtCJCK121.Visible = True
                lblCJCtestK121.Visible = True
                lblCJCUnitK121.Visible = True
                If cmbTestTempUnitK121.SelectedIndex = 0 Then
                    ' The CJC register is scaled by 256: a raw value of 6400 shows as 25.0.
                    txtCJCK121.Text = (ToInt(localBuffI2(0)) / 256).ToString("0.0")
                Else
                    txtCJCK121.Text =
                        (ToF(ToInt(localBuffI2(0)) / 256)).ToString("0.0")
                End If
                lblCJCUnitK121.Text = cmbTestTempUnitK121.SelectedItem

                lblTestNfiliK121.Visible = True
                ' In this branch the wiring label is reused to show whether bit 9 of word 2 is
                ' set.
                If (localBuffI4(2) And &H200) <> 0 Then
                    lblTestNfiliK121.Text = My.Resources.cjcAttivo
                Else
                    lblTestNfiliK121.Text = My.Resources.cjcNonAttivo
                End If
            ElseIf localBuffI(0) = 4 Then

                ' Branch 4 shows the measurement and scales unconverted in mV and hides the unit
                ' combo, since no °C/°F choice applies.
                txtValMisK121.Text =
                    getFloat(localBuffI3, 0).ToString("0.0")
                lblValMisK121.Text = "mV"

                ' Scale registers are in tenths: 1234 shows as 123.4.
                lblTestInizioScalaK121.Text =
                    Label182.Text & " : " & (ToInt(localBuffI4(0)) / 10).ToString("0.0 ") & lblValMisK121.Text
                lblTestFondoScalaK121.Text =
                    Label181.Text & " : " & (ToInt(localBuffI4(1)) / 10).ToString("0.0 ") & lblValMisK121.Text

                txtCJCK121.Visible = False
                lblCJCtestK121.Visible = False
                lblCJCUnitK121.Visible = False
                cmbTestTempUnitK121.Visible = False
            ElseIf localBuffI(0) = 5 Then
                txtValMisK121.Text =
                    getFloat(localBuffI3, 0).ToString("0.0")
                lblValMisK121.Text = "%"
                lblTestInizioScalaK121.Text =
                    Label182.Text & " : " & (ToInt(localBuffI4(0)) / 10).ToString("0.0 ") & lblValMisK121.Text
                lblTestFondoScalaK121.Text =
                    Label181.Text & " : " & (ToInt(localBuffI4(1)) / 10).ToString("0.0 ") & lblValMisK121.Text
                txtCJCK121.Visible = False
                lblCJCtestK121.Visible = False
                lblCJCUnitK121.Visible = False
                cmbTestTempUnitK121.Visible = False
            ElseIf localBuffI(0) = 6 Then
                ' Branches 6 and above multiply the measured float by 10 and show the scale
                ' registers as whole numbers with no division by ten.
                txtValMisK121.Text =
                    (getFloat(localBuffI3, 0) * 10.0).ToString("0.0")
                lblValMisK121.Text = "uA"
                lblTestInizioScalaK121.Text =
                    Label182.Text & " : " & ToInt(CInt(localBuffI4(0) / 1)).ToString("0.0 ") & lblValMisK121.Text
                lblTestFondoScalaK121.Text =
                    Label181.Text & " : " & ToInt(CInt(localBuffI4(1) / 1)).ToString("0.0 ") & lblValMisK121.Text
                txtCJCK121.Visible = False
                lblCJCtestK121.Visible = False
                lblCJCUnitK121.Visible = False
                cmbTestTempUnitK121.Visible = False
            Else
                txtValMisK121.Text =
                    (getFloat(localBuffI3, 0) * 10.0).ToString("0.0")
                lblValMisK121.Text = "mV"

                lblTestInizioScalaK121.Text =
                    Label182.Text & " : " & ToInt(CInt(localBuffI4(0) / 1)).ToString("0.0 ") & lblValMisK121.Text
                lblTestFondoScalaK121.Text =
                    Label181.Text & " : " & ToInt(CInt(localBuffI4(1) / 1)).ToString("0.0 ") & lblValMisK121.Text
                txtCJCK121.Visible = False
                lblCJCtestK121.Visible = False
                lblCJCUnitK121.Visible = False
                cmbTestTempUnitK121.Visible = False
            End If

            ' Bit 9 of status word 5 selects manual output. In that case the text box becomes
            ' editable and its value is sent to the device instead of being read from it.
            If (localBuffI3(5) And 512) <> 0 Then
                txtOutPercK121.ReadOnly = False
                lblTestAutManK121.Text = My.Resources.outputMAN
                Dim TestK121Perc As Double
                Try
                    ' Text that does not parse counts as 0 %, which maps to 4 mA below.
                    TestK121Perc = Double.Parse(txtOutPercK121.Text)
                Catch ex As Exception
                    TestK121Perc = 0
                End Try
                ' Input is clamped to -5..105 % and the box is rewritten, so the user sees the
                ' value actually sent.
                If TestK121Perc < -5 Then
                    TestK121Perc = -5
                    txtOutPercK121.Text = TestK121Perc.ToString("0.0")
                End If
                If TestK121Perc > 105 Then
                    TestK121Perc = 105
                    txtOutPercK121.Text = TestK121Perc.ToString("0.0")
                End If
                Dim mAK121 As Double
                ' The 4–20 mA span is mapped linearly. For example 50 % gives 0.5*16+4 = 12 mA,
                ' and a clamped 105 % gives 20.8 mA.
                mAK121 = (TestK121Perc / 100) * 16 + 4
                txtOutmAK121.Text = mAK121.ToString("0.00")
                Dim ByteVal() As Byte
                ReDim ByteVal(-1)
                ' Register 24 takes thousandths of a milliamp, the same unit read back from word 2
                ' in automatic mode: 12 mA is written as 12000.
                mRtu.Write_Single_Register(24, CInt(mAK121 * 1000))
                txtOutPercK121.BackColor = Color.Violet
                Panel24.BackColor = Color.Violet
            Else
                txtOutPercK121.ReadOnly = True
                Dim TestK121mA As Double
                ' In automatic mode the output is read back: 12000 becomes 12.00 mA, and
                ' (12-4)/16*100 gives 50.0 %.
                TestK121mA = ToInt(localBuffI3(2)) / 1000
                txtOutmAK121.Text = TestK121mA.ToString("0.00")
                lblTestAutManK121.Text = My.Resources.outputAUT
                Dim mAperK121 As Double
                mAperK121 = (TestK121mA - 4) / 16 * 100
                ' The derived percentage gets the same -5..105 clamp as manual input, so both
                ' modes show the same range.
                If mAperK121 < -5 Then mAperK121 = -5
                If mAperK121 > 105 Then mAperK121 = 105
                txtOutPercK121.Text = mAperK121.ToString("0.0")
                txtOutPercK121.BackColor = Color.LightSkyBlue
                Panel24.BackColor = Color.LightSkyBlue
            End If

            pBarTestK121.Value = 100
            ' The port is closed before the flag panels are coloured; they only use data already
            ' read.
            mCom.Serial_Close()

            ' Each panel turns red when its bit of status word 4 is set and dark gray otherwise,
            ' so every poll fully refreshes the panel state.
            If (localBuffI3(4) And (&H8000)) <> 0 Then pnlFlag15K121.BackColor = Color.Red Else pnlFlag15K121.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H4000)) <> 0 Then pnlFlag14K121.BackColor = Color.Red Else pnlFlag14K121.BackColor = Color.DarkGray

            If (localBuffI3(4) And (&H1000)) <> 0 Then pnlFlag12K121.BackColor = Color.Red Else pnlFlag12K121.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H800)) <> 0 Then pnlFlag11K121.BackColor = Color.Red Else pnlFlag11K121.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H400)) <> 0 Then pnlFlag10K121.BackColor = Color.Red Else pnlFlag10K121.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H200)) <> 0 Then pnlFlag9K121.BackColor = Color.Red Else pnlFlag9K121.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H100)) <> 0 Then pnlFlag8K121.BackColor = Color.Red Else pnlFlag8K121.BackColor = Color.DarkGray

            ' Mask &H73 joins bits 0, 1, 4, 5 and 6 into one indicator, so any of them turns it
            ' red.
            If (localBuffI3(4) And (&H73)) <> 0 Then pnlFlagInternoK121.BackColor = Color.Red Else pnlFlagInternoK121.BackColor = Color.DarkGray

            If (localBuffI3(4) And (&H8)) <> 0 Then pnlFlag3K121.BackColor = Color.Red Else pnlFlag3K121.BackColor = Color.DarkGray

        Catch ex As Exception
            ' Any exception, including a bad combo index or a failed write, ends the poll through
            ' endRcvTest with False.
            endRcvTest()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Same sequence as rcvTestK121, but only two blocks are read and there is no per-sensor
    ''' branching: the unit combo alone chooses between raw and ToF values.
    ''' </summary>
    Private Function rcvTestT120() As Boolean
        Try
            If mCom.Serial_isOpen Then mCom.Serial_Close()
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim localBuffI3(-1) As Integer
            ' Same block layout as for K121: float measurement in words 0 and 1, output milliamps
            ' in word 2, flags in word 4 and mode bit in word 5.
            localBuffI3 = mRtu.Read_Holding_Registers(22, 6)
            pBarT120.Value = 50

            If localBuffI3.Length = 0 Then
                endRcvTest()
                Return False
            End If

            Dim localBuffI4(-1) As Integer
            ' Configuration starts at register 37 here, but the word layout matches the K121 block
            ' at 256: scales, bit field, filter index and wiring float.
            localBuffI4 = mRtu.Read_Holding_Registers(37, 6)
            pBarT120.Value = 60

            If localBuffI4.Length = 0 Then
                endRcvTest()
                Return False
            End If


            lblSensoreTT120.Text =
                Label93.Text + " : " + cmbSensoreT120.Items((localBuffI4(2) And &H800) \ &H800)


            lblUscitaTT120.Text =
                Label113.Text + " : " + cmbOutModeT120.Items(((localBuffI4(2) And &H400) \ &H400))

            lblFiltroTT120.Text =
                Label89.Text + " : " + cmbOutFilterT120.Items(localBuffI4(3))

            '-- passaggio nel sottoalgoritmo dipendente dall'unità di misura
            If cmbUnitaMisuraTT120.SelectedIndex = 0 Then
                txtMisuraTT120.Text = getFloat(localBuffI3, 0).ToString("0.0")
                lblInizioSCalaTT120.Text = Label99.Text + " : " + (ToInt(localBuffI4(0)) / 10).ToString("0.0 ") + cmbUnitaMisuraTT120.SelectedItem
                lblFineScalaTT120.Text = Label98.Text + " : " + (ToInt(localBuffI4(1)) / 10).ToString("0.0 ") + cmbUnitaMisuraTT120.SelectedItem
            Else
                txtMisuraTT120.Text = (ToF(getFloat(localBuffI3, 0))).ToString("0.0")
                lblInizioSCalaTT120.Text = Label99.Text + " : " + (ToF(ToInt(localBuffI4(0)) / 10)).ToString("0.0 ") + cmbUnitaMisuraTT120.SelectedItem
                lblFineScalaTT120.Text = Label98.Text + " : " + (ToF(ToInt(localBuffI4(1)) / 10)).ToString("0.0 ") + cmbUnitaMisuraTT120.SelectedItem
            End If
            lblUnitaMisuraTT120.Text = cmbUnitaMisuraTT120.SelectedItem

            Dim nfili As Single
            nfili = getFloat(localBuffI4, 4)
            ' The wiring text follows the K121 rule: bit 8 set with a zero float gives the first
            ' text, set with a nonzero float the second, and clear the third.
            If (localBuffI4(2) And &H100) <> 0 Then
                If nfili = 0 Then
                    lblNfiliTT120.Text = Label91.Text & " : " & My.Resources.nfili4
                Else
                    lblNfiliTT120.Text = Label91.Text & " : " & My.Resources.nfili2
                End If
            Else
                lblNfiliTT120.Text =
                    Label91.Text & " : " & My.Resources.nfili3
            End If

            ' Manual output follows the K121 path: parse, clamp to -5..105 %, map to 4–20 mA and
            ' write thousandths to register 24.
            If (localBuffI3(5) And 512) <> 0 Then
                txtUscitaPercTT120.ReadOnly = False
                lblAutManTT120.Text = My.Resources.outputMAN
                Dim TestT120Perc As Double
                Try
                    TestT120Perc = Double.Parse(txtUscitaPercTT120.Text)
                Catch ex As Exception
                    TestT120Perc = 0
                End Try
                If TestT120Perc < -5 Then
                    TestT120Perc = -5
                    txtUscitaPercTT120.Text = TestT120Perc.ToString("0.0")
                End If
                If TestT120Perc > 105 Then
                    TestT120Perc = 105
                    txtUscitaPercTT120.Text = TestT120Perc.ToString("0.0")
                End If
                Dim mAT120 As Double
                mAT120 = (TestT120Perc / 100) * 16 + 4
                txtUscitamATT120.Text = mAT120.ToString("0.00")
                Dim ByteVal() As Byte
                ReDim ByteVal(-1)
                ' For example a typed -10 is clamped to -5 %, giving 3.2 mA, which is written as
                ' 3200.
                mRtu.Write_Single_Register(24, CInt(mAT120 * 1000))
                txtUscitaPercTT120.BackColor = Color.Violet
                pnlTT120.BackColor = Color.Violet
            Else
                txtUscitaPercTT120.ReadOnly = True
                Dim TestT120mA As Double
                TestT120mA = ToInt(localBuffI3(2)) / 1000
                txtUscitamATT120.Text = TestT120mA.ToString("0.00")
                lblAutManTT120.Text = My.Resources.outputAUT
                Dim mAperT120 As Double
                ' 4 mA reads as 0 % and 20 mA as 100 %. A reading of 2 mA computes to -12.5 % and
                ' is shown as -5.0.
                mAperT120 = (TestT120mA - 4) / 16 * 100
                If mAperT120 < -5 Then mAperT120 = -5
                If mAperT120 > 105 Then mAperT120 = 105
                txtUscitaPercTT120.Text = mAperT120.ToString("0.0")
                txtUscitaPercTT120.BackColor = Color.LightSkyBlue
                pnlTT120.BackColor = Color.LightSkyBlue
            End If

            pBarT120.Value = 100
            mCom.Serial_Close()

            ' Mask &H3 joins bits 0 and 1 into one indicator; the remaining panels each follow a
            ' single bit of status word 4.
            If (localBuffI3(4) And (&H3)) <> 0 Then pnlFlagInternoT120.BackColor = Color.Red Else pnlFlagInternoT120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H8)) <> 0 Then pnlFlag3T120.BackColor = Color.Red Else pnlFlag3T120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H100)) <> 0 Then pnlFlag8T120.BackColor = Color.Red Else pnlFlag8T120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H200)) <> 0 Then pnlFlag9T120.BackColor = Color.Red Else pnlFlag9T120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H400)) <> 0 Then pnlFlag10T120.BackColor = Color.Red Else pnlFlag10T120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H800)) <> 0 Then pnlFlag11T120.BackColor = Color.Red Else pnlFlag11T120.BackColor = Color.DarkGray
            If (localBuffI3(4) And (&H1000)) <> 0 Then pnlFLag12T120.BackColor = Color.Red Else pnlFLag12T120.BackColor = Color.DarkGray
        Catch ex As Exception
            ' Same failure handling as rcvTestK121: the caller gets False and endRcvTest restores
            ' the UI.
            endRcvTest()
            Return False
        End Try
        Return True
    End Function

End Class

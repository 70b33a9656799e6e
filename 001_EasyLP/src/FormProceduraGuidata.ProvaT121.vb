' Polls a field instrument over Modbus RTU on each Timer2 tick and shows its live state on the
' test page of the form. Timer2_Tick pauses the timer, runs rcvTest, then restarts the timer and
' clears pBarTest whatever the outcome. rcvTest reopens the selected serial port and reads four
' holding-register blocks. On any empty reply or exception it hands off to endRcvTest and returns
' False. Once all blocks are read, it formats the measurement, scale, CJC and output fields by the
' sensor category in the high byte of register &H111, writes the output register in manual mode,
' and colours the alarm panels from the status word holding(4).
Imports Controlli
Imports System.IO.Ports

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

#Region "test strumento"

    ''' <summary>
    ''' Stopping first makes the interval count from the end of a poll, which blocks on serial I/O,
    ''' so polls do not run back to back. Both outcomes restart the timer, so a failed read is
    ''' simply tried again on the next tick.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        If rcvTest() Then
            Timer2.Start()
        Else
            Timer2.Start()

        End If
        ' The bar is reset after every poll, so its progress is only visible while rcvTest runs.
        pBarTest.Value = 0
    End Sub

    ''' <summary>
    ''' Returns True only when all four reads return data and every field has been updated;
    ''' otherwise it calls endRcvTest and returns False. It keeps oldts and rtdohm across calls, and
    ''' it closes the port itself only on the successful path.
    ''' </summary>
    Private Function rcvTest() As Boolean
        Dim temp(-1) As Integer
        Dim holding(-1) As Integer
        Dim cjc_reg(-1) As Integer
        Dim sensore(-1) As Integer

        Dim hSensore As Integer


        Try

            ' Closing first lets each poll reopen the port with the current cmbModbusCom selection
            ' and the fixed 9600 8N1 settings.
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            ' In register &H111 the low byte picks the Inpt_type entry and the high byte the
            ' category that drives the display branches below. pBarTest steps through 10, 30, 50
            ' and 60 as each block arrives.
            sensore = mRtu.Read_Holding_Registers(&H111, 1)
            pBarTest.Value = 10
            If sensore.Length = 0 Then
                endRcvTest()
                Return False
            End If

            cjc_reg = mRtu.Read_Holding_Registers(&H2F, 1)
            pBarTest.Value = 30
            If cjc_reg.Length = 0 Then
                endRcvTest()
                Return False
            End If

            holding = mRtu.Read_Holding_Registers(&H16, 6)
            pBarTest.Value = 50
            If holding.Length = 0 Then
                endRcvTest()
                Return False
            End If


            temp = mRtu.Read_Holding_Registers(&H100, 6)
            pBarTest.Value = 60
            If temp.Length = 0 Then
                endRcvTest()
                Return False
            End If

            'gestione dei testi, dell'ohm cji e delle cifre decimali
            'dopo aver letto il tipo di sensore gestisco gli ohm (per la termoresistenza),
            lblTestSensore.Text = Label7.Text + " : " + Inpt_type.Items(getCmbIndexSensore(sensore(0) Mod &H100))
            ' Bit &H400 of temp(2) is reduced to 0 or 1 to index cmbOutInv. temp(3) indexes
            ' cmbFilter directly, so a value past its items throws and the poll ends through the
            ' Catch.
            lblTestUscita.Text = Label16.Text + " : " + cmbOutInv.Items((temp(2) And 1024) \ 1024)
            lblTestFiltro.Text = Label20.Text + " : " + cmbFilter.Items(temp(3))

            lblTestNfili.Visible = False
            ' Splits the code: &H0305 gives hSensore 5 and category 3.
            hSensore = sensore(0) Mod &H100
            sensore(0) = sensore(0) \ &H100

            ' The INI ohm value and the unit list are refreshed only when the sensor type changes,
            ' so the user's unit choice survives the periodic polls. Rebuilding the list on every
            ' tick would reset SelectedIndex to 0.
            If oldts <> hSensore Then
                rtdohm = clsINI.INI_LEGGI(inifile, Inpt_type.Items(getCmbIndexSensore(hSensore)), keySensorOhm, "0")
                oldts = hSensore
                If (sensore(0) = 1 Or sensore(0) = 2) Then
                    'termocoppia
                    cmbTestTempUnit.Items.Clear()
                    ' A non-zero rtdohm from the INI leaves ohm as the only unit, and the branch
                    ' below then shows raw values without toF.
                    If rtdohm = 0 Then
                        cmbTestTempUnit.Items.Add("°C")
                        cmbTestTempUnit.Items.Add("°F")
                        cmbTestTempUnit.SelectedIndex = 0

                    Else
                        cmbTestTempUnit.Items.Add("ohm")
                        cmbTestTempUnit.SelectedIndex = 0
                    End If

                ElseIf (sensore(0) = 3) Then
                    'termoresistenza
                    cmbTestTempUnit.Items.Clear()
                    cmbTestTempUnit.Items.Add("°C")
                    cmbTestTempUnit.Items.Add("°F")
                    cmbTestTempUnit.SelectedIndex = 0

                End If
            End If

            ' Scale limits are stored in tenths, so a raw temp(0) of 1500 shows 150.0. When the
            ' second unit is selected, toF converts both the measurement and the limits.
            If (sensore(0) = 1 Or sensore(0) = 2) Then
                'termocoppia

                If cmbTestTempUnit.SelectedIndex = 0 Or rtdohm <> 0 Then
                    'ohm o °C
                    txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))
                    lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0)) / 10) + cmbTestTempUnit.SelectedItem
                    lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1)) / 10) + cmbTestTempUnit.SelectedItem
                Else
                    txtValMis.Text = String.Format("{0:0.0}", toF(getFloat(holding, 0)))
                    lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toF(toInt(temp(0)) / 10)) + cmbTestTempUnit.SelectedItem
                    lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toF(toInt(temp(1)) / 10)) + cmbTestTempUnit.SelectedItem
                End If
                lblValMis.Text = cmbTestTempUnit.SelectedItem
                txtCJC.Visible = False
                lblCJCtest.Visible = False
                lblCJCUnit.Visible = False
                cmbTestTempUnit.Visible = True
                'visualizza numero fili e, se attivo, visualizza cifre decimali
                lblTestNfili.Visible = True

                ' With bit &H100 of temp(2) set, the float that getFloat reads from temp at offset
                ' 4 selects nfili4 when it is zero and nfili2 otherwise. With the bit clear,
                ' nfili3 is shown.
                Dim test As Single
                test = getFloat(temp, 4)
                If (temp(2) And &H100) <> 0 Then
                    'cifre decimali abilitate
                    If test = 0 Then
                        lblTestNfili.Text = lblNfili.Text + " : " + My.Resources.nfili4
                    Else
                        lblTestNfili.Text = lblNfili.Text + " : " + My.Resources.nfili2
                    End If

                Else
                    'cifre decimali disabilitate
                    lblTestNfili.Text = lblNfili.Text + " : " + My.Resources.nfili3
                End If

            ElseIf (sensore(0) = 3) Then
                'termoresistenza
                If cmbTestTempUnit.SelectedIndex = 0 Then
                    txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))

                    lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0)) / 10) + cmbTestTempUnit.SelectedItem
                    lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1)) / 10) + cmbTestTempUnit.SelectedItem
                Else
                    txtValMis.Text = String.Format("{0:0.0}", toF(getFloat(holding, 0)))

                    lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toF(toInt(temp(0)) / 10)) + cmbTestTempUnit.SelectedItem
                    lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toF(toInt(temp(1)) / 10)) + cmbTestTempUnit.SelectedItem
                End If

                lblValMis.Text = cmbTestTempUnit.SelectedItem
                txtCJC.Visible = True
                lblCJCtest.Visible = True
                lblCJCUnit.Visible = True

                If cmbTestTempUnit.SelectedIndex = 0 Then
                    ' The CJC register counts in 1/256 steps, so a raw 6400 gives 25.0.
                    txtCJC.Text = String.Format("{0:0.0}", toInt(cjc_reg(0)) / 256)
                Else
                    txtCJC.Text = String.Format("{0:0.0}", toF(toInt(cjc_reg(0)) / 256))
                End If

                lblCJCUnit.Text = cmbTestTempUnit.SelectedItem
                lblTestNfili.Visible = True
                ' For this category lblTestNfili shows the CJC state from bit &H200 of temp(2)
                ' instead of a wire count.
                If (temp(2) And &H200) <> 0 Then
                    lblTestNfili.Text = My.Resources.cjcAttivo
                Else
                    lblTestNfili.Text = My.Resources.cjcNonAttivo
                End If


            ElseIf (sensore(0) = 4) Then
                'tensione
                txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))

                lblValMis.Text = "mV"
                lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0)) / 10) + lblValMis.Text
                lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1)) / 10) + lblValMis.Text
                txtCJC.Visible = False
                lblCJCtest.Visible = False
                lblCJCUnit.Visible = False
                cmbTestTempUnit.Visible = False
            ElseIf (sensore(0) = 5) Then
                'percentuale
                txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))
                lblValMis.Text = "%"
                lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0)) / 10) + lblValMis.Text
                lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1)) / 10) + lblValMis.Text
                txtCJC.Visible = False
                lblCJCtest.Visible = False
                lblCJCUnit.Visible = False
                cmbTestTempUnit.Visible = False

            ElseIf (sensore(0) = 6) Then
                'corrente micro
                txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))
                lblValMis.Text = "uA"
                ' Unlike categories 1 to 5, these limits are not divided by ten, so a raw 200
                ' shows 200.0.
                lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0) / 1)) + lblValMis.Text
                lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1) / 1)) + lblValMis.Text
                txtCJC.Visible = False
                lblCJCtest.Visible = False
                lblCJCUnit.Visible = False
                cmbTestTempUnit.Visible = False

            Else
                'millivolt
                txtValMis.Text = String.Format("{0:0.0}", getFloat(holding, 0))
                lblValMis.Text = "mV"
                lblTestInizioScala.Text = Label11.Text + " : " + String.Format("{0:0.0} ", toInt(temp(0) / 1)) + lblValMis.Text
                lblTestFondoScala.Text = Label12.Text + " : " + String.Format("{0:0.0} ", toInt(temp(1) / 1)) + lblValMis.Text
                txtCJC.Visible = False
                lblCJCtest.Visible = False
                lblCJCUnit.Visible = False
                cmbTestTempUnit.Visible = False

            End If

            ' Bit &H200 of holding(5) marks manual output. The typed percentage is mapped onto 4
            ' to 20 mA and written back: 50 % gives 12.00 mA and 12000 in register &H18. An entry
            ' that does not parse falls back to 0 %, which is 4 mA.
            If (holding(5) And &H200) <> 0 Then
                txtOutPerc.ReadOnly = False
                lblTestAutMan.Text = My.Resources.outputMAN

                Dim j As Double
                Dim v As Double
                Try
                    j = Double.Parse(txtOutPerc.Text)
                Catch ex As Exception
                    j = 0
                End Try
                txtOutPerc.Text = String.Format("{0:0.0}", j)

                txtOutPerc.Text = String.Format("{0:0.0}", j)

                v = (j / 100 * 16) + 4
                txtOutmA.Text = String.Format("{0:0.00}", v)
                Dim data(-1) As Byte
                ' This write needs the port still open, so it must stay before Serial_Close below.
                mRtu.Write_Single_Register(&H18, v * 1000)
                txtOutPerc.BackColor = Color.Violet
                Panel14.BackColor = Color.Violet
            Else
                txtOutPerc.ReadOnly = True
                Dim x As Double
                ' In automatic mode holding(2) is read in thousandths of a mA and turned back into
                ' a percentage: 12000 gives 12.00 mA and 50.0 %.
                x = toInt(holding(2)) / 1000
                txtOutmA.Text = String.Format("{0:0.00}", x)
                lblTestAutMan.Text = My.Resources.outputAUT

                Dim pp As Double
                pp = ((x - 4) / 16) * 100
                txtOutPerc.Text = String.Format("{0:0.0}", pp)
                txtOutPerc.BackColor = Color.LightSkyBlue
                Panel14.BackColor = Color.LightSkyBlue
            End If

            pBarTest.Value = 100

            ' The flag panels below use only the holding(4) value already read, so they can be set
            ' after the port is closed.
            mCom.Serial_Close()

            ' Each listed bit of holding(4) lights its own panel red. Bits 15, 14, 12 to 8 and 3
            ' have separate panels, and bits 2, 7 and 13 are not shown.
            If (holding(4) And &H8000) <> 0 Then
                pnlFlag15.BackColor = Color.Red
            Else
                pnlFlag15.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H4000) <> 0 Then
                pnlFlag14.BackColor = Color.Red
            Else
                pnlFlag14.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H1000) <> 0 Then
                pnlFlag12.BackColor = Color.Red
            Else
                pnlFlag12.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H800) <> 0 Then
                pnlFlag11.BackColor = Color.Red
            Else
                pnlFlag11.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H400) <> 0 Then
                pnlFlag10.BackColor = Color.Red
            Else
                pnlFlag10.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H200) <> 0 Then
                pnlFlag9.BackColor = Color.Red
            Else
                pnlFlag9.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H100) <> 0 Then
                pnlFlag8.BackColor = Color.Red
            Else
                pnlFlag8.BackColor = Color.DarkGray
            End If

            ' The mask &H73 merges bits 0, 1, 4, 5 and 6 into one panel, which turns red if any of
            ' them is set.
            If (holding(4) And &H73) <> 0 Then
                pnlFlagInterno.BackColor = Color.Red
            Else
                pnlFlagInterno.BackColor = Color.DarkGray
            End If

            If (holding(4) And &H8) <> 0 Then
                pnlFlag3.BackColor = Color.Red
            Else
                pnlFlag3.BackColor = Color.DarkGray
            End If
            Return True
        Catch ex As Exception
            endRcvTest()
            Return False
        End Try


    End Function
#End Region 'CONTROLLO STRUMENTO
End Class

' Reads and drives a module over a serial Modbus RTU link, and holds the wizard form's menu, help,
' update-check, scale-limit and report handlers. rcvTestK120 and btnAutMan_Click each open the
' port from cmbModbusCom and configure the shared mRtu on mCom. Each closes the port again, and on
' failure rcvTestK120 shows a message chosen by the device field. The scale routines clamp the
' start and end text boxes to limits read from the INI file, or to fixed ranges, and pass those
' limits through toF when the unit combo is at index 1. showReport picks a report builder by
' device, fills one clsReportT121 and shows it in frmReport.
Imports System.IO.Ports
Imports System.Xml
Imports System.Threading
Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once both register blocks have been read and the controls updated. Returns
    ''' False after endRcvTest when either read comes back empty or anything throws, including an
    ''' out-of-range index into a combo's Items.
    ''' </summary>
    Private Function rcvTestK120() As Boolean
        Try
            ' Any port left open by an earlier exchange is closed first, so the open below always
            ' starts from a closed port.
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            ' Port name from the combo, 9600 baud, 8 data bits, no parity, one stop bit, no
            ' handshake, 300 ms timeout.
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            ' mRtu is bound to the freshly opened port before each exchange: slave address 1,
            ' three retries, 300 timeout.
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim inBuff As Integer() = New Integer(-1) {}
            ' First block, six registers from 22. inBuff(0..1) hold the measurement read by
            ' getFloat, inBuff(2) the output current in thousandths of a mA, inBuff(4) the flag
            ' bits and inBuff(5) the manual-mode bit &H200.
            inBuff = mRtu.Read_Holding_Registers(22, 6)
            ' The progress bar moves to 50 after the first read, 60 after the second and 100 after
            ' the output step.
            pBarK120.Value = 50
            ' An empty array is how a read without reply is reported.
            If ((inBuff.Length = 0)) Then 'TIMEOUT
                endRcvTest()
                Return False
            End If

            Dim inBuff2 As Integer() = New Integer(-1) {}
            ' Second block, six registers from 37. (0) and (1) are scale start and end in tenths,
            ' and (2) holds configuration bits: &H800 picks the sensor item, &H400 the output-mode
            ' item, &H100 the wiring. (3) is the filter item index, and (4..5) is a float used for
            ' the wiring. Each masked bit divided by its own mask gives index 0 or 1.
            inBuff2 = mRtu.Read_Holding_Registers(37, 6)
            pBarK120.Value = 60
            If ((inBuff2.Length = 0)) Then 'TIMEOUT
                endRcvTest()
                Return False
            End If

            'Tipo sensore
            lblSensoreTK120.Text = Me.Label93.Text + " : " + Me.cmbSensoreK120.Items(((inBuff2(2) And &H800) \ &H800))
            '(Uscita Mode/Range)
            lblUscitaTK120.Text = Me.Label113.Text + " : " + Me.cmbUscitaModoK120.Items(((inBuff2(2) And &H400) \ &H400))
            'Uscita Filter
            lblFiltroTK120.Text = Me.Label89.Text + " : " + Me.cmbUscitaFiltroK120.Items(inBuff2(3))

            'MISURA
            If (Me.cmbUnitaMisuraTK120.SelectedIndex = 0) Then
                ' Unit index 0 shows values as read. Any other index passes them through toF.
                ' Scale registers are scaled by 1/10, so a toInt result of 1234 shows as "123.4"
                ' followed by the selected unit.
                txtMisuraTK120.Text = String.Format("{0:0.0}", getFloat(inBuff, 0))
                'Scala
                lblInizioScalaTK120.Text = Me.Label99.Text + " : " + String.Format("{0:0.0} ", toInt(inBuff2(0)) / 10.0) + Me.cmbUnitaMisuraTK120.SelectedItem
                lblFineScalaTK120.Text = Me.Label98.Text + " : " + String.Format("{0:0.0} ", toInt(inBuff2(1)) / 10.0) + Me.cmbUnitaMisuraTK120.SelectedItem
            Else
                ' Same layout as the branch above, with the measurement and both scale ends
                ' converted by toF before formatting.
                txtMisuraTK120.Text = String.Format("{0:0.0}", toF(getFloat(inBuff, 0)))
                'Scala
                lblInizioScalaTK120.Text = Me.Label99.Text + " : " + String.Format("{0:0.0} ", toF(toInt(inBuff2(0)) / 10.0)) + Me.cmbUnitaMisuraTK120.SelectedItem
                lblFineScalaTK120.Text = Me.Label98.Text + " : " + String.Format("{0:0.0} ", toF(toInt(inBuff2(1)) / 10.0)) + Me.cmbUnitaMisuraTK120.SelectedItem

            End If
            lblUnitaMisuraTK120.Text = cmbUnitaMisuraTK120.SelectedItem

            'N fili
            Dim floattmp As Single = getFloat(inBuff2, 4)
            ' Wiring: bit &H100 set with a zero float gives the 4-wire text, set with a non-zero
            ' float gives 2-wire, and clear gives 3-wire.
            If (((inBuff2(2) And 256) <> 0)) Then
                If (floattmp = 0) Then
                    lblNfiliTK120.Text = Me.Label91.Text + " : " + My.Resources.Resources.nfili4
                Else
                    lblNfiliTK120.Text = Me.Label91.Text + " : " + My.Resources.Resources.nfili2
                End If
            Else
                lblNfiliTK120.Text = Me.Label91.Text + " : " + My.Resources.Resources.nfili3
            End If


            'VEDO SE è IN MOD MAN
            If (((inBuff(5) And &H200) <> 0)) Then

                ' Manual mode: the percentage box becomes editable and its value is sent to the
                ' device as a current.
                txtUscitaPercTK120.ReadOnly = False
                'in MAN
                Me.lblAutManTK120.Text = My.Resources.Resources.outputMAN

                Dim valPerc As Double
                Try
                    ' Text that doesn't parse counts as 0%, which is 4 mA.
                    valPerc = Double.Parse(txtUscitaPercTK120.Text)
                Catch ex As Exception
                    valPerc = 0.0
                End Try

                ' The percentage is held to -5..105. The box is rewritten only when the value was
                ' clamped.
                If (valPerc < -5.0) Then
                    valPerc = -5.0
                    txtUscitaPercTK120.Text = String.Format("{0:0.0}", valPerc)
                End If
                If (valPerc > 105.0) Then
                    valPerc = 105.0
                    txtUscitaPercTK120.Text = String.Format("{0:0.0}", valPerc)
                End If

                ' 4–20 mA mapping: 50% gives 50/100*16+4 = 12 mA, -5% gives 3.2 mA and 105% gives
                ' 20.8 mA.
                Dim valmA As Double = valPerc / 100 * 16 + 4
                txtUscitamATK120.Text = String.Format("{0:0.00}", valmA)

                Dim outBuff As Byte() = New Byte(-1) {}
                ' Register 24 takes the current in thousandths, so 12 mA is written as 12000.
                mRtu.Write_Single_Register(24, valmA * 1000)

                txtUscitaPercTK120.BackColor = Color.Violet
                pnlAutManTK120.BackColor = Color.Violet

            Else
                'IN AUT
                txtUscitaPercTK120.ReadOnly = True

                ' Auto mode: the box is read-only and shows the current the device reports. A
                ' register value of 12000 gives 12.00 mA.
                Dim uscmA As Double = toInt(inBuff(2)) / 1000.0

                txtUscitamATK120.Text = String.Format("{0:0.00}", uscmA)
                Me.lblAutManTK120.Text = My.Resources.Resources.outputAUT

                ' Inverse of the manual mapping: 12 mA gives (12-4)/16*100 = 50.0%. 3 mA gives
                ' -6.25%, which is clamped to -5.0.
                Dim uscp As Double = ((uscmA - 4.0) / 16.0) * 100.0
                If (uscp < -5.0) Then
                    uscp = -5.0
                End If
                If (uscp > 105.0) Then
                    uscp = 105.0
                End If
                txtUscitaPercTK120.Text = String.Format("{0:0.0}", uscp)
                txtUscitaPercTK120.BackColor = Color.LightSkyBlue
                pnlAutManTK120.BackColor = Color.LightSkyBlue
            End If

            pBarK120.Value = 100
            ' The port is closed before the flags are painted because they come from inBuff(4),
            ' which is already read. Each bit turns its panel red when set and dark gray when
            ' clear. The mask &H3 lights the internal flag when either low bit is set.
            mCom.Serial_Close()

            'FLAGS'
            If (((inBuff(4) And &H3) <> 0)) Then 'flag interno
                pnlFlagInternoTK120.BackColor = Color.Red
            Else
                pnlFlagInternoTK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H8) <> 0)) Then 'open circuit - flag 3
                pnlFlag3TK120.BackColor = Color.Red
            Else
                pnlFlag3TK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H100) <> 0)) Then 'flag 0-4 mA range
                pnlFlag8TK120.BackColor = Color.Red
            Else
                pnlFlag8TK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H200) <> 0)) Then 'flag 20-24 mA range
                pnlFlag9TK120.BackColor = Color.Red
            Else
                pnlFlag9TK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H400) <> 0)) Then 'flag linearized value (=0 -> non linearizzato, =1 linearizzato)
                pnlFlag10TK120.BackColor = Color.Red
            Else
                pnlFlag10TK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H800) <> 0)) Then 'flag value fault
                pnlFlag11TK120.BackColor = Color.Red
            Else
                pnlFlag11TK120.BackColor = Color.DarkGray
            End If
            If (((inBuff(4) And &H1000) <> 0)) Then 'flag cold junction compensation
                pnlFlag12TK120.BackColor = Color.Red
            Else
                pnlFlag12TK120.BackColor = Color.DarkGray
            End If

            Return True
        Catch ex As Exception
            ' Any exception, such as a parse error or a combo index out of range, ends here the
            ' same way as a timeout.
            endRcvTest()

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes the port if it is open and shows the not-connected message for the device: 0, 1 and 2
    ''' each have their own message, and any other value uses the K121 one.
    ''' </summary>
    Private Sub endRcvTest()
        If (mCom.Serial_isOpen()) Then
            mCom.Serial_Close()
        End If

        If (device = 0) Then
            visualizzaMsgErrore(My.Resources.Resources.NonConnessoT121)
        ElseIf (device = 1) Then
            visualizzaMsgErrore(My.Resources.Resources.NonConnessoT120)
        ElseIf (device = 2) Then
            visualizzaMsgErrore(My.Resources.Resources.NonConnessoK120)
        Else
            visualizzaMsgErrore(My.Resources.Resources.NonConnessoK121)
        End If
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H200 of register 27, which rcvTestK120 reads back as the manual/auto bit.
    ''' Timer2 is stopped for the exchange and restarted on every exit: timeout, success and
    ''' exception.
    ''' </summary>
    Private Sub btnAutMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutMan.Click
        Try

            Timer2.Stop()

            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, Parity.None, 8, StopBits.One, 300, Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim inBuff As Integer() = New Integer(-1) {}
            ' One register is read so that the write below can keep every other bit of the word.
            inBuff = mRtu.Read_Holding_Registers(27, 1)

            If ((inBuff.Length = 0)) Then 'TIMEOUT
                endBtnAutMan()
                Timer2.Start()
                Return
            End If

            Dim newBit As Integer
            ' Not &H200 is an Integer with every other bit set, so masking with &HFFFF keeps the
            ' result to 16 bits. &H0205 becomes &H0005 here, and &H0005 becomes &H0205 in the Else
            ' branch.
            If (((inBuff(0) And &H200) <> 0)) Then
                newBit = (&HFFFF And (inBuff(0) And Not &H200))
            Else
                newBit = (inBuff(0) Or &H200)
            End If

            Dim outBuff As Byte() = New Byte(-1) {}
            ' The whole word is written back, so only bit &H200 changes.
            mRtu.Write_Single_Register(27, newBit)

            mCom.Serial_Close()

            ' CDbl throws on a non-numeric percentage. The Catch then closes the port if it is
            ' still open and restarts Timer2.
            outpVal = CDbl(txtOutPerc.Text)
            Timer2.Start()

        Catch ex As Exception
            endBtnAutMan()
            Timer2.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Unlike endRcvTest, this only closes the port and shows no message.
    ''' </summary>
    Private Sub endBtnAutMan()
        If (mCom.Serial_isOpen()) Then
            mCom.Serial_Close()
        End If
    End Sub

    ''' <summary>
    ''' The form closes only if the user confirms the FinePrg prompt. Otherwise the close is
    ''' cancelled.
    ''' </summary>
    Private Sub FormProceduraGuidata_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If visualizzaConfermaMsg(My.Resources.Resources.FinePrg) = False Then
            e.Cancel = True
        End If
    End Sub


    ''' <summary>
    ''' setStato10 receives the sensor code looked up through sensorsValue by index, together with
    ''' the scale texts as they are before toEndScala overwrites them with the new sensor's limits.
    ''' CDbl throws here if any of the three text boxes isn't numeric.
    ''' </summary>
    Private Sub Inpt_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inpt_type.SelectedIndexChanged
        setStato10(sensorsValue(Inpt_type.SelectedIndex), cmbTempUnit.SelectedIndex, CDbl(txtInizioScala.Text), CDbl(txtFondoScala.Text), CDbl(txtOffset.Text), cmbCJC.SelectedIndex, cmbNfili.SelectedIndex, True)
        toEndScala()
    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub LinguaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinguaToolStripMenuItem.Click
        cambiaLingua(True)
    End Sub

    ''' <summary>
    ''' Errors from showHelp are swallowed, so a failed help call leaves the form as it was.
    ''' </summary>
    Private Sub HelpT121ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpT121ToolStripMenuItem.Click
        Try
            showHelp()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The help file sits next to the executable. The keyword is looked up in the INI section
    ''' sezHelp plus the culture, under a key equal to the current stato number, so each wizard step
    ''' opens its own index entry. If the lookup or keyword call throws, the file opens without a
    ''' keyword.
    ''' </summary>
    Private Sub showHelp()
        Dim pathFilename As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), My.Resources.Resources.HelpFile)
        Dim keyword As String


        Try
            keyword = clsINI.INI_LEGGI(inifile, sezHelp + cult, String.Format("{0}", stato), "")
            Help.ShowHelp(Me, pathFilename, HelpNavigator.KeywordIndex, keyword)
        Catch ex As Exception
            Help.ShowHelp(Me, pathFilename)
        End Try
    End Sub
    ''' <summary>
    ''' The chosen culture is only saved to the INI file under sezGenerale/keyLang and followed by
    ''' the dialog's warning text. The running form is not relocalised here.
    ''' </summary>
    Private Sub cambiaLingua(ByVal b As Boolean)
        Dim f As frmSelezioneLinguaggio
        f = New frmSelezioneLinguaggio(cult)

        If (f.ShowDialog() = DialogResult.OK) Then

            clsINI.INI_SCRIVI(inifile, sezGenerale, keyLang, f.cult)
            visualizzaMsg(f.getAvvertimento())
        End If
    End Sub

    ''' <summary>
    ''' Opens the T120 help file next to the executable through its shell file association. Failures
    ''' are swallowed.
    ''' </summary>
    Private Sub HelpT120ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start(IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), My.Resources.Resources.HelpFileT120))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the T120 entry, for the K120 RTD help file.
    ''' </summary>
    Private Sub HelpK120RTDToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            System.Diagnostics.Process.Start(IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), My.Resources.Resources.HelpFileK120RTD))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the wizard to step 0: nuovaTab rebuilds the page, only Forward stays enabled, all
    ''' five timers stop and setStatoNonTrovato resets the state.
    ''' </summary>
    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
        stato = 0
        nuovaTab()
        btnAvanti.Enabled = True
        btnIndietro.Enabled = False
        btnHome.Enabled = False
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()
        Timer4.Stop()
        Timer5.Stop()
        setStatoNonTrovato()

    End Sub

    ''' <summary>
    ''' Characters 1, 2 and 3 become major, minor and build, and character 0 is skipped. "V123"
    ''' gives 1.2.3.0. Each part is one digit, and a string shorter than four characters throws.
    ''' </summary>
    Private Function convertVersionDratefen(ByVal s As String) As Version
        Return New Version(CInt(s.Substring(1, 1)), CInt(s.Substring(2, 1)), CInt(s.Substring(3, 1)), 0)
    End Function

    ''' <summary>
    ''' After the user confirms, the update descriptor named in the INI file is read. The text of
    ''' the last "version" element and the last "url" element are kept, and the running assembly
    ''' version is compared with the version read.
    ''' </summary>
    Private Sub checkVersione()
        Dim v As Version = Nothing
        If (visualizzaConfermaMsg(My.Resources.Resources.checkVersione)) Then
            Dim u As String = ""
            Dim reader As XmlTextReader = Nothing
            Try
                Dim file As String = clsINI.INI_LEGGI(inifile, sezGenerale, keyUpdate, "")

                reader = New XmlTextReader(file)
                ' Any DTD in the descriptor is skipped rather than processed.
                reader.DtdProcessing = DtdProcessing.Ignore
                reader.MoveToContent()

                Dim elementName As String = ""
                ' The elements are scanned only when the root element's name matches the INI
                ' keyUpdateName value. Otherwise v stays Nothing, Version.CompareTo(Nothing) is
                ' positive, and the "up to date" message is shown.
                If ((reader.NodeType = XmlNodeType.Element) And (reader.Name = clsINI.INI_LEGGI(inifile, sezGenerale, keyUpdateName, ""))) Then
                    While (reader.Read())
                        If (reader.NodeType = XmlNodeType.Element) Then
                            ' The latest start tag is remembered so that the text node after it
                            ' can be matched to "version" or "url".
                            elementName = reader.Name
                        Else
                            If (reader.NodeType = XmlNodeType.Text And reader.HasValue) Then
                                If (elementName = "version") Then
                                    v = convertVersionDratefen(reader.Value)
                                Else
                                    If (elementName = "url") Then
                                        u = reader.Value
                                    End If
                                End If
                            End If
                        End If
                    End While
                End If

                reader.Close()
                If (System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.CompareTo(v) < 0) Then
                    If (visualizzaConfermaMsg(My.Resources.Resources.nuovaVersione)) Then
                        System.Diagnostics.Process.Start(u)
                    End If
                Else
                    visualizzaMsg(My.Resources.Resources.versioneAggiornata)
                End If
            Catch ex As Exception
                ' An unreadable descriptor or a bad version string both end in the same
                ' update-error message.
                visualizzaMsgErrore(My.Resources.Resources.Aggiornamento)
            Finally
                If reader IsNot Nothing Then reader.Close()
            End Try
        End If
    End Sub

    Private Sub VerificaAggiornamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerificaAggiornamentoToolStripMenuItem.Click
        checkVersione()
    End Sub

    ''' <summary>
    ''' Clamps the scale boxes to the INI limits for the selected input type. The start is raised to
    ''' the minimum and the end lowered to the maximum. If the start is still above the end, both
    ''' reset to the limits. With limits 0..100, entering -10 and 120 gives 0.0 and 100.0, and
    ''' entering 80 and 20 gives 0.0 and 100.0.
    ''' </summary>
    Private Sub checkScala()
        Dim inisc0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_type.SelectedItem, keyScaleMin, "")))
        Dim fondoSC0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_type.SelectedItem, keyScaleMax, "")))

        If (cmbTempUnit.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScala.Text)
        Dim fondoSC As Double = CDbl(Me.txtFondoScala.Text)

        If (inisc < inisc0) Then
            inisc = inisc0
        End If

        If (fondoSC > fondoSC0) Then
            fondoSC = fondoSC0
        End If

        If (inisc > fondoSC) Then
            inisc = inisc0
            fondoSC = fondoSC0
        End If

        Me.txtInizioScala.Text = String.Format("{0:0.0}", inisc)
        Me.txtFondoScala.Text = String.Format("{0:0.0}", fondoSC)
    End Sub

    ''' <summary>
    ''' Always replaces both boxes with the limits for the selected input type. The CDbl reads still
    ''' run, so non-numeric text throws before the boxes are reset.
    ''' </summary>
    Private Sub toEndScala()
        Dim inisc0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_type.SelectedItem, keyScaleMin, "")))
        Dim fondoSC0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_type.SelectedItem, keyScaleMax, "")))

        If (cmbTempUnit.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScala.Text)
        Dim fondoSC As Double = CDbl(Me.txtFondoScala.Text)

        inisc = inisc0
        fondoSC = fondoSC0

        Me.txtInizioScala.Text = String.Format("{0:0.0}", inisc)
        Me.txtFondoScala.Text = String.Format("{0:0.0}", fondoSC)
    End Sub

    ''' <summary>
    ''' Same clamping as checkScala, using the K121 input-type, unit and scale controls.
    ''' </summary>
    Private Sub checkScalaK121()
        Dim inisc0 As Double
        Dim fondoSC0 As Double

        inisc0 = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_typeK121.SelectedItem, keyScaleMin, "")))
        fondoSC0 = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_typeK121.SelectedItem, keyScaleMax, "")))

        If (cmbTempUnitK121.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScalaK121.Text)
        Dim fondoSC As Double = CDbl(Me.txtFondoScalaK121.Text)

        If (inisc < inisc0) Then
            inisc = inisc0
        End If

        If (fondoSC > fondoSC0) Then
            fondoSC = fondoSC0
        End If

        If (inisc > fondoSC) Then
            inisc = inisc0
            fondoSC = fondoSC0
        End If

        Me.txtInizioScalaK121.Text = String.Format("{0:0.0}", inisc)
        Me.txtFondoScalaK121.Text = String.Format("{0:0.0}", fondoSC)
    End Sub


    ''' <summary>
    ''' Same reset as toEndScala, applied to the K121 controls.
    ''' </summary>
    Private Sub toEndScalaK121()
        Dim inisc0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_typeK121.SelectedItem, keyScaleMin, "")))
        Dim fondoSC0 As Double = CDbl(toStrFloat(clsINI.INI_LEGGI(inifile, Me.Inpt_typeK121.SelectedItem, keyScaleMax, "")))

        If (Me.cmbTempUnitK121.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScalaK121.Text)
        Dim fondoSC As Double = CDbl(Me.txtFondoScalaK121.Text)

        inisc = inisc0
        fondoSC = fondoSC0

        Me.txtInizioScalaK121.Text = String.Format("{0:0.0}", inisc)
        Me.txtFondoScalaK121.Text = String.Format("{0:0.0}", fondoSC)
    End Sub

    ''' <summary>
    ''' The limits are fixed rather than read from the INI file: -200..650, or -60..250 when the
    ''' sensor combo is at index 1. With index 1, entering -100 and 300 gives -60.0 and 250.0.
    ''' Entering 200 and 100 passes both bounds but has start above end, so it resets to -60.0 and
    ''' 250.0.
    ''' </summary>
    Private Sub checkScalaT120()
        Dim inisc0 As Double = -200.0
        Dim fondoSC0 As Double = 650.0

        If Me.cmbSensoreT120.SelectedIndex = 1 Then
            inisc0 = -60.0
            fondoSC0 = 250.0
        End If

        If (Me.cmbUnitaMisuraT120.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScalaT120.Text)
        Dim fondoSC As Double = CDbl(Me.txtFineScalaT120.Text)

        If (inisc < inisc0) Then
            inisc = inisc0
        End If

        If (fondoSC > fondoSC0) Then
            fondoSC = fondoSC0
        End If

        If (inisc > fondoSC) Then
            inisc = inisc0
            fondoSC = fondoSC0
        End If

        Me.txtInizioScalaT120.Text = String.Format("{0:0.0}", inisc)
        Me.txtFineScalaT120.Text = String.Format("{0:0.0}", fondoSC)
    End Sub

    ''' <summary>
    ''' Same fixed-limit clamping as checkScalaT120, applied to the K120 controls.
    ''' </summary>
    Private Sub checkScalaK120()
        Dim inisc0 As Double = -200.0
        Dim fondoSC0 As Double = 650.0

        If Me.cmbSensoreK120.SelectedIndex = 1 Then
            inisc0 = -60.0
            fondoSC0 = 250.0
        End If

        If (Me.cmbUnitaMisuraK120.SelectedIndex = 1) Then
            inisc0 = toF(inisc0)
            fondoSC0 = toF(fondoSC0)
        End If

        Dim inisc As Double = CDbl(Me.txtInizioScalaK120.Text)
        Dim fondoSC As Double = CDbl(Me.txtFineScalaK120.Text)

        If (inisc < inisc0) Then
            inisc = inisc0
        End If

        If (fondoSC > fondoSC0) Then
            fondoSC = fondoSC0
        End If

        If (inisc > fondoSC) Then
            inisc = inisc0
            fondoSC = fondoSC0
        End If

        Me.txtInizioScalaK120.Text = String.Format("{0:0.0}", inisc)
        Me.txtFineScalaK120.Text = String.Format("{0:0.0}", fondoSC)
    End Sub

    ''' <summary>
    ''' Text that CSng can't convert, including an empty box, is replaced with "0". That assignment
    ''' raises TextChanged once more, and "0" converts, so the handler stops there.
    ''' </summary>
    Private Sub txtOffset_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffset.TextChanged
        Try
            Dim numF As Single = CSng(Me.txtOffset.Text)
        Catch ex As Exception
            Me.txtOffset.Text = String.Format("{0}", 0.0)
        End Try
    End Sub

    ''' <summary>
    ''' Calls showHelp without the Try wrapper used by the menu entry.
    ''' </summary>
    Private Sub btnHelp_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        showHelp()
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
    End Sub

    Private Sub Label124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label124.Click

    End Sub

    ''' <summary>
    ''' A single clsReportT121 carries every report. Device 0 is filled by the T121 builder, 1 by
    ''' T120, 2 by K120 and any other value by K121.
    ''' </summary>
    Private Sub showReport()
        Dim ds As New clsReportT121


        If (Me.device = 0) Then
            buildReportT121(ds)
        ElseIf (Me.device = 1) Then
            buildReportT120(ds)
        ElseIf (Me.device = 2) Then
            Me.buildReportK120(ds)
        Else
            Me.buildReportK121(ds)
        End If

        Dim logoImage As Image
        ' The logo is read from the INI file's directory. Image.FromFile keeps the file locked
        ' until the Dispose after the dialog closes, or after it throws. A missing file throws out
        ' of this method before the dialog opens.
        logoImage = Image.FromFile(IO.Path.Combine(IO.Path.GetDirectoryName(inifile), "mylogo.bmp"))
        Dim f As frmReport = Nothing
        Try
            ' The form is disposed in the Finally before the logo image, so the report never holds
            ' a disposed image while it is open.
            f = New frmReport(ds, wkdir, logoImage)
            f.ShowDialog()
        Finally
            If f IsNot Nothing Then f.Dispose()
            logoImage.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Fills the report object with resource captions paired with values taken from the form's
    ''' controls. For an optional field whose control is hidden, the value is "-".
    ''' </summary>
    Private Sub buildReportT121(ByRef ds As clsReportT121)
        ' Major, minor and build are concatenated with no separators, so 1.2.3 becomes "V123".
        ' This is the same layout convertVersionDratefen reads.
        Dim ver As String = String.Format("V{0}{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        ds.dsVersione = My.Application.Info.ProductName + " " + ver

        ds.dsTitolo = My.Resources.Resources.rpTitoloT121
        ' The timestamp is the current local time formatted as hours:minutes then day/month/year.
        ds.dsData = My.Resources.Resources.rpData + Date.Now.ToString("HH:mm dd/MM/yyyy")

        'INFO
        ds.dsInfoSezione = My.Resources.Resources.rpInfoSezione
        ds.dsInfoTipoModuloTxt = My.Resources.Resources.rpInfoTipoModulo
        ds.dsInfoTipoModulo = My.Resources.Resources.rpInfoTipoModuloT121
        ds.dsInfoFWSNTxt = My.Resources.Resources.rpInfoFWSN
        ds.dsInfoFWSN = txtVersione.Text + " - " + txtNumSerie.Text
        ds.dsInfoTagTxt = My.Resources.Resources.rpInfoTag
        ds.dsInfoTag = txtTAG.Text

        'INPUT
        ds.dsInputSezione = My.Resources.Resources.rpInputSezione
        ds.dsInputSensoreTxt = My.Resources.Resources.rpInputSensore
        ds.dsInputSensore = Me.Inpt_type.SelectedItem
        ds.dsInputNfiliTxt = My.Resources.Resources.rpNfili
        ' Visibility, not the selected value, decides whether the wiring appears, so a hidden
        ' combo's stale selection never reaches the report.
        If (cmbNfili.Visible) Then
            ds.dsInputNfili = cmbNfili.SelectedItem
        Else
            ds.dsInputNfili = "-"
        End If

        ds.dsInputOffsetTxt = My.Resources.Resources.rpOffset
        If (txtOffset.Visible) Then
            ds.dsInputOffset = txtOffset.Text + " " + lblOffsetUnit.Text
        Else
            ds.dsInputOffset = "-"
        End If

        ds.dsInputInizioScalaTxt = My.Resources.Resources.rpInizioScala
        ds.dsInputInizioScala = txtInizioScala.Text + " " + lblUnitInizioScala.Text
        ds.dsInputFineScalaTxt = My.Resources.Resources.rpFineScala
        ds.dsInputFineScala = txtFondoScala.Text + " " + Me.lblUnitFondoScala.Text

        ds.dsInputCompensazioneTxt = My.Resources.Resources.rpCompensazione
        If (cmbCJC.Visible) Then
            ds.dsInputCompensazione = cmbCJC.SelectedItem
        Else
            ds.dsInputCompensazione = "-"
        End If
        ds.dsInputTestSensoreApertoTxt = My.Resources.Resources.rpTestSensoreAperto
        If (cmbTestJ3open.Visible) Then
            ds.dsInputTestSensoreAperto = cmbTestJ3open.SelectedItem
        Else
            ds.dsInputTestSensoreAperto = "-"
        End If

        'OUTPUT
        ds.dsOutputSezione = My.Resources.Resources.rpOutputSezione
        ' The output fields are copied without a visibility check. An empty combo selection is
        ' passed as Nothing.
        ds.dsOutputModeTxt = My.Resources.Resources.rpOutputMode
        ds.dsOutputMode = cmbOutInv.SelectedItem
        ds.dsOutputFuoriScalaTxt = My.Resources.Resources.rpOutputFuoriScala
        ds.dsOutputFuoriScala = cmbOutOver.SelectedItem
        ds.dsOutputErroreTxt = My.Resources.Resources.rpOutputErrore
        ds.dsOutputErrore = cmbOutFault.SelectedItem
        ds.dsOutputFiltroTxt = My.Resources.Resources.rpOutputFiltro
        ds.dsOutputFiltro = cmbFilter.SelectedItem
    End Sub

End Class

' Partial part of the guided-procedure form that fills report data objects from the device setup
' tabs and handles several of those tabs' controls. The three buildReport methods copy localized
' captions from My.Resources and current control values into a clsReportT121, so one report class
' serves all three device types. Device-selection buttons set the shared stato and device fields,
' then call nuovaTab, customDevice and setStatoOffline in that order. Unit and scale handlers keep
' the scale text boxes consistent with the chosen unit and sensor. The manual-toggle buttons pause
' the matching polling timer while they write to the device over Modbus RTU on the selected serial
' port.
Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form


#Region "REPORT K121"

    ''' <summary>
    ''' Fills every field of ds with a caption and value pair for the K121 tab. The version tag
    ''' joins Major, Minor and Build with no separator, so version 1.2.3 becomes "V123". The
    ''' timestamp uses the fixed pattern HH:mm dd/MM/yyyy, whatever the system culture.
    ''' </summary>
    Private Sub buildReportK121(ByRef ds As clsReportT121)

        Dim vers As String = String.Format("V{0}{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)


        ds.dsVersione = My.Application.Info.ProductName & " " & vers
        ds.dsTitolo = My.Resources.rpTitoloK121
        ds.dsData = My.Resources.rpData & Date.Now.ToString("HH:mm dd/MM/yyyy")

        ds.dsInfoSezione = My.Resources.rpInfoSezione
        ds.dsInfoTipoModuloTxt = My.Resources.rpInfoTipoModulo
        ds.dsInfoTipoModulo = My.Resources.rpInfoTipoModuloK121
        ds.dsInfoFWSNTxt = My.Resources.rpInfoFWSN
        ' Firmware and serial number come from the shared info text boxes, joined as "version -
        ' serial".
        ds.dsInfoFWSN = txtVersione.Text & " - " & txtNumSerie.Text
        ds.dsInfoTagTxt = My.Resources.rpInfoTag
        ds.dsInfoTag = txtTAG.Text

        ds.dsInputSezione = My.Resources.rpInputSezione
        ds.dsInputSensoreTxt = My.Resources.rpInputSensore
        ds.dsInputSensore = Inpt_typeK121.SelectedItem
        ds.dsInputNfiliTxt = My.Resources.rpNfili
        ' An input option whose control is hidden for the current sensor is reported as "-"
        ' instead of the control's stale value. The same rule applies to offset, compensation and
        ' the open-sensor test below.
        If cmbNfiliK121.Visible = True Then
            ds.dsInputNfili = cmbNfiliK121.SelectedItem
        Else
            ds.dsInputNfili = "-"
        End If
        ds.dsInputOffsetTxt = My.Resources.rpOffset
        If txtOffsetK121.Visible = True Then
            ds.dsInputOffset = txtOffsetK121.Text & " " & lblOffsetUnitK121.Text
        Else
            ds.dsInputOffset = "-"
        End If
        ds.dsInputInizioScalaTxt = My.Resources.rpInizioScala
        ds.dsInputInizioScala = txtInizioScalaK121.Text & " " & lblUnitInizioScalaK121.Text
        ds.dsInputFineScalaTxt = My.Resources.rpFineScala
        ds.dsInputFineScala = txtFondoScalaK121.Text & " " & lblUnitFondoScalaK121.Text
        ds.dsInputCompensazioneTxt = My.Resources.rpCompensazione
        If cmbCJCK121.Visible = True Then
            ds.dsInputCompensazione = cmbCJCK121.SelectedItem
        Else
            ds.dsInputCompensazione = "-"
        End If
        ds.dsInputTestSensoreApertoTxt = My.Resources.rpTestSensoreAperto
        If cmbTestJ3openK121.Visible = True Then
            ds.dsInputTestSensoreAperto = cmbTestJ3openK121.SelectedItem
        Else
            ds.dsInputTestSensoreAperto = "-"
        End If

        ds.dsOutputSezione = My.Resources.rpOutputSezione
        ds.dsOutputModeTxt = My.Resources.rpOutputMode
        ds.dsOutputMode = cmbOutInvK121.SelectedItem
        ds.dsOutputFuoriScalaTxt = My.Resources.rpOutputFuoriScala
        ds.dsOutputFuoriScala = cmbOutOverK121.SelectedItem
        ds.dsOutputErroreTxt = My.Resources.rpOutputErrore
        ds.dsOutputErrore = cmbOutFaultK121.SelectedItem
        ds.dsOutputFiltroTxt = My.Resources.rpOutputFiltro
        ds.dsOutputFiltro = cmbFilterK121.SelectedItem
    End Sub

    ''' <summary>
    ''' Same layout as the K121 report, but with the T120 controls and no visibility checks, so
    ''' every input row always carries the control's value.
    ''' </summary>
    Private Sub buildReportT120(ByRef ds As clsReportT121)

        Dim vers As String = String.Format("V{0}{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)

        ds.dsVersione = My.Application.Info.ProductName & " " & vers
        ds.dsTitolo = My.Resources.rpTitoloT120
        ds.dsData = My.Resources.rpData & Date.Now.ToString("HH:mm dd/MM/yyyy")

        ds.dsInfoSezione = My.Resources.rpInfoSezione
        ds.dsInfoTipoModuloTxt = My.Resources.rpInfoTipoModulo
        ds.dsInfoTipoModulo = My.Resources.rpInfoTipoModuloT120
        ds.dsInfoFWSNTxt = My.Resources.rpInfoFWSN
        ds.dsInfoFWSN = txtVersione.Text & " - " & txtNumSerie.Text
        ds.dsInfoTagTxt = My.Resources.rpInfoTag
        ds.dsInfoTag = txtTAG.Text

        ds.dsInputSezione = My.Resources.rpInputSezione
        ds.dsInputSensoreTxt = My.Resources.rpInputSensore
        ds.dsInputSensore = cmbSensoreT120.SelectedItem
        ds.dsInputNfiliTxt = My.Resources.rpNfili
        ds.dsInputNfili = cmbNfiliT120.SelectedItem
        ds.dsInputOffsetTxt = My.Resources.rpOffset
        ds.dsInputOffset = txtOffsetT120.Text & " " & lblOffsetT120.Text
        ds.dsInputInizioScalaTxt = My.Resources.rpInizioScala
        ds.dsInputInizioScala = txtInizioScalaT120.Text & " " & lblInizioScalaT120.Text
        ds.dsInputFineScalaTxt = My.Resources.rpFineScala
        ds.dsInputFineScala = txtFineScalaT120.Text & " " & lblFineScalaT120.Text
        ' The compensation slot of the shared report class is reused for the Hz filter, captioned
        ' with rpFiltroHz.
        ds.dsInputCompensazioneTxt = My.Resources.rpFiltroHz
        ds.dsInputCompensazione = cmbFiltroHzT120.SelectedItem

        ds.dsOutputSezione = My.Resources.rpOutputSezione
        ds.dsOutputModeTxt = My.Resources.rpOutputMode
        ds.dsOutputMode = cmbOutModeT120.SelectedItem
        ds.dsOutputFuoriScalaTxt = My.Resources.rpOutputFuoriScala
        ds.dsOutputFuoriScala = cmbOutOverT120.SelectedItem
        ds.dsOutputErroreTxt = My.Resources.rpOutputErrore
        ds.dsOutputErrore = cmbOutFaultT120.SelectedItem
        ds.dsOutputFiltroTxt = My.Resources.rpOutputFiltro
        ds.dsOutputFiltro = cmbOutFilterT120.SelectedItem
    End Sub

    ''' <summary>
    ''' Mirror of buildReportT120 using the K120 controls and the K120 title and module type.
    ''' </summary>
    Private Sub buildReportK120(ByRef ds As clsReportT121)

        Dim vers As String = String.Format("V{0}{1}{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)

        ds.dsVersione = My.Application.Info.ProductName & " " & vers
        ds.dsTitolo = My.Resources.rpTitoloK120
        ds.dsData = My.Resources.rpData & Date.Now.ToString("HH:mm dd/MM/yyyy")

        ds.dsInfoSezione = My.Resources.rpInfoSezione
        ds.dsInfoTipoModuloTxt = My.Resources.rpInfoTipoModulo
        ds.dsInfoTipoModulo = My.Resources.rpInfoTipoModuloK120
        ds.dsInfoFWSNTxt = My.Resources.rpInfoFWSN
        ds.dsInfoFWSN = txtVersione.Text & " - " & txtNumSerie.Text
        ds.dsInfoTagTxt = My.Resources.rpInfoTag
        ds.dsInfoTag = txtTAG.Text

        ds.dsInputSezione = My.Resources.rpInputSezione
        ds.dsInputSensoreTxt = My.Resources.rpInputSensore
        ds.dsInputSensore = cmbSensoreK120.SelectedItem
        ds.dsInputNfiliTxt = My.Resources.rpNfili
        ds.dsInputNfili = cmbNfiliK120.SelectedItem
        ds.dsInputOffsetTxt = My.Resources.rpOffset
        ds.dsInputOffset = txtOffsetK120.Text & " " & lblOffsetK120.Text
        ds.dsInputInizioScalaTxt = My.Resources.rpInizioScala
        ds.dsInputInizioScala = txtInizioScalaK120.Text & " " & lblInizioScalaK120.Text
        ds.dsInputFineScalaTxt = My.Resources.rpFineScala
        ds.dsInputFineScala = txtFineScalaK120.Text & " " & lblFineScalaK120.Text
        ds.dsInputCompensazioneTxt = My.Resources.rpFiltroHz
        ds.dsInputCompensazione = cmbFiltroHzK120.SelectedItem

        ds.dsOutputSezione = My.Resources.rpOutputSezione
        ds.dsOutputModeTxt = My.Resources.rpOutputMode
        ds.dsOutputMode = cmbUscitaModoK120.SelectedItem
        ds.dsOutputFuoriScalaTxt = My.Resources.rpOutputFuoriScala
        ds.dsOutputFuoriScala = cmbUscitaOverK120.SelectedItem
        ds.dsOutputErroreTxt = My.Resources.rpOutputErrore
        ds.dsOutputErrore = cmbUscitaFaultK120.SelectedItem
        ds.dsOutputFiltroTxt = My.Resources.rpOutputFiltro
        ds.dsOutputFiltro = cmbUscitaFiltroK120.SelectedItem
    End Sub


#End Region

#Region "CONTROLLI"

    Private Sub btnReport2_Click(sender As Object, e As EventArgs) Handles btnReport2.Click
        showReport()
    End Sub

    Private Sub btnReport1_Click(sender As Object, e As EventArgs) Handles btnReport1.Click
        showReport()
    End Sub

    ''' <summary>
    ''' Sets the shared navigation state to 5 and rebuilds the tabs, then records the device choice.
    ''' customDevice must run after device is set, because it reads device to pick the button
    ''' images.
    ''' </summary>
    Private Sub btnT120_Click(sender As Object, e As EventArgs) Handles btnT120.Click
        stato = 5
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        ' A device value of 1 gives the same button images as 0 in customDevice.
        device = 1
        customDevice()
        setStatoOffline()
    End Sub

    Private Sub btnK120RTD_Click(sender As Object, e As EventArgs) Handles btnK120RTD.Click
        stato = 5
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        device = 2
        customDevice()
        setStatoOffline()
    End Sub

    ''' <summary>
    ''' Picks the images for the load and send configuration buttons from the device field. Values 0
    ''' and 1 use the apri_conf_trasp1 and invia_a_testina_trasp images.
    ''' </summary>
    Private Sub customDevice()
        If device = 0 Then
            btnModCfg.Image = My.Resources.apri_conf_trasp1
            btnLoadS311A.Image = My.Resources.apri_conf_trasp1
            btnSendS311A.Image = My.Resources.invia_a_testina_trasp
            Btn_InviaCfg.Image = My.Resources.invia_a_testina_trasp
        ElseIf device = 1 Then
            btnModCfg.Image = My.Resources.apri_conf_trasp1
            btnLoadS311A.Image = My.Resources.apri_conf_trasp1
            btnSendS311A.Image = My.Resources.invia_a_testina_trasp
            Btn_InviaCfg.Image = My.Resources.invia_a_testina_trasp
        ElseIf device = 2 Then
            btnModCfg.Image = My.Resources.apri_conf_trasp_k
            btnLoadS311A.Image = My.Resources.apri_conf_trasp_k
            btnSendS311A.Image = My.Resources.invia_a_k_trasp
            Btn_InviaCfg.Image = My.Resources.invia_a_k_trasp
        Else
            btnModCfg.Image = My.Resources.apri_conf_trasp_k
            btnLoadS311A.Image = My.Resources.apri_conf_trasp_k
            btnSendS311A.Image = My.Resources.invia_a_k_trasp
            Btn_InviaCfg.Image = My.Resources.invia_a_k_trasp
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the scale limits when the T120 unit changes. The guard on lastunit stops a repeated
    ''' selection of the same index from converting the values twice. lastunit is shared with the
    ''' K120 unit handler, so a change on one tab updates the reference the other tab compares
    ''' against.
    ''' </summary>
    Private Sub cmbUnitaMisuraT120_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUnitaMisuraT120.SelectedIndexChanged
        If (cmbUnitaMisuraT120.SelectedIndex <> Me.lastunit) Then
            Me.lastunit = cmbUnitaMisuraT120.SelectedIndex

            lblInizioScalaT120.Text = cmbUnitaMisuraT120.SelectedItem
            lblFineScalaT120.Text = cmbUnitaMisuraT120.SelectedItem

            ' Index 0 passes both limits through toC, and any other index through toF. Each result
            ' is shown with one decimal. CDbl throws if either box holds non-numeric text.
            If cmbUnitaMisuraT120.SelectedIndex = 0 Then
                txtInizioScalaT120.Text = String.Format("{0:0.0}", toC(CDbl(txtInizioScalaT120.Text)))
                txtFineScalaT120.Text = String.Format("{0:0.0}", toC(CDbl(txtFineScalaT120.Text)))
            Else
                txtInizioScalaT120.Text = String.Format("{0:0.0}", toF(CDbl(txtInizioScalaT120.Text)))
                txtFineScalaT120.Text = String.Format("{0:0.0}", toF(CDbl(txtFineScalaT120.Text)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' The offset button is enabled only for the first wire-count option. Any other choice disables
    ''' it and resets the offset to "0.0".
    ''' </summary>
    Private Sub cmbNfiliT120_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNfiliT120.SelectedIndexChanged
        If (cmbNfiliT120.SelectedIndex = 0) Then
            btnOffsetT120.Enabled = True
        Else
            btnOffsetT120.Enabled = False
            txtOffsetT120.Text = String.Format("{0:0.0}", 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens the offset dialog with the selected COM port, the current offset text, its unit label
    ''' and the offline flag. The offset box changes only when the dialog returns OK, and the new
    ''' value is formatted with two decimals.
    ''' </summary>
    Private Sub btnOffsetT120_Click(sender As System.Object, e As System.EventArgs) Handles btnOffsetT120.Click
        Dim frm As New frmOffset(1, cmbModbusCom.SelectedItem, txtOffsetT120.Text, lblOffsetT120.Text, 50, 0, offline)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtOffsetT120.Text = String.Format("{0:0.00}", frm.numOffset.Value)
        End If
    End Sub

    ''' <summary>
    ''' Builds the allowed scale range for the T120 scale dialog. The default is -200 to 650,
    ''' narrowed to -60 to 250 when the second sensor option is selected.
    ''' </summary>
    Private Sub btnScalaT120_Click(sender As System.Object, e As System.EventArgs) Handles btnScalaT120.Click
        Dim frm As frmScala

        Dim ExMin As Double = -200
        Dim ExMax As Double = 650

        If cmbSensoreT120.SelectedIndex = 1 Then
            ExMin = -60
            ExMax = 250
        End If

        ' The limits are given in the first unit and go through toF when the second unit is
        ' selected, so they match the units shown in the text boxes.
        If (cmbUnitaMisuraT120.SelectedIndex = 1) Then
            ExMin = toF(ExMin)
            ExMax = toF(ExMax)
        End If

        ' On OK, the dialog's x4 and x20 values become the scale start and end, each shown with
        ' one decimal.
        frm = New frmScala(cmbUnitaMisuraT120.SelectedItem, txtInizioScalaT120.Text, txtFineScalaT120.Text, 1, ExMin, ExMax)

        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtInizioScalaT120.Text = String.Format("{0:0.0}", frm.x4)
            txtFineScalaT120.Text = String.Format("{0:0.0}", frm.x20)
        End If
    End Sub

    ''' <summary>
    ''' K120 counterpart of the T120 unit handler. It uses the same shared lastunit guard and the
    ''' same toC and toF choice by index.
    ''' </summary>
    Private Sub cmbUnitaMisuraK120_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbUnitaMisuraK120.SelectedIndexChanged
        If (cmbUnitaMisuraK120.SelectedIndex <> Me.lastunit) Then
            Me.lastunit = cmbUnitaMisuraK120.SelectedIndex

            lblInizioScalaK120.Text = cmbUnitaMisuraK120.SelectedItem
            lblFineScalaK120.Text = cmbUnitaMisuraK120.SelectedItem

            If cmbUnitaMisuraK120.SelectedIndex = 0 Then
                txtInizioScalaK120.Text = String.Format("{0:0.0}", toC(CDbl(txtInizioScalaK120.Text)))
                txtFineScalaK120.Text = String.Format("{0:0.0}", toC(CDbl(txtFineScalaK120.Text)))
            Else
                txtInizioScalaK120.Text = String.Format("{0:0.0}", toF(CDbl(txtInizioScalaK120.Text)))
                txtFineScalaK120.Text = String.Format("{0:0.0}", toF(CDbl(txtFineScalaK120.Text)))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same wire-count rule as T120: the first option enables the offset button, and any other
    ''' option disables it and resets the offset to "0.0".
    ''' </summary>
    Private Sub cmbNfiliK120_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNfiliK120.SelectedIndexChanged
        If (cmbNfiliK120.SelectedIndex = 0) Then
            btnOffsetK120.Enabled = True
        Else
            btnOffsetK120.Enabled = False
            txtOffsetK120.Text = String.Format("{0:0.0}", 0)
        End If
    End Sub

    ''' <summary>
    ''' K120 offset dialog. Its arguments and its two-decimal result format match the T120 version.
    ''' </summary>
    Private Sub btnOffsetK120_Click(sender As System.Object, e As System.EventArgs) Handles btnOffsetK120.Click
        Dim frm As New frmOffset(1, cmbModbusCom.SelectedItem, txtOffsetK120.Text, lblOffsetK120.Text, 50, 0, offline)

        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtOffsetK120.Text = String.Format("{0:0.00}", frm.numOffset.Value)
        End If
    End Sub

    ''' <summary>
    ''' K120 scale dialog, with the same -200 to 650 and -60 to 250 ranges chosen by sensor index,
    ''' converted through toF for the second unit.
    ''' </summary>
    Private Sub btnScalaK120_Click(sender As System.Object, e As System.EventArgs) Handles btnScalaK120.Click
        Dim frm As frmScala

        Dim ExMin As Double = -200
        Dim ExMax As Double = 650

        If cmbSensoreK120.SelectedIndex = 1 Then
            ExMin = -60
            ExMax = 250
        End If

        If (cmbUnitaMisuraK120.SelectedIndex = 1) Then
            ExMin = toF(ExMin)
            ExMax = toF(ExMax)
        End If

        frm = New frmScala(cmbUnitaMisuraK120.SelectedItem, txtInizioScalaK120.Text, txtFineScalaK120.Text, 1, ExMin, ExMax)

        If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtInizioScalaK120.Text = String.Format("{0:0.0}", frm.x4)
            txtFineScalaK120.Text = String.Format("{0:0.0}", frm.x20)
        End If
    End Sub

    ''' <summary>
    ''' Polling tick for the T120 tab. The timer is stopped while rcvTestT120 runs and then
    ''' restarted whatever that call returns. The progress bar is reset to 0 after each poll.
    ''' </summary>
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        Timer3.Stop()

        If (rcvTestT120()) Then
            Timer3.Start()
        Else
            Timer3.Start()
        End If

        pBarT120.Value = 0
    End Sub

    ''' <summary>
    ''' Polling tick for the K120 tab. It follows the same stop, receive, restart and progress-reset
    ''' sequence as Timer3.
    ''' </summary>
    Private Sub Timer4_Tick(sender As System.Object, e As System.EventArgs) Handles Timer4.Tick
        Timer4.Stop()

        If (rcvTestK120()) Then
            Timer4.Start()
        Else
            Timer4.Start()
        End If

        pBarK120.Value = 0
    End Sub

    ''' <summary>
    ''' Flips bit value 512 in holding register 27 of the T120 device. Timer3 is stopped first and
    ''' restarted on every exit path, including the catch, so polling resumes after the exchange.
    ''' </summary>
    Private Sub btnAutManTT120_Click(sender As Object, e As EventArgs) Handles btnAutManTT120.Click
        Dim data() As Byte
        Dim tmp As Integer

        Try
            Timer3.Stop()

            If mCom.Serial_isOpen = True Then
                mCom.Serial_Close()
            End If

            ' Any open port is closed first, then reopened at 9600 baud, 8 data bits, no parity,
            ' one stop bit, no handshake, with a 300 ms timeout.
            mCom.Serial_Open(Me.cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)

            ' Modbus slave address 1, with three retries and a 300 ms timeout per request.
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim val() As Integer = New Integer() {}
            ' An empty result means no reply was read. That case ends the operation through
            ' endBtnAutMan without writing anything.
            val = mRtu.Read_Holding_Registers(27, 1)

            If (val.Length = 0) Then
                endBtnAutMan()
                Timer3.Start()
                Exit Sub
            End If

            ' The toggle works on the raw register value. For example, 528 has the 512 bit set, so
            ' 528 And 65023 gives 16; in the other direction, 16 Or 512 gives 528. Other bits are
            ' kept as they are.
            If (val(0) And 512) <> 0 Then
                tmp = val(0) And 65023
            Else
                tmp = val(0) Or 512
            End If

            data = New Byte() {}
            mRtu.Write_Single_Register(27, tmp)

            mCom.Serial_Close()

            ' The output percentage text is stored in outpVal after the write. CDbl throws on
            ' non-numeric text, which sends control to the catch block.
            Me.outpVal = CDbl(Me.txtUscitaPercTT120.Text)

            Timer3.Start()

        Catch ex As Exception
            endBtnAutMan()
            Timer3.Start()
        End Try
    End Sub

    ''' <summary>
    ''' K120 version of the 512-bit toggle on register 27. It uses the same serial settings and
    ''' Modbus parameters, and pauses Timer4 instead of Timer3.
    ''' </summary>
    Private Sub btnAutManTK120_Click(sender As Object, e As EventArgs) Handles btnAutManTK120.Click
        Dim data() As Byte
        Dim tmp As Integer

        Try
            Timer4.Stop()

            If (mCom.Serial_isOpen = True) Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(Me.cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)

            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim val() As Integer = New Integer() {}
            val = mRtu.Read_Holding_Registers(27, 1)

            If (val.Length = 0) Then
                endBtnAutMan()
                Timer4.Start()
                Exit Sub
            End If

            ' Same mask arithmetic as the T120 handler: clear the 512 bit with And 65023 if it is
            ' set, otherwise set it with Or 512.
            If (val(0) And 512) <> 0 Then
                tmp = val(0) And 65023
            Else
                tmp = val(0) Or 512
            End If

            data = New Byte() {}
            mRtu.Write_Single_Register(27, tmp)

            mCom.Serial_Close()

            Me.outpVal = CDbl(Me.txtUscitaPercTK120.Text)

            Timer4.Start()

        Catch ex As Exception
            endBtnAutMan()
            Timer4.Start()
        End Try
    End Sub
 
#End Region

    Private Sub Label163_Click(sender As Object, e As EventArgs) Handles Label163.Click

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Returns to the configuration menu with the same state and button setup as the device
    ''' buttons, but leaves the device field and button images unchanged.
    ''' </summary>
    Private Sub btnTornaMenuCfg_Click(sender As Object, e As EventArgs) Handles btnTornaMenuCfg.Click
        stato = 5
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
    End Sub

    Private Sub TabPage20_Click(sender As Object, e As EventArgs) Handles TabPage20.Click

    End Sub

    ''' <summary>
    ''' Forces the K121 scale start and end into the range allowed for the selected sensor type.
    ''' Both limits are read from the INI file, using the sensor name as the section and keyScaleMin
    ''' and keyScaleMax as the keys.
    ''' </summary>
    Private Sub checkScalaStato19()

        Dim ScMin As Double = toStrFloat((clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyScaleMin, "")))
        Dim ScMax As Double = toStrFloat((clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyScaleMax, "")))
        ' The INI limits are taken to be in the first unit and are converted through toF when the
        ' second unit is selected.
        If (cmbTempUnitK121.SelectedIndex = 1) Then
            ScMin = toF(ScMin)
            ScMax = toF(ScMax)
        End If
        ' The text boxes are converted to Double implicitly, which throws on non-numeric text.
        Dim InScala As Double = txtInizioScalaK121.Text
        Dim FoScala As Double = txtFondoScalaK121.Text

        ' If either end is out of range, both ends are reset, not just the bad one. With limits 0
        ' and 100, a start of 10 and an end of 120 both become 0.0 and 100.0.
        If (InScala < ScMin Or InScala > ScMax Or FoScala < ScMin Or FoScala > ScMax) Then
            InScala = ScMin
            FoScala = ScMax
            txtInizioScalaK121.Text = String.Format("{0:0.0}", InScala)
            txtFondoScalaK121.Text = String.Format("{0:0.0}", FoScala)
        End If
    End Sub

End Class

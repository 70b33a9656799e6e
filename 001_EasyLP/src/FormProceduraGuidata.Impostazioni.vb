' Fills and edits the configuration pages of a multi-step setup form, using a sensor catalogue and
' serial-number tags kept in an INI file. The loadSensori methods fill the sensor combo boxes
' sorted by numeric ID and keep a matching ID array, so a sensor ID read from a device can be
' turned back into a combo index. The setStato methods copy device settings into each page's
' controls, choosing units, decimals and visible fields by the sensor type stored in the
' catalogue. The scale, correction and tag buttons open dialogs and write the confirmed values
' back into the text boxes or the INI file. The shared field lastunit guards the temperature-unit
' handler, so a unit set by code is not converted a second time.
Imports System.IO.Ports
Imports MatrixLibrary

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Not attached to any control by a Handles clause in this file. It moves the wizard to step 9,
    ''' builds that step's tab, and leaves only the back button usable.
    ''' </summary>
    Private Sub btnSendMultipleS311A_Click(sender As Object, e As EventArgs)

        stato = 9
        nuovaTab()

        btnIndietro.Enabled = True
        btnAvanti.Enabled = False


    End Sub

    Private Sub btnSendM_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the Inpt_type list from the sensor section, sorted by each key's integer ID.
    ''' Afterwards sensorsValue(i) is the ID of item i, which getCmbIndexSensore depends on.
    ''' Example: A=5, B=2, C=9 gives the items B, A, C and sensorsValue 2, 5, 9.
    ''' </summary>
    Private Function loadSensori() As Boolean

        Dim SensoriArray() As String = {}
        Dim IDsensore As Integer

        Try

            ' Cleared before the read, so on any failure below the combo is left empty and False
            ' is returned.
            Inpt_type.Items.Clear()
            ' With no key argument the read gives the key names of the section. Every name is then
            ' read again below to get its ID.
            SensoriArray = clsINI.INI_LEGGI(inifile, sezSensori)

            If SensoriArray.Length = 0 Then
                Return False
            End If

            Dim SensoriArray_ordered(SensoriArray.Length - 1) As String
            ' Sized to the key count and first filled in INI order, so that the unsorted IDs can
            ' be matched back to their names.
            ReDim sensorsValue(SensoriArray.Length - 1)

            Dim val As Integer
            Dim el As Integer
            Dim n As Integer

            Dim sens As New ArrayList
            Dim sensv As New ArrayList

            For el = 0 To SensoriArray.Length - 1
                ' The INI text becomes an Integer through implicit conversion, so a non-numeric
                ' value throws and the Catch returns False.
                IDsensore = clsINI.INI_LEGGI(inifile, sezSensori, SensoriArray(el), "")
                sensorsValue(el) = IDsensore
                sens.Add(IDsensore)
            Next

            'SORT
            sens.Sort()
    
            ' For each sorted ID, the first key with that ID is placed in the same slot. If two
            ' keys share an ID, both slots get the first key's name.
            For el = 0 To SensoriArray.Length - 1
                val = sens(el)

                For n = 0 To SensoriArray.Length - 1
                    If val = sensorsValue(n) Then
                        SensoriArray_ordered(el) = SensoriArray(n)
                        Exit For
                    End If

                Next
            Next

            ' Overwrites the INI-order IDs with the sorted ones, so that each index matches the
            ' combo item placed at that index.
            For el = 0 To sens.Count - 1
                sensorsValue(el) = sens(el)
            Next

            Inpt_type.Items.AddRange(SensoriArray_ordered)

            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Same steps as loadSensori, run on the K121 section, the Inpt_typeK121 combo and the
    ''' sensorsValueK121 array.
    ''' </summary>
    Private Function loadSensoriK121() As Boolean

        Dim SensoriArray() As String = {}
        Dim IDsensore As Integer

        Try

            Inpt_typeK121.Items.Clear()
            SensoriArray = clsINI.INI_LEGGI(inifile, sezSensoriK121)

            If SensoriArray.Length = 0 Then
                Return False
            End If

            Dim SensoriArray_ordered(SensoriArray.Length - 1) As String
            ReDim sensorsValueK121(SensoriArray.Length - 1)

            Dim val As Integer
            Dim el As Integer
            Dim n As Integer

            Dim sens As New ArrayList
            Dim sensv As New ArrayList

            For el = 0 To SensoriArray.Length - 1
                IDsensore = clsINI.INI_LEGGI(inifile, sezSensoriK121, SensoriArray(el), "")
                sensorsValueK121(el) = IDsensore
                sens.Add(IDsensore)
            Next

            'SORT
            sens.Sort()

            For el = 0 To SensoriArray.Length - 1
                val = sens(el)

                For n = 0 To SensoriArray.Length - 1
                    If val = sensorsValueK121(n) Then
                        SensoriArray_ordered(el) = SensoriArray(n)
                        Exit For
                    End If

                Next
            Next

            For el = 0 To sens.Count - 1
                sensorsValueK121(el) = sens(el)
            Next

            Inpt_typeK121.Items.AddRange(SensoriArray_ordered)

            Return True

        Catch ex As Exception
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Linear search of the sorted IDs from loadSensori. It returns the first matching index, which
    ''' is also the Inpt_type item index, or -1 when the ID is not in the catalogue.
    ''' </summary>
    Private Function getCmbIndexSensore(ts As Integer) As Integer

        For x As Integer = 0 To sensorsValue.Length - 1
            If ts = sensorsValue(x) Then
                Return x
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Same lookup over sensorsValueK121, so it is only meaningful after loadSensoriK121 has
    ''' succeeded.
    ''' </summary>
    Private Function getCmbIndexSensoreK121(ts As Integer) As Integer

        For x As Integer = 0 To sensorsValueK121.Length - 1
            If ts = sensorsValueK121(x) Then
                Return x
            End If
        Next

        Return -1

    End Function

    'CHECK MIN & MAX SCALA
    Private Sub checkScalaStato10()

        ' If either typed end of the scale lies outside the selected sensor's catalogue limits,
        ' both ends are reset to those limits. Example: limits -50..200 °C shown in °F become
        ' -58..392, and a start of -100 resets both fields.
        Dim min, max, start, final As Double

        min = toStrFloat(clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyScaleMin, ""))
        max = toStrFloat(clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyScaleMax, ""))

        ' The catalogue limits are in °C, so they are converted when °F is shown.
        If (cmbTempUnit.SelectedIndex = 1) Then
            min = toF(min)
            max = toF(max)
        End If

        ' CDbl reads the text with the current culture and throws on text that is not a number.
        start = CDbl(txtInizioScala.Text)
        final = CDbl(txtFondoScala.Text)

        If start < min Or start > max Or final < min Or final > max Then
            start = min
            final = max
            txtInizioScala.Text = String.Format("{0:0.0}", start)
            txtFondoScala.Text = String.Format("{0:0.0}", final)
        End If


    End Sub

    ''' <summary>
    ''' Shows a sensor configuration read from a device on the step-10 page. The sensor's catalogue
    ''' type chooses the units, the number of decimals and which controls are shown.
    ''' </summary>
    Private Sub setStato10(ts As Integer, unit As Integer, inizioScala As Double, fineScala As Double, _
                           offset As Single, giunto As Integer, nfili As Integer, ohmType12 As Boolean)

        Try
            Dim tipo As Integer
            Dim ohm As Integer

            ' Set before cmbTempUnit is refilled, so when the index chosen below equals lastunit
            ' the change handler exits without converting the scale values again.
            lastunit = unit

            ' When ohmType12 is True, the sensor already selected in the combo is kept, and its
            ' catalogue entry drives everything below.
            If Not ohmType12 Then
                Inpt_type.SelectedIndex = getCmbIndexSensore(ts)
            End If

            cmbCJC.SelectedIndex = 0
            cmbNfili.SelectedIndex = 0

            ' Type and ohm value are read from the INI section named by the selected item, so this
            ' throws when getCmbIndexSensore returned -1 and nothing is selected.
            tipo = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyType, "")
            ohm = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keySensorOhm, "0")

            ' Types 1 and 2 get a wire-count choice, an offset edited in ohm, and the correction
            ' button. A nonzero ohm entry leaves "ohm" as the only unit and forces its index to 0.
            If (tipo = 1 Or tipo = 2) Then

                cmbTempUnit.Items.Clear()

                If ohm <> 0 Then
                    cmbTempUnit.Items.Add("ohm")
                    unit = 0
                Else
                    cmbTempUnit.Items.Add("°C")
                    cmbTempUnit.Items.Add("°F")
                End If

                cmbTempUnit.SelectedIndex = unit

                cmbNfili.Items.Clear()
                cmbNfili.Items.Add(My.Resources.nfili2)
                cmbNfili.Items.Add(My.Resources.nfili3)
                cmbNfili.Items.Add(My.Resources.nfili4)
                cmbNfili.Visible = True
                lblNfiliWarningT121.Visible = True
                btnCorrezione.Visible = True
                btnCorrezione.Enabled = False


                btnCorrezione.Text = My.Resources.correzioneRTD

                ' Nested single-line If: nfili 0 selects the second item; otherwise a zero offset
                ' selects the third; otherwise the first item is selected and only then is the
                ' correction button enabled.
                If nfili = 0 Then cmbNfili.SelectedIndex = 1 Else If offset = 0 Then cmbNfili.SelectedIndex = 2 Else cmbNfili.SelectedIndex = 0 : btnCorrezione.Enabled = True


                lblNfili.Visible = True

                lblOffset.Visible = True
                lblOffsetUnit.Visible = True
                lblOffsetUnit.Text = "ohm"
                txtOffset.Visible = True
                txtOffset.ReadOnly = False
                txtOffset.Text = String.Format("{0:0.00}", offset)

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                If cmbTempUnit.SelectedIndex = 0 Or cmbTempUnit.SelectedIndex = 2 Then
                    txtInizioScala.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScala.Text = String.Format("{0:0.0}", fineScala)
                Else
                    txtInizioScala.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScala.Text = String.Format("{0:0.0}", fineScala)
                End If


                lblGiunto.Visible = False
                cmbCJC.Visible = False

            ElseIf tipo = 3 Then

                cmbTempUnit.Items.Clear()
                cmbTempUnit.Items.Add("°C")
                cmbTempUnit.Items.Add("°F")
                cmbTempUnit.SelectedIndex = unit

                cmbNfili.Visible = False
                lblNfiliWarningT121.Visible = False
                lblNfili.Visible = False

                lblOffset.Visible = True

                lblOffsetUnit.Visible = True
                lblOffsetUnit.Text = CStr(cmbTempUnit.SelectedItem)

                btnCorrezione.Visible = True
                btnCorrezione.Text = My.Resources.correzioneTC

                txtOffset.Visible = True
                txtOffset.ReadOnly = True
                If cmbTempUnit.SelectedIndex = 0 Then
                    txtOffset.Text = String.Format("{0:0.0}", offset)
                Else
                    txtOffset.Text = String.Format("{0:0.0}", offset)
                End If

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                If cmbTempUnit.SelectedIndex = 0 Then

                    txtInizioScala.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScala.Text = String.Format("{0:0.0}", fineScala)

                Else

                    txtInizioScala.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScala.Text = String.Format("{0:0.0}", fineScala)

                End If


                lblGiunto.Visible = True
                cmbCJC.Visible = True

                cmbCJC.SelectedIndex = giunto

            ElseIf tipo = 4 Then

                cmbTempUnit.Items.Clear()
                cmbTempUnit.Items.Add("mV")
                cmbTempUnit.SelectedIndex = 0

                cmbNfili.Visible = False
                lblNfiliWarningT121.Visible = False
                lblNfili.Visible = False

                lblOffset.Visible = False
                lblOffsetUnit.Visible = False
                btnCorrezione.Visible = False

                txtOffset.Visible = False

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                txtInizioScala.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScala.Text = String.Format("{0:0.00}", fineScala)

                lblGiunto.Visible = False
                cmbCJC.Visible = False
                ' The cold-junction index is still set while the combo is hidden, so giunto is
                ' kept on the control for these types as well.
                cmbCJC.SelectedIndex = giunto

            ElseIf tipo = 5 Then

                cmbTempUnit.Items.Clear()
                cmbTempUnit.Items.Add("%")
                cmbTempUnit.SelectedIndex = 0


                cmbNfili.Visible = False
                lblNfiliWarningT121.Visible = False
                lblNfili.Visible = False

                lblOffset.Visible = False
                lblOffsetUnit.Visible = False
                btnCorrezione.Visible = False

                txtOffset.Visible = False

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                txtInizioScala.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScala.Text = String.Format("{0:0.00}", fineScala)

                lblGiunto.Visible = False
                cmbCJC.Visible = False
                cmbCJC.SelectedIndex = giunto


            ElseIf tipo = 6 Then

                cmbTempUnit.Items.Clear()
                cmbTempUnit.Items.Add("uA")
                cmbTempUnit.SelectedIndex = 0


                cmbNfili.Visible = False
                lblNfiliWarningT121.Visible = False
                lblNfili.Visible = False

                lblOffset.Visible = False
                lblOffsetUnit.Visible = False
                btnCorrezione.Visible = False

                txtOffset.Visible = False

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                txtInizioScala.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScala.Text = String.Format("{0:0.00}", fineScala)

                lblGiunto.Visible = False
                cmbCJC.Visible = False
                cmbCJC.SelectedIndex = giunto

            Else

                cmbTempUnit.Items.Clear()
                cmbTempUnit.Items.Add("mV")
                cmbTempUnit.SelectedIndex = 0


                cmbNfili.Visible = False
                lblNfiliWarningT121.Visible = False
                lblNfili.Visible = False

                lblOffset.Visible = False
                lblOffsetUnit.Visible = False
                btnCorrezione.Visible = False

                txtOffset.Visible = False

                lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
                lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

                txtInizioScala.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScala.Text = String.Format("{0:0.00}", fineScala)

                lblGiunto.Visible = False
                cmbCJC.Visible = False
                cmbCJC.SelectedIndex = giunto


            End If

            ' The button is shown only for sensor IDs of 100 and above.
            If ts >= 100 Then
                btnLinT121.Visible = True
            Else
                btnLinT121.Visible = False
            End If

            checkScala()

            If newfw = 0 Then ComboBoxVersioneFW.SelectedIndex = 0 Else ComboBoxVersioneFW.SelectedIndex = 1


        Catch ex As Exception
            ' A setting the page cannot show, such as a sensor ID not in the catalogue, goes on to
            ' the caller, which reports the read or load as failed.
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Fills the T120 page. Here ts and unit are used directly as combo indexes, and any exception
    ''' is swallowed, so a bad value leaves the page partly filled with no error reported.
    ''' </summary>
    Private Sub setStato13(ts As Integer, unit As Integer, inizioScala As Double, fineScala As Double, offset As Single, inpfilter As Integer, nfili As Integer)

        Try

            cmbSensoreT120.SelectedIndex = ts
            cmbUnitaMisuraT120.SelectedIndex = unit

            lastunit = unit

            txtOffsetT120.Text = String.Format("{0:0.00}", offset)

            lblInizioScalaT120.Text = cmbUnitaMisuraT120.SelectedItem
            lblFineScalaT120.Text = cmbUnitaMisuraT120.SelectedItem

            txtInizioScalaT120.Text = String.Format("{0:0.0}", inizioScala)
            txtFineScalaT120.Text = String.Format("{0:0.0}", fineScala)

            ' Same wire-count rule as in setStato10: nfili 0 selects the second item, a zero
            ' offset the third, otherwise the first item, and only that last case enables
            ' btnOffsetT120.
            If nfili = 0 Then cmbNfiliT120.SelectedIndex = 1 Else If offset = 0 Then cmbNfiliT120.SelectedIndex = 2 Else cmbNfiliT120.SelectedIndex = 0 : btnOffsetT120.Enabled = True

            cmbFiltroHzT120.SelectedIndex = inpfilter

            checkScalaT120()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the K120 page in the same way as setStato13, and also splits the DIP-switch word
    ''' across the two switch controls. Exceptions are swallowed here as well.
    ''' </summary>
    Private Sub setStato16(ts As Integer, unit As Integer, inizioScala As Double, fineScala As Double, offset As Single, inpfilter As Integer, nfili As Integer, dipsw As Integer)

        Try

            cmbSensoreK120.SelectedIndex = ts
            cmbUnitaMisuraK120.SelectedIndex = unit

            lastunit = unit

            txtOffsetK120.Text = String.Format("{0:0.00}", offset)

            lblInizioScalaK120.Text = cmbUnitaMisuraK120.SelectedItem
            lblFineScalaK120.Text = cmbUnitaMisuraK120.SelectedItem

            txtInizioScalaK120.Text = String.Format("{0:0.0}", inizioScala)
            txtFineScalaK120.Text = String.Format("{0:0.0}", fineScala)

            If nfili = 0 Then cmbNfiliK120.SelectedIndex = 1 Else If offset = 0 Then cmbNfiliK120.SelectedIndex = 2 Else cmbNfiliK120.SelectedIndex = 0 : btnOffsetK120.Enabled = True

            cmbFiltroHzK120.SelectedIndex = inpfilter

            checkScalaK120()

            ' Integer division gives the high byte to dip1 and the remainder gives the low byte to
            ' dip2. Example: 773 (0x0305) gives 3 and 5.
            dip1.setDIP(dipsw \ 256)
            dip2.setDIP(dipsw Mod 256)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Converts absolute temperatures. Example: 100 °C gives 212 °F, and toC(212) gives 100.
    ''' </summary>
    Private Function toF(c As Double) As Double
        Return 32 + c * 9 / 5
    End Function

    Private Function toC(f As Double) As Double
        Return (f - 32) / 9 * 5
    End Function

    ''' <summary>
    ''' Converts temperature differences, such as offsets, so the 32 shift is left out. Example: 1.5
    ''' °C gives 2.7 °F.
    ''' </summary>
    Private Function toDF(c As Double) As Double
        Return c * 9 / 5
    End Function

    Private Function toDC(f As Double) As Double
        Return f / 9 * 5
    End Function

    Private Sub btnOutScale_Click(sender As Object, e As EventArgs) Handles btnOutScale.Click

        Dim f As frmScala

        ' The catalogue limits are read in °C and converted for types 1 to 3 when °F is selected,
        ' matching checkScalaStato10.
        Dim kei As Integer = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyType, "")
        Dim xmin As Double = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyScaleMin, "")
        Dim xmax As Double = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyScaleMax, "")

        If (kei = 1 Or kei = 2 Or kei = 3) AndAlso cmbTempUnit.SelectedIndex = 1 Then
            xmin = toF(xmin)
            xmax = toF(xmax)
        End If

        If kei = 4 Then
            f = New frmScala(cmbTempUnit.SelectedItem, CDbl(txtInizioScala.Text), CDbl(txtFondoScala.Text), 1, CSng(xmin), CSng(xmax))
        Else
            f = New frmScala(cmbTempUnit.SelectedItem, CDbl(txtInizioScala.Text), CDbl(txtFondoScala.Text), 1, CSng(xmin), CSng(xmax))
        End If
        

        ' On OK the dialog's x4 and x20 values become the start and end of the scale. Temperature
        ' types (1 to 3) show one decimal and the others two, as setStato10 formats them.
        If f.ShowDialog() = DialogResult.OK Then

            If kei = 1 Or kei = 2 Or kei = 3 Then txtInizioScala.Text = String.Format("{0:0.0}", f.x4) : txtFondoScala.Text = String.Format("{0:0.0}", f.x20) Else txtInizioScala.Text = String.Format("{0:0.00}", f.x4) : txtFondoScala.Text = String.Format("{0:0.00}", f.x20)

        End If


    End Sub

    Private Sub btnCorrezione_Click(sender As Object, e As EventArgs) Handles btnCorrezione.Click

        Dim fset As frmOffset

        ' Types 1 and 2 open the offset dialog in mode 1 with the offset-label unit; all other
        ' types use mode 2 with the temperature unit and other numeric arguments. The com-port
        ' item and the offline flag are passed on to the dialog.
        Dim kei As Integer = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyType, "")

        If kei = 1 Then
            fset = New frmOffset(1, cmbModbusCom.SelectedItem, CSng(txtOffset.Text), lblOffsetUnit.Text, 50, 0, offline)
        ElseIf kei = 2 Then
            fset = New frmOffset(1, cmbModbusCom.SelectedItem, CSng(txtOffset.Text), lblOffsetUnit.Text, 50, 0, offline)
        Else
            fset = New frmOffset(2, cmbModbusCom.SelectedItem, CSng(txtOffset.Text), cmbTempUnit.SelectedItem, 85, -40, offline)
        End If


        If fset.ShowDialog() = DialogResult.OK Then
            ' The returned offset uses the decimals setStato10 shows: two for types 1 and 2, one
            ' for the others.
            If kei = 1 Or kei = 2 Then txtOffset.Text = String.Format("{0:0.00}", fset.numOffset.Value) Else txtOffset.Text = String.Format("{0:0.0}", fset.numOffset.Value)

        End If


    End Sub

    ''' <summary>
    ''' Shows the identity data read from a device. Errors are swallowed, including a null tag or an
    ''' sn array with fewer than two elements.
    ''' </summary>
    Private Sub setStato9(fw As Integer, sn() As Integer, tag As String)

        Try

            ' Only the low byte of fw is shown as the version.
            txtVersione.Text = String.Format("{0}", fw Mod 256)


            ' The serial text is both halves as 4-digit hex, joined. Example: 0x12 and 0xABCD give
            ' "0012ABCD". This text is also the key used for tags in the INI file.
            txtNumSerie.Text = String.Format("{0}{1}", toHexString(sn(0)), toHexString(sn(1)))

            ' An empty tag from the device falls back to the tag stored for this serial in the INI
            ' file, or the noTAG resource if none is stored.
            If tag.Length = 0 Then
                txtTAG.Text = trovaTAG(txtNumSerie.Text)
            Else
                txtTAG.Text = tag
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Uppercase hex left-padded with zeros to at least 4 digits. Longer values are not cut, and a
    ''' negative value gives 8 two's-complement digits.
    ''' </summary>
    Private Function toHexString(v As Integer) As String
        Dim s As String = v.ToString("X")

        If (s.Length < 4) Then
            For x As Integer = 1 To 4 - s.Length
                s = "0" & s
            Next
        End If

        Return s
    End Function

    Private Function trovaTAG(sn As String) As String
        Return clsINI.INI_LEGGI(inifile, sezTags, sn, My.Resources.noTAG)
    End Function

    Private Sub modificaTAG(sn As String, t As String)
        clsINI.INI_SCRIVI(inifile, sezTags, sn, t)
    End Sub

    Private Sub btnEditTag_Click(sender As Object, e As EventArgs) Handles btnEditTag.Click

        Dim frm As New frmTAG(txtNumSerie.Text, txtTAG.Text)

        ' The INI file is written only on OK, so Cancel leaves both the field and the stored tag
        ' unchanged.
        If frm.ShowDialog = DialogResult.OK Then
            txtTAG.Text = frm.txtTAG.Text
            modificaTAG(txtNumSerie.Text, txtTAG.Text)
        End If

    End Sub


    ''' <summary>
    ''' Copies output settings into the step-11 controls by index. There is no Try here, so an
    ''' out-of-range value throws to the caller.
    ''' </summary>
    Private Sub setStato11_new(j3open As Integer, outmode As Integer, outscale As Integer, fault As Integer, mAfault As Integer, filter As Integer)


        cmbOutInv.SelectedIndex = outmode
        cmbOutOver.SelectedIndex = outscale
        cmbOutFault.SelectedIndex = fault

        ' A read of 65535 is shown as 21000 rather than passed to the control unchanged.
        If mAfault = 65535 Then mAfault = 21000

        mAOut_on_fail.Value = mAfault

        cmbFilter.SelectedIndex = filter

        cmbTestJ3open.SelectedIndex = j3open

    End Sub

    ''' <summary>
    ''' Direct index mapping of the T120 output settings; invalid indexes throw to the caller.
    ''' </summary>
    Private Sub setStato14(outmode As Integer, outscale As Integer, fault As Integer, filter As Integer)


        cmbOutModeT120.SelectedIndex = outmode
        cmbOutOverT120.SelectedIndex = outscale
        cmbOutFaultT120.SelectedIndex = fault
        cmbOutFilterT120.SelectedIndex = filter

    End Sub

    ''' <summary>
    ''' Direct index mapping of the K120 output settings; invalid indexes throw to the caller.
    ''' </summary>
    Private Sub setStato17(outmode As Integer, outscale As Integer, fault As Integer, filter As Integer)


        cmbUscitaModoK120.SelectedIndex = outmode
        cmbUscitaOverK120.SelectedIndex = outscale
        cmbUscitaFaultK120.SelectedIndex = fault
        cmbUscitaFiltroK120.SelectedIndex = filter

    End Sub

    ''' <summary>
    ''' Converts the shown scale, and for type 3 the offset, when the user switches between °C and
    ''' °F. Units such as mV, % or uA still update lastunit but change no values.
    ''' </summary>
    Private Sub cmbTempUnit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTempUnit.SelectedIndexChanged

        ' Exits when the index equals lastunit, so unit selections made by setStato10 that match
        ' lastunit do not convert values that were already in that unit.
        If cmbTempUnit.SelectedIndex = lastunit Then Exit Sub

        lastunit = cmbTempUnit.SelectedIndex

        Dim kei As Integer = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyType, "")

        ' Absolute values use toC and the offset uses the difference form. Example: 212 °F becomes
        ' 100.0, and an offset of 2.7 becomes 1.5. Selecting "ohm" also takes this branch.
        If cmbTempUnit.SelectedItem = "°C" Or cmbTempUnit.SelectedItem = "ohm" Then
            txtInizioScala.Text = String.Format("{0:0.0}", toC(CDbl(txtInizioScala.Text)))
            txtFondoScala.Text = String.Format("{0:0.0}", toC(CDbl(txtFondoScala.Text)))

            lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
            lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

            If kei = 3 Then
                txtOffset.Text = String.Format("{0:0.0}", toDC(CDbl(txtOffset.Text)))
                lblOffsetUnit.Text = cmbTempUnit.SelectedItem
            End If

        ElseIf cmbTempUnit.SelectedItem = "°F" Then
            txtInizioScala.Text = String.Format("{0:0.0}", toF(CDbl(txtInizioScala.Text)))
            txtFondoScala.Text = String.Format("{0:0.0}", toF(CDbl(txtFondoScala.Text)))

            lblUnitInizioScala.Text = cmbTempUnit.SelectedItem
            lblUnitFondoScala.Text = cmbTempUnit.SelectedItem

            If kei = 3 Then
                txtOffset.Text = String.Format("{0:0.0}", toDF(CDbl(txtOffset.Text)))
                lblOffsetUnit.Text = cmbTempUnit.SelectedItem
            End If

        End If

    End Sub
End Class

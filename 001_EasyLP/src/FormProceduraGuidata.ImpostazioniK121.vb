' Fills the K121 page of the form from a set of values and keeps its controls consistent with the
' chosen sensor. The sensor's type code is read from the INI file, in the section named by the
' selected Inpt_typeK121 text under keyType. That code decides which units, wire counts, offset
' and giunto controls are shown, and how scale values are formatted. setStato19_file and
' setStato19 build the input side and setStato20 the output and test options;
' Inpt_typeK121_SelectedIndexChanged runs setStato19 and then setStato20 when the sensor changes.
' lastunitK121 is shared with the unit handler, which converts the scale only when the selected
' unit index differs from it.
Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

#Region "IMPOSTAZIONI K121"
    ''' <summary>
    ''' Applies values loaded from a file. ts is the sensor code used to pick the Inpt_typeK121
    ''' entry unless ohmType12 is True, unit is an index into the unit list built below, and nfili
    ''' and offset together choose the wire-count entry. Unlike setStato19, it lets exceptions reach
    ''' the caller and shows mV scale values for unknown codes without scaling them.
    ''' </summary>
    Private Sub setStato19_file(ByVal ts As Integer, ByVal unit As Integer, ByVal inizioScala As Double, ByVal fineScala As Double, ByVal offset As Single, ByVal giunto As Integer, ByVal nfili As Integer, ByVal ohmType12 As Boolean)
        Try
            ' Set before any unit selection. The unit handler converts only when the new index
            ' differs from lastunitK121, so recording the loaded unit first keeps it from
            ' converting values that are already in that unit.
            lastunitK121 = unit
            ' Selecting a different entry raises Inpt_typeK121_SelectedIndexChanged, which runs
            ' setStato19 with the page's current texts; the rest of this method then overwrites
            ' what that pass wrote.
            If Not ohmType12 Then Inpt_typeK121.SelectedIndex = getCmbIndexSensoreK121(ts) 'imposto in base al tipo di sonda
            cmbCJCK121.SelectedIndex = 0 'imposto sempre com interno
            ' Starting from the first wire entry means a later choice of the second or third entry
            ' raises the wire-count handler, which disables the offset box.
            cmbNfiliK121.SelectedIndex = 0
            Dim sensorType, sensorOhm As Integer
            ' Both values come from the section named by the selected sensor's text. A section
            ' without keySensorOhm reads as 0, which gives the °C/°F list rather than the ohm-only
            ' one.
            sensorType = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
            sensorOhm = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keySensorOhm, "0")
            ' Types 1 and 2 share one layout with a wire count and an editable offset in ohm. Type
            ' 3 adds the giunto selector and shows a read-only offset in the temperature unit.
            ' Types 4, 5 and 6 show a single unit and no offset, and any other code falls back to
            ' mV.
            If sensorType = 1 Or sensorType = 2 Then
                cmbTempUnitK121.Items.Clear()
                If Not sensorOhm = 0 Then
                    cmbTempUnitK121.Items.Add("ohm")
                    ' Ohm is the only entry, so any loaded unit becomes index 0.
                    unit = 0
                Else
                    cmbTempUnitK121.Items.Add("°C")
                    cmbTempUnitK121.Items.Add("°F")
                End If
                ' unit must index the list just built: 0 or 1 for °C/°F, 0 for ohm. Any other
                ' value throws, and the load is reported as failed.
                cmbTempUnitK121.SelectedIndex = unit
                ' Entries are added in the order nfili2, nfili3, nfili4, so indexes 0, 1 and 2
                ' below refer to those resources.
                cmbNfiliK121.Items.Clear()
                cmbNfiliK121.Items.Add(My.Resources.nfili2)
                cmbNfiliK121.Items.Add(My.Resources.nfili3)
                cmbNfiliK121.Items.Add(My.Resources.nfili4)

                cmbNfiliK121.Visible = True
                btnCorrezioneK121.Visible = True
                btnCorrezioneK121.Enabled = False
                txtOffsetK121.Enabled = False
                txtOffsetK121.Visible = True
                btnCorrezioneK121.Text = My.Resources.correzioneRTD
                ' nfili 0 selects the second entry; otherwise a zero offset selects the third.
                ' Only a non-zero nfili with a non-zero offset selects the first, the one entry
                ' that enables the offset box and correction button. Example: nfili 1 with offset
                ' 0.25 selects entry 0 and shows 0.25 as editable.
                If nfili = 0 Then
                    cmbNfiliK121.SelectedIndex = 1
                ElseIf offset = 0 Then
                    cmbNfiliK121.SelectedIndex = 2
                Else
                    cmbNfiliK121.SelectedIndex = 0
                    btnCorrezioneK121.Enabled = True
                    txtOffsetK121.Enabled = True
                End If
                lblNfiliK121.Visible = True
                lblOffsetK121.Visible = True
                lblOffsetUnitK121.Visible = True
                lblOffsetUnitK121.Text = "ohm"
                txtOffsetK121.Visible = True
                txtOffsetK121.ReadOnly = False
                ' Written after the wire selection, because picking entry 1 or 2 makes the
                ' wire-count handler reset the box to 0.0.
                txtOffsetK121.Text = String.Format("{0:0.00}", offset)

                ' Scale texts are rewritten after the unit was selected, so any conversion the
                ' unit handler did in between is replaced by the passed values, shown with one
                ' decimal.
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If (cmbTempUnitK121.SelectedIndex = 0 Or cmbTempUnitK121.SelectedIndex = 2) Then
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                Else
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                End If
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
            ElseIf sensorType = 3 Then
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("°C")
                cmbTempUnitK121.Items.Add("°F")
                ' Same index rule as the two-entry list above: unit must be 0 or 1.
                cmbTempUnitK121.SelectedIndex = unit
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = True
                lblOffsetUnitK121.Visible = True
                lblOffsetUnitK121.Text = cmbTempUnitK121.SelectedItem
                btnCorrezioneK121.Visible = True
                txtOffsetK121.Visible = True
                btnCorrezioneK121.Text = My.Resources.correzioneTC
                txtOffsetK121.Visible = True
                ' Here the offset changes only through the correction dialog, which writes it back
                ' with one decimal.
                txtOffsetK121.ReadOnly = True
                If cmbTempUnitK121.SelectedIndex = 0 Then
                    txtOffsetK121.Text = String.Format("{0:0.0}", offset)
                Else
                    txtOffsetK121.Text = String.Format("{0:0.0}", offset)
                End If
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If cmbTempUnitK121.SelectedIndex = 0 Then
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                Else
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                End If
                lblGiuntoK121.Visible = True
                cmbCJCK121.Visible = True
                ' giunto must be a valid index of cmbCJCK121's list.
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 4 Then '--> mV
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("mV")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                ' Non-temperature types show scale values with two decimals, so 4.5 becomes 4.50.
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                ' The giunto selector is hidden for this type but still receives the passed index.
                ' The handler passes cmbCJCK121's index before setStato19 resets it, so the value
                ' survives a later switch back to type 3.
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 5 Then '--> %
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("%")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 6 Then '--> uA
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("uA")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            Else
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("mV")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            End If
            ' btnLinK121 is offered only for sensor codes of 100 and above: 105 shows it, 99 hides
            ' it.
            If ts >= 100 Then
                btnLinK121.Visible = True
            Else
                btnLinK121.Visible = False
            End If
            checkScalaK121()
        Catch ex As Exception
            ' As in setStato10: a file setting the page cannot show goes on to the loader's caller.
            Throw
        End Try
    End Sub
    'IMPOSTAZIONI PARAMETRI K121
    Private Sub setStato19(ByVal ts As Integer, ByVal unit As Integer, ByVal inizioScala As Double, ByVal fineScala As Double, ByVal offset As Single, ByVal giunto As Integer, ByVal nfili As Integer, ByVal ohmType12 As Boolean)
        ' Same layout rules as setStato19_file, called from the sensor handler with ohmType12 True
        ' so the type selection is left alone. An exception ends the update without reaching the
        ' caller, leaving the controls as set up to that point.
        Try
            lastunitK121 = unit
            If Not ohmType12 Then Inpt_typeK121.SelectedIndex = getCmbIndexSensoreK121(ts) 'imposto in base al tipo di sonda
            cmbCJCK121.SelectedIndex = 0 'imposto sempre com interno
            cmbNfiliK121.SelectedIndex = 0
            Dim sensorType, sensorOhm As Integer
            sensorType = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
            sensorOhm = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keySensorOhm, "0")
            If sensorType = 1 Or sensorType = 2 Then
                cmbTempUnitK121.Items.Clear()
                If Not sensorOhm = 0 Then
                    cmbTempUnitK121.Items.Add("ohm")
                    ' Forcing 0 can make the selection differ from lastunitK121, for example 1
                    ' from a previous °F choice. The unit handler then converts the scale texts,
                    ' but they are overwritten a few steps later with the passed values.
                    unit = 0
                Else
                    cmbTempUnitK121.Items.Add("°C")
                    cmbTempUnitK121.Items.Add("°F")
                End If
                cmbTempUnitK121.SelectedIndex = unit
                cmbNfiliK121.Items.Clear()
                cmbNfiliK121.Items.Add(My.Resources.nfili2)
                cmbNfiliK121.Items.Add(My.Resources.nfili3)
                cmbNfiliK121.Items.Add(My.Resources.nfili4)

                cmbNfiliK121.Visible = True
                btnCorrezioneK121.Visible = True
                btnCorrezioneK121.Enabled = False
                txtOffsetK121.Enabled = False
                txtOffsetK121.Visible = True
                btnCorrezioneK121.Text = My.Resources.correzioneRTD
                ' Same wire-count choice as in setStato19_file: entry 1 for nfili 0, entry 2 for a
                ' zero offset, entry 0 otherwise.
                If nfili = 0 Then
                    cmbNfiliK121.SelectedIndex = 1
                ElseIf offset = 0 Then
                    cmbNfiliK121.SelectedIndex = 2
                Else
                    cmbNfiliK121.SelectedIndex = 0
                    btnCorrezioneK121.Enabled = True
                    txtOffsetK121.Enabled = True
                End If
                lblNfiliK121.Visible = True
                lblOffsetK121.Visible = True
                lblOffsetUnitK121.Visible = True
                lblOffsetUnitK121.Text = "ohm"
                txtOffsetK121.Visible = True
                txtOffsetK121.ReadOnly = False
                ' Two decimals for ohm offsets, matching what the correction dialog writes back
                ' for types 1 and 2.
                txtOffsetK121.Text = String.Format("{0:0.00}", offset)

                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If (cmbTempUnitK121.SelectedIndex = 0 Or cmbTempUnitK121.SelectedIndex = 2) Then
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                Else
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                End If
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
            ElseIf sensorType = 3 Then
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("°C")
                cmbTempUnitK121.Items.Add("°F")
                cmbTempUnitK121.SelectedIndex = unit
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = True
                lblOffsetUnitK121.Visible = True
                lblOffsetUnitK121.Text = cmbTempUnitK121.SelectedItem
                btnCorrezioneK121.Visible = True
                txtOffsetK121.Visible = True
                btnCorrezioneK121.Text = My.Resources.correzioneTC
                txtOffsetK121.Visible = True
                txtOffsetK121.ReadOnly = True
                If cmbTempUnitK121.SelectedIndex = 0 Then
                    txtOffsetK121.Text = String.Format("{0:0.0}", offset)
                Else
                    txtOffsetK121.Text = String.Format("{0:0.0}", offset)
                End If
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If cmbTempUnitK121.SelectedIndex = 0 Then
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                Else
                    txtInizioScalaK121.Text = String.Format("{0:0.0}", inizioScala)
                    txtFondoScalaK121.Text = String.Format("{0:0.0}", fineScala)
                End If
                lblGiuntoK121.Visible = True
                cmbCJCK121.Visible = True
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 4 Then '--> mV
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("mV")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 5 Then '--> %
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("%")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            ElseIf sensorType = 6 Then '--> uA
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("uA")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto

            Else
                cmbTempUnitK121.Items.Clear()
                cmbTempUnitK121.Items.Add("mV")
                cmbTempUnitK121.SelectedIndex = 0
                cmbNfiliK121.Visible = False
                lblNfiliK121.Visible = False
                lblOffsetK121.Visible = False
                lblOffsetUnitK121.Visible = False
                btnCorrezioneK121.Visible = False
                txtOffsetK121.Visible = False
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                ' Codes outside 1 to 6 show scale values multiplied by ten: an inizioScala of 1.5
                ' appears as 15.00.
                txtInizioScalaK121.Text = String.Format("{0:0.00}", inizioScala * 10)
                txtFondoScalaK121.Text = String.Format("{0:0.00}", fineScala * 10)
                lblGiuntoK121.Visible = False
                cmbCJCK121.Visible = False
                cmbCJCK121.SelectedIndex = giunto
            End If
            ' Same threshold of 100 for btnLinK121 as in setStato19_file.
            If ts >= 100 Then
                btnLinK121.Visible = True
            Else
                btnLinK121.Visible = False
            End If
            checkScalaK121()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets the output options from their indexes, then sets the J3open test from the selected
    ''' sensor's type. Types 6 and 7 force entry 0 and lock the box, and any other type takes j3open
    ''' and unlocks it. Every index must fit its list, and an exception stops the update silently.
    ''' </summary>
    Private Sub setStato20(ByVal ts As Integer, ByVal j3open As Integer, ByVal outmode As Integer, ByVal outscale As Integer, ByVal fault As Integer, ByVal filter As Integer)
        Try
            cmbOutInvK121.SelectedIndex = outmode
            cmbOutOverK121.SelectedIndex = outscale
            cmbOutFaultK121.SelectedIndex = fault
            cmbFilterK121.SelectedIndex = filter
            Dim sensorType As Integer
            ' Reads the type of whichever sensor is selected at the time of the call, in the same
            ' INI section that setStato19 uses.
            sensorType = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
            If sensorType = 6 Or sensorType = 7 Then
                cmbTestJ3openK121.SelectedIndex = 0
                cmbTestJ3openK121.Enabled = False
            Else
                cmbTestJ3openK121.SelectedIndex = j3open
                cmbTestJ3openK121.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the first wire entry allows an offset. Choosing another disables the box and button and
    ''' resets the offset to 0.0, which is why the setStato methods write the offset text after
    ''' choosing the entry.
    ''' </summary>
    Private Sub cmbNfiliK121_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNfiliK121.SelectedIndexChanged
        If cmbNfiliK121.SelectedIndex = 0 Then
            btnCorrezioneK121.Enabled = True
            txtOffsetK121.Enabled = True
        Else
            btnCorrezioneK121.Enabled = False
            txtOffsetK121.Enabled = False
            txtOffsetK121.Text = String.Format("{0:0.0}", 0)
        End If
    End Sub

    ''' <summary>
    ''' Converts the scale when the unit changes: °C or ohm passes each scale value through toC and
    ''' °F through toF, and for type 3 the offset goes through toDC or toDF. An index equal to
    ''' lastunitK121 does nothing, and any other unit text only records the new index. Example: 0.0
    ''' to 100.0 in °C, then choosing °F (index 1, last 0), sends both values through toF and
    ''' relabels them °F.
    ''' </summary>
    Private Sub cmbTempUnitK121_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTempUnitK121.SelectedIndexChanged
        Dim sensorType As Integer
        If Not cmbTempUnitK121.SelectedIndex = lastunitK121 Then
            lastunitK121 = cmbTempUnitK121.SelectedIndex
            sensorType = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
            If cmbTempUnitK121.SelectedItem = "°C" Or cmbTempUnitK121.SelectedItem = "ohm" Then
                ' The scale texts must hold numbers, since CDbl reads them with the current
                ' culture.
                txtInizioScalaK121.Text = String.Format("{0:0.0}", toC(CDbl(txtInizioScalaK121.Text)))
                txtFondoScalaK121.Text = String.Format("{0:0.0}", toC(CDbl(txtFondoScalaK121.Text)))
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If sensorType = 3 Then
                    txtOffsetK121.Text = String.Format("{0:0.0}", toDC(CDbl(txtOffsetK121.Text)))
                    lblOffsetUnitK121.Text = cmbTempUnitK121.SelectedItem
                End If
            ElseIf cmbTempUnitK121.SelectedItem = "°F" Then
                txtInizioScalaK121.Text = String.Format("{0:0.0}", toF(CDbl(txtInizioScalaK121.Text)))
                txtFondoScalaK121.Text = String.Format("{0:0.0}", toF(CDbl(txtFondoScalaK121.Text)))
                lblUnitInizioScalaK121.Text = cmbTempUnitK121.SelectedItem
                lblUnitFondoScalaK121.Text = cmbTempUnitK121.SelectedItem
                If sensorType = 3 Then
                    txtOffsetK121.Text = String.Format("{0:0.0}", toDF(CDbl(txtOffsetK121.Text)))
                    lblOffsetUnitK121.Text = cmbTempUnitK121.SelectedItem
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces any text that does not convert to Single, including an empty box, with "0". The
    ''' replacement raises this handler again, and "0" converts, so it stops there. Example: typing
    ''' "x" leaves "0".
    ''' </summary>
    Private Sub txtOffsetK121_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtOffsetK121.TextChanged
        Try
            Dim valore As Single = CSng(txtOffsetK121.Text)
        Catch ex As Exception
            txtOffsetK121.Text = String.Format("{0}", 0.0)
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmOffset for the offset. Types 1 and 2 pass 1, the offset label's unit, 50 and 0;
    ''' every other type passes 2, the temperature unit, 85 and -40. Both also pass the cmbModbusCom
    ''' selection and the offline flag.
    ''' </summary>
    Private Sub btnCorrezioneK121_Click(sender As System.Object, e As System.EventArgs) Handles btnCorrezioneK121.Click
        Dim frmOffsetK121 As frmOffset
        Dim sensorType As Integer
        sensorType = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
        If sensorType = 1 Then
            frmOffsetK121 = New frmOffset(1, cmbModbusCom.SelectedItem, txtOffsetK121.Text, lblOffsetUnitK121.Text, 50, 0, offline)
        ElseIf sensorType = 2 Then
            frmOffsetK121 = New frmOffset(1, cmbModbusCom.SelectedItem, txtOffsetK121.Text, lblOffsetUnitK121.Text, 50, 0, offline)
        Else
            frmOffsetK121 = New frmOffset(2, cmbModbusCom.SelectedItem, txtOffsetK121.Text, cmbTempUnitK121.SelectedItem, 85, -40, offline)
        End If
        ' The offset changes only when the dialog returns OK. Its numOffset value is written with
        ' two decimals for types 1 and 2 and one otherwise, the same formats the setStato methods
        ' use.
        Dim result As DialogResult = frmOffsetK121.ShowDialog()
        If result = DialogResult.OK Then
            If sensorType = 1 Or sensorType = 2 Then
                txtOffsetK121.Text = String.Format("{0:0.00}", frmOffsetK121.numOffset.Value)
            Else
                txtOffsetK121.Text = String.Format("{0:0.0}", frmOffsetK121.numOffset.Value)
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the page for the new sensor from what the controls hold now. sensorsValueK121 gives
    ''' the code for the new index, and the unit, scale, offset, giunto and wire indexes are carried
    ''' over. True keeps setStato19 from selecting the type again and re-entering this handler. The
    ''' three texts must be numeric, since CDbl runs here outside any Try.
    ''' </summary>
    Private Sub Inpt_typeK121_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Inpt_typeK121.SelectedIndexChanged
        setStato19(sensorsValueK121(Inpt_typeK121.SelectedIndex), cmbTempUnitK121.SelectedIndex, CDbl(txtInizioScalaK121.Text), CDbl(txtFondoScalaK121.Text), CDbl(txtOffsetK121.Text), cmbCJCK121.SelectedIndex, cmbNfiliK121.SelectedIndex, True)
        ' The current output indexes are passed back unchanged, so of setStato20's settings only
        ' the J3open test can change with the new sensor's type.
        setStato20(Inpt_typeK121.SelectedIndex, cmbTestJ3openK121.SelectedIndex, cmbOutInvK121.SelectedIndex, cmbOutOverK121.SelectedIndex, cmbOutFaultK121.SelectedIndex, cmbFilterK121.SelectedIndex)
        toEndScalaK121()
    End Sub
End Class

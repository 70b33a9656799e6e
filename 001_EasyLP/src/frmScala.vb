''' <summary>
''' Lets the user map an input range (start and full scale, in the given unit) onto an output range
''' that defaults to 4–20, then works out which input values, x4 and x20, would give exactly 4 and
''' 20. The constructor clamps and loads the starting values while calcEnable is False, so the
''' ValueChanged handlers, which all call calc, do nothing until setup ends. calc keeps each range
''' ordered and within limits, and resets everything to defaults when it can't. The OK button
''' accepts only when calc succeeds. Both buttons hide the form rather than closing it, so the
''' caller can still read x4 and x20.
''' </summary>
Public Class frmScala

    Public x4 As Double
    Public x20 As Double
    Public calcEnable As Boolean

    Public Sub New(ByVal unit As String, ByVal inizioScala As Double, ByVal fineScala As Double, ByVal ncifre As Integer, ByVal scalaMin As Single, ByVal scalaMax As Single)

        Me.InitializeComponent()

        Me.lblUnitInizioScala.Text = unit
        Me.lblUnitFondoScala.Text = unit

        Me.numInizioScala.Maximum = scalaMax
        Me.numInizioScala.Minimum = scalaMin

        Me.numFondoScala.Maximum = scalaMax
        Me.numFondoScala.Minimum = scalaMin

        Me.numFondoScala.DecimalPlaces = ncifre
        Me.numInizioScala.DecimalPlaces = ncifre

        ' Values outside Minimum..Maximum would make the NumericUpDown throw when assigned below,
        ' so both ends are clamped first.
        If inizioScala < scalaMin Then
            inizioScala = scalaMin
        End If
        If inizioScala > scalaMax Then
            inizioScala = scalaMax
        End If

        If fineScala < scalaMin Then
            fineScala = scalaMin
        End If
        If fineScala > scalaMax Then
            fineScala = scalaMax
        End If


        calcEnable = False
        Me.numInizioScala.Value = inizioScala
        Me.numFondoScala.Value = fineScala
        Me.numOutMin.Value = 4
        Me.numOutMax.Value = 20
        calcEnable = True

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Function calc() As Boolean
        If calcEnable = False Then Return True

        Try
            ' A reversed or empty range is widened to the control limits instead of being
            ' rejected, which keeps the divisor below from being zero.
            If numOutMax.Value <= numOutMin.Value Then
                numOutMax.Value = numOutMax.Maximum
                numOutMin.Value = numOutMin.Minimum
            End If
            If numFondoScala.Value <= numInizioScala.Value Then
                numFondoScala.Value = numFondoScala.Maximum
                numInizioScala.Value = numInizioScala.Minimum
            End If

            ' The map is out = m·in + q through (start, outMin) and (full scale, outMax);
            ' deltaLocal holds the full-scale value itself, not a width.
            Dim minLocal As Decimal = numInizioScala.Value
            Dim deltaLocal As Decimal = numFondoScala.Value
            Dim x0 As Decimal = numOutMin.Value
            Dim m As Decimal = (numOutMax.Value - x0) / (deltaLocal - minLocal)
            Dim q As Decimal = x0 - m * minLocal

            ' Inverting the map: for input 0–100 and output 0–20, m = 0.2 and q = 0, so x4 = 20
            ' and x20 = 100.
            x4 = (4 - CDbl(q)) / CDbl(m)
            x20 = (20 - CDbl(q)) / CDbl(m)
            ' Both points must lie within the input limits, with 0.1 of slack; otherwise the
            ' ranges go back to their defaults and the check fails.
            If x4 >= numInizioScala.Minimum - 0.1 And x4 <= numInizioScala.Maximum + 0.1 And x20 >= numInizioScala.Minimum - 0.1 And x20 <= numInizioScala.Maximum + 0.1 Then
                Return True
            Else
                numOutMax.Value = 20
                numOutMin.Value = 4
                numFondoScala.Value = numFondoScala.Maximum
                numInizioScala.Value = numInizioScala.Minimum
                Return False
            End If
        Catch ex As Exception
            numOutMax.Value = 20
            numOutMin.Value = 4
            numFondoScala.Value = numFondoScala.Maximum
            numInizioScala.Value = numInizioScala.Minimum
            Return False
        End Try
    End Function

    Private Sub numInizioScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numInizioScala.ValueChanged
        calc()
    End Sub

    Private Sub numOutMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOutMin.ValueChanged
        calc()
    End Sub

    Private Sub numFondoScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numFondoScala.ValueChanged
        calc()
    End Sub

    Private Sub numOutMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOutMax.ValueChanged
        calc()
    End Sub

    Private Sub btnOutScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutScale.Click
        If calc() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Else
            ' This branch runs only after calc has already reset the fields to their defaults.
            Me.visualizzaMsgErrore(My.Resources.errScala)
        End If
    End Sub
    Public Sub visualizzaMsgErrore(ByVal s As String)
        ' The message is modal, placed from this form's position and size, and disposed once
        ' closed.
        Dim frmErrore As frmVisualizzaMessaggio = New frmVisualizzaMessaggio(frmVisualizzaMessaggio.btn_bbox.Error_, s, Me.Location, Me.Size)
        frmErrore.ShowDialog()
        frmErrore.Dispose()
    End Sub
End Class

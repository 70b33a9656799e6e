''' <summary>
''' Entry of one point of a custom curve: x and y within the scales, with the segment it belongs to.
''' </summary>
Public Class frmPuntoXY

    ''' <summary>
    ''' Filled only by the OK button; after Cancel they keep their previous values, which are 0 on a
    ''' new form.
    ''' </summary>
    Public x As Single
    Public y As Single
    Public seg As Integer

    Public Sub New(ByVal ncx As Integer, ByVal ncy As Integer, ByVal minX As Single, ByVal maxX As Single, ByVal minY As Single, ByVal maxY As Single, ByVal unitX As String, ByVal unitY As String, ByVal nSeg As Integer)

        Me.InitializeComponent()

        Me.numX.DecimalPlaces = ncx
        Me.numX.Minimum = minX
        Me.numX.Maximum = maxX
        Me.numY.DecimalPlaces = ncy
        Me.numY.Minimum = minY
        Me.numY.Maximum = maxY
        Me.lblUnitX.Text = unitX
        Me.lblUnitY.Text = unitY
        ' Math.Max keeps the maximum at 1 or more, so an nSeg of 0 or below still gives a usable
        ' range; with a single segment the choice is fixed and the spinner is disabled.
        Me.numSeg.Maximum = Math.Max(nSeg, 1)
        Me.numSeg.Enabled = nSeg > 1

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        x = numX.Value
        y = numY.Value
        seg = numSeg.Value
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Hiding ends the modal ShowDialog but keeps the form alive, so the caller can still read
        ' x, y and seg.
        Me.Hide()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

End Class

''' <summary>
''' Report of a custom sensor: the curve as drawn, the table of its points and their units.
''' </summary>
Public Class frmReportSensor

    Public Sub New(ByVal img As Image, ByVal punti As ArrayList, ByVal unitX As String, ByVal unitY As String, ByVal s As String)

        ' Chiamata richiesta da Progettazione Windows Form.
        Me.InitializeComponent()

        Me.lblData.Text = Date.Now.ToString("HH:mm dd/MM/yyyy")
        Me.picCurva.Image = img
        Me.colX.Text = unitX
        Me.colY.Text = unitY
        Me.colSeg.Text = s
        For i As Integer = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            Dim riga As New ListViewItem(p.x.ToString("f" & p.ncifrex))
            riga.SubItems.Add(p.y.ToString("f" & p.ncifrey))
            riga.SubItems.Add(p.seg.ToString())
            Me.lvPunti.Items.Add(riga)
        Next

    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class

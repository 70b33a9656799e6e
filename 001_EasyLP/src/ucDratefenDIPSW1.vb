''' <summary>
''' The picture of one 8-way DIP switch of the K120: setDIP(0-255) shows bit 0 as switch 1 up to
''' bit 7 as switch 8, each with the SWon or SWoff image; value keeps the number last shown.
''' </summary>
Public Class ucDratefenDIPSW1
    Inherits System.Windows.Forms.UserControl

    Public value As Integer
    Private imgOn As Image = My.Resources.SWon
    Private imgOff As Image = My.Resources.SWoff

    Public Sub New()
        Me.DoubleBuffered = True
        Me.Size = New Size(160, 50)
    End Sub

    Public Sub setDIP(ByVal v As Integer)
        value = v
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim w As Integer = Width \ 8
        For i As Integer = 0 To 7
            e.Graphics.DrawImage(CType(IIf((value And (1 << i)) <> 0, imgOn, imgOff), Image), i * w + 2, 0, w - 4, Height - 16)
            TextRenderer.DrawText(e.Graphics, CStr(i + 1), Font, New Rectangle(i * w, Height - 16, w, 16), ForeColor)
        Next
    End Sub
End Class

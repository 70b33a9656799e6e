''' <summary>
''' The programs' message box, centred on the form that opens it. Info and Error_ have an OK
''' button; NoYes asks a question, and ShowDialog returns OK when the user answers yes.
''' </summary>
Public Class frmVisualizzaMessaggio
    Inherits Form

    ''' <summary>
    ''' Error_ and Info build the same form here. Only NoYes changes the buttons.
    ''' </summary>
    Public Enum btn_bbox
        Error_ = 0
        Info = 1
        NoYes = 2
    End Enum

    Public WithEvents btnOK As New Button()
    Public WithEvents btnNo As New Button()
    Public lblMessaggio As New Label()

    Public Sub New(ByVal tipo As btn_bbox, ByVal testo As String, ByVal posizione As Point, ByVal dimensione As Size)
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmVisualizzaMessaggio))
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.Text = Application.ProductName
        Me.ClientSize = New Size(420, 170)
        Me.StartPosition = FormStartPosition.Manual
        ' Me.Width and Me.Height already include the borders from the ClientSize set above, so
        ' this must come after it. For a caller at (100,50) sized 900x600 and a form of 436x209,
        ' the form lands at (332,245).
        Me.Location = New Point(posizione.X + (dimensione.Width - Me.Width) \ 2, posizione.Y + (dimensione.Height - Me.Height) \ 2)
        lblMessaggio.SetBounds(12, 12, 396, 110)
        lblMessaggio.Text = testo
        btnOK.DialogResult = DialogResult.OK
        ' No and the title-bar close both give Cancel, so only Yes gives OK.
        btnNo.DialogResult = DialogResult.Cancel
        If tipo = btn_bbox.NoYes Then
            btnOK.Text = resources.GetString("Yes")
            btnNo.Text = resources.GetString("No")
            btnOK.SetBounds(228, 132, 86, 28)
            btnNo.SetBounds(322, 132, 86, 28)
            ' btnNo exists for every type but is placed on the form only here.
            Me.Controls.Add(btnNo)
            Me.CancelButton = btnNo
        Else
            btnOK.Text = resources.GetString("OK")
            btnOK.SetBounds(322, 132, 86, 28)
            ' With one button, Esc also clicks OK.
            Me.CancelButton = btnOK
        End If
        Me.Controls.Add(lblMessaggio)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
    End Sub
End Class

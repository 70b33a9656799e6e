''' <summary>
''' Language choice: the list of the program's languages, starting at the one in use. After OK,
''' cult holds the chosen culture name; the caller saves it and shows getAvvertimento.
''' </summary>
Public Class frmSelezioneLinguaggio
    Inherits Form

    Public cult As String
    Public cmbLingua As New ComboBox()
    Private ReadOnly culture As String() = {"en", "it"}

    Public Sub New(ByVal cult As String)
        Me.cult = cult
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = Application.ProductName
        Me.ClientSize = New Size(260, 90)
        cmbLingua.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLingua.Items.AddRange(New Object() {"English", "Italiano"})
        cmbLingua.SelectedIndex = Math.Max(0, Array.IndexOf(culture, cult))
        cmbLingua.SetBounds(12, 12, 236, 24)
        Dim btnOK As New Button()
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(162, 52, 86, 28)
        AddHandler btnOK.Click, Sub() Me.cult = culture(cmbLingua.SelectedIndex)
        Me.Controls.Add(cmbLingua)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
    End Sub

    Public Function getAvvertimento() As String
        Return My.Resources.avvertimentoRestart
    End Function
End Class

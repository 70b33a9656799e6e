''' <summary>
''' Language choice: the list of the program's languages, starting at the one in use. After OK,
''' cult holds the chosen culture name; the caller saves it and shows getAvvertimento. Cancel
''' leaves cult as it was.
''' </summary>
Public Class frmSelezioneLinguaggio
    Inherits Form

    Public cult As String
    Public cmbLingua As New ComboBox()
    Public WithEvents btnOK As New Button()
    Public btnAnnulla As New Button()
    Private ReadOnly culture As String() = {"en", "it"}

    Public Sub New(ByVal cult As String)
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(frmSelezioneLinguaggio))
        Me.cult = cult
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        ' The callers show it without an owner: centred on the screen.
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = Application.ProductName
        Me.ClientSize = New Size(260, 90)
        cmbLingua.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLingua.Items.AddRange(New Object() {"English", "Italiano"})
        cmbLingua.SelectedIndex = Math.Max(0, Array.IndexOf(culture, cult))
        cmbLingua.SetBounds(12, 12, 236, 24)
        resources.ApplyResources(btnOK, "btnOK")
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(68, 52, 86, 28)
        resources.ApplyResources(btnAnnulla, "btnAnnulla")
        btnAnnulla.DialogResult = DialogResult.Cancel
        btnAnnulla.SetBounds(162, 52, 86, 28)
        Me.Controls.Add(cmbLingua)
        Me.Controls.Add(btnOK)
        Me.Controls.Add(btnAnnulla)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnAnnulla
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.cult = culture(cmbLingua.SelectedIndex)
    End Sub

    Public Function getAvvertimento() As String
        Return My.Resources.avvertimentoRestart
    End Function
End Class

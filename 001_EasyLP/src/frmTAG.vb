''' <summary>
''' Edits the tag of the module with serial number sn; the caller reads txtTAG after OK.
''' </summary>
Public Class frmTAG

    Public Sub New(ByVal sn As String, ByVal tag As String)
        InitializeComponent()
        lblNumSerie.Text = sn
        txtTAG.Text = tag
    End Sub

End Class

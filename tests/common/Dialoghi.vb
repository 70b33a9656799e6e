''' <summary>
''' Test helper: answers the programs' modal message boxes (frmVisualizzaMessaggio) from a
''' WinForms timer while a test pumps the message loop, and records their texts. Answers are
''' taken from Risposte in order (OK when it is empty); Altro handles any other modal form.
''' </summary>
Public Class Dialoghi
    Implements IDisposable

    Public ReadOnly Testi As New List(Of String)
    Public ReadOnly Risposte As New Queue(Of DialogResult)
    Public Altro As Action(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 30}
    Private percorso As String

    Public Sub New()
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not f.Visible OrElse Not f.Modal Then Continue For
            If f.GetType().Name = "frmVisualizzaMessaggio" Then
                Testi.Add(String.Join(" ", f.Controls.OfType(Of Label)().Select(AddressOf Testo)))
                If Risposte.Count > 0 Then f.DialogResult = Risposte.Dequeue() Else f.DialogResult = DialogResult.OK
            ElseIf Altro IsNot Nothing Then
                Altro(f)
            End If
        Next
    End Sub

    Private Shared Function Testo(ByVal l As Label) As String
        Return l.Text
    End Function

    ''' <summary>Answers the next file dialog (Mono's own form) with the given path.</summary>
    Public Sub RispondiFile(ByVal percorso As String)
        Me.percorso = percorso
        Altro = AddressOf RispondiAlDialogo
    End Sub

    Private Sub RispondiAlDialogo(ByVal d As Form)
        Dim nome As ComboBox = Tutti(d).OfType(Of ComboBox)().FirstOrDefault(AddressOf NomeFile)
        Dim ok As Button = Tutti(d).OfType(Of Button)().FirstOrDefault(AddressOf SalvaOApri)
        If nome Is Nothing OrElse ok Is Nothing Then Return
        Altro = Nothing
        nome.Text = percorso
        ok.PerformClick()
    End Sub

    Private Shared Function NomeFile(ByVal c As ComboBox) As Boolean
        Return c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)
    End Function

    ''' <summary>The Save or Open button of a file dialog.</summary>
    Public Shared Function SalvaOApri(ByVal b As Button) As Boolean
        Return b.Text = "Save" OrElse b.Text = "Open"
    End Function

    ''' <summary>Every control inside c, depth first.</summary>
    Public Shared Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        Dim lista As New List(Of Control)
        For Each x As Control In c.Controls
            lista.Add(x)
            lista.AddRange(Tutti(x))
        Next
        Return lista
    End Function

    ''' <summary>A condition that never holds: Attendi(AddressOf Mai, ms) pumps the message loop for ms.</summary>
    Public Shared Function Mai() As Boolean
        Return False
    End Function

    ''' <summary>Pumps the message loop until cond holds or ms pass; returns cond.</summary>
    Public Shared Function Attendi(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 10000) As Boolean
        Dim limite As Date = Date.Now.AddMilliseconds(ms)
        While Not cond() AndAlso Date.Now < limite
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return cond()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

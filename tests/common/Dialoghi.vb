Imports System.Windows.Forms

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

    Public Sub New()
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            If Not f.Visible OrElse Not f.Modal Then Continue For
            If f.GetType().Name = "frmVisualizzaMessaggio" Then
                Testi.Add(String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                f.DialogResult = If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.OK)
            ElseIf Altro IsNot Nothing Then
                Altro(f)
            End If
        Next
    End Sub

    ''' <summary>Answers the next file dialog (Mono's own form) with the given path.</summary>
    Public Sub RispondiFile(ByVal percorso As String)
        Altro = Sub(d As Form)
                    Dim nome As ComboBox = Tutti(d).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox))
                    Dim ok As Button = Tutti(d).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                    If nome Is Nothing OrElse ok Is Nothing Then Return
                    Altro = Nothing
                    nome.Text = percorso
                    ok.PerformClick()
                End Sub
    End Sub

    ''' <summary>Every control inside c, depth first.</summary>
    Public Shared Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Tutti(x)))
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

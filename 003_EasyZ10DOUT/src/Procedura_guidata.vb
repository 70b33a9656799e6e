' Declares the state and controls of a Windows Forms wizard form: configuration fields, a group of
' fields prefixed ricaut that hold the values of a search, and the designer-managed controls. The
' controls include ten numbered pairs of an on/off button and a status picture box, numeric inputs
' for a threshold and a delay, a blink-type combo box and a diagnostics reset button. Every
' control field is declared WithEvents, so handlers can bind to it with Handles clauses.
Imports System.Windows
Imports System.IO.Ports
Imports System.Threading
Imports System.ComponentModel

Imports Controlli

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

    Private cult As String
    Private mode As Integer
    Private flag_test_configurazione As Boolean

    Public inifile As String

    ''' <summary>
    ''' Declared without a size, this array is Nothing until it is assigned, and ricautIndCom must
    ''' stay within its bounds whenever it is used as an index. For an array of three entries, the
    ''' valid values are 0 to 2.
    ''' </summary>
    Private ricautComs() As String
    Private ricautIndCom As Integer
    Private ricautBaud As Integer
    Private ricautParity As Integer
    Private ricautAddr As Integer

    Private fw As Integer                 'fw letto dallo strumento

    ''' <summary>
    ''' Declared without New, so this container is Nothing until it is assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTipoLampeggio As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown values are Decimal, so reads from this control and the delay control below
    ''' need conversion before integer use.
    ''' </summary>
    Friend WithEvents NumericUpDownTensioneSoglia As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownRitardoRilevazioneCortocircuito As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    ''' <summary>
    ''' The buttons are numbered with a leading zero (01 to 10), but the picture boxes are numbered
    ''' without one (1 to 10). Any lookup by name must follow each scheme as it stands.
    ''' </summary>
    Friend WithEvents Button_onoff_01 As System.Windows.Forms.Button
    Friend WithEvents Button_ResetDiagnostica As System.Windows.Forms.Button
    Friend WithEvents PictureBoxStato1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_onoff_10 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_09 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_08 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_06 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_07 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_05 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_04 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_02 As System.Windows.Forms.Button
    Friend WithEvents Button_onoff_03 As System.Windows.Forms.Button
    Friend WithEvents PictureBoxStato10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStato3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxTensione As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxTensioneBassa As System.Windows.Forms.PictureBox
    Friend WithEvents LabelTensioneBassa As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label_versione As System.Windows.Forms.Label

End Class

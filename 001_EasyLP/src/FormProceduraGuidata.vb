' Declares the state of a Windows Forms form through a set of private fields and the control
' references it works with. The private fields hold a configuration path, a clsSeriale and a
' clsModbus instance, several integer arrays and integer and flag values. These are followed by
' Friend WithEvents references to labels, buttons, combo boxes, text boxes and panels. The imports
' bring ZedGraph, MatrixLibrary, the WinForms report viewer, threading and the Controlli namespace
' into scope for the class.
Imports ZedGraph
Imports MatrixLibrary
Imports Microsoft.Reporting.WinForms
Imports System.Threading
Imports Controlli

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public, so any code holding the form can set or read it; it stays Nothing until something
    ''' assigns a path.
    ''' </summary>
    Public inifile As String
    ''' <summary>
    ''' The field initializer creates this object, so each form instance owns its own clsSeriale as
    ''' soon as the form is constructed, before any constructor body runs.
    ''' </summary>
    Private mCom As New clsSeriale
    ''' <summary>
    ''' Likewise a fresh clsModbus per form instance, created at construction and never shared
    ''' between forms.
    ''' </summary>
    Private mRtu As New clsModbus
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is ReDim'd or assigned; indexing
    ''' it before then throws a NullReferenceException.
    ''' </summary>
    Private tabs() As TabPage
    ''' <summary>
    ''' Same rule as tabs: no storage exists until the array is sized or assigned.
    ''' </summary>
    Private ricautComs() As String
    ''' <summary>
    ''' Starts as False until code sets it.
    ''' </summary>
    Private offline As Boolean    'variabile che specifica se si ha lo strumento connesso o meno
    Private outpVal As Double       'valore di uscita percentuale dello strumento
    Private cult As String
    ''' <summary>
    ''' Nothing until sized; this array and sensorsValueK121 are separate, so filling one leaves the
    ''' other unchanged.
    ''' </summary>
    Private sensorsValue() As Integer
    Private sensorsValueK121() As Integer
    ''' <summary>
    ''' This and the following Integer fields start at 0 until assigned, so code reading them before
    ''' any assignment sees 0 rather than a missing value.
    ''' </summary>
    Private fw As Integer
    Private newfw As Integer
    Private fw_old_connect As Integer
    Private oldts As Integer
    Private rtdohm As Integer
    ''' <summary>
    ''' Unbounded like the other arrays here, so it must be sized before elements are read or
    ''' written.
    ''' </summary>
    Private snc() As Integer
    Private lastunit As Integer
    Private lastunitK121 As Integer
    Private device As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this control's events; assigning a
    ''' different control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents btnOffsetT120 As System.Windows.Forms.Button
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents cmbNfiliT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents cmbUnitaMisuraT120 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSensoreT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access makes these combo boxes reachable from any code in the same assembly, not just
    ''' from this form.
    ''' </summary>
    Friend WithEvents cmbOutFilterT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents cmbOutFaultT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents cmbOutOverT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents cmbOutModeT120 As System.Windows.Forms.ComboBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like every WithEvents field here, each panel reference is Nothing until a control is
    ''' assigned, so reading it earlier throws.
    ''' </summary>
    Friend WithEvents pnlFlag8T120 As System.Windows.Forms.Panel
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents pnlFlag3T120 As System.Windows.Forms.Panel
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents pnlFlagInternoT120 As System.Windows.Forms.Panel
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents pnlFlag10T120 As System.Windows.Forms.Panel
    Friend WithEvents Label137 As System.Windows.Forms.Label

End Class

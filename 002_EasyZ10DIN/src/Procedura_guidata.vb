Imports Controlli.MessageBox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Procedura_guidata
    Inherits System.Windows.Forms.Form

#Region "*** v 1.0.8.0 ***"
#End Region

#Region "Dichiarazione variabili"
 Private cult As String
 ''' <summary>
 ''' This field is Public, so any code holding a reference to the form can replace the path at any
 ''' time. It is Nothing until set.
 ''' </summary>
 Public inifile As String 'file di configurazione

 Private ricautComs As String() 'array delle porte seriali da esaminare durante la configurazione automatica
 ''' <summary>
 ''' This indexes ricautComs, so it must stay below ricautComs.Length or the read throws
 ''' IndexOutOfRangeException. ricautComs is Nothing until an array is assigned, and reading an
 ''' element before that throws NullReferenceException.
 ''' </summary>
 Private ricautIndCom As Integer 'Puntatore dell'array delle porte seriali da esaminare durante la configurazione automatica
 ''' <summary>
 ''' ricautBaud, ricautParity and ricautAddr start at 0 because Integer fields default to zero.
 ''' Fields keep their values between calls, so they hold whatever a previous run left unless they
 ''' are reset.
 ''' </summary>
 Private ricautBaud As Integer 'indice del baudrate selezionato durante la configurazione automatica
 Private ricautParity As Integer 'indice della parità selezionata durante la configurazione automatica
 Private ricautAddr As Integer 'indice degli indirizzi modbus durante la configurazione automatica
#End Region

#Region "Sezione MODBUS"
#End Region


#Region "Variabili aggiuntive EDMeter"
 Private fw As Integer
#End Region

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

End Class

' Reads and writes per-device configuration INI files, and sends a configuration to the connected
' instrument over Modbus RTU on a serial port. There is one load, one save and one send routine
' for each device variant: default, K121, T120 and K120. Load routines read every key from the
' general section and then hand the values to setStato routines; save routines write the current
' control selections back under the same keys. Each send routine reopens the port selected in
' cmbModbusCom, binds the shared mRtu client to mCom, fills a register block from a getDatiXmodbus
' variant, and writes registers in a fixed order ending with register 27; the default and K121
' sends also stream a hex data file and call downloadTAG before that final write. Once the data
' block is built, failures close the port and report through endSendModbusErr or
' endSendModbusErrFile, which pick the text from the shared device field.
Option Explicit On
Imports ezSockLIb
Imports System.IO.Ports
Imports System.IO
Imports ZedGraph

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a default-device configuration file f and applies it through setStato10,
    ''' setStato11_new and setStato9, in that order. Only the firmware-version read sits inside a
    ''' Try; an exception from any other read or conversion propagates to the caller.
    ''' </summary>
    Private Sub loadCfgDaFile(ByVal f As String)
        Dim s As Integer
        Dim u As Integer

        s = INI_LEGGI(f, sezGenerale, keySensor, "")
        u = INI_LEGGI(f, sezGenerale, keyUnitSensor, "")
        Dim des As Integer = INI_LEGGI(f, sezGenerale, keyNfili, "")
        Dim offset As Single = INI_LEGGI(f, sezGenerale, keyOffset, "")
        Dim inizioscala As Single = INI_LEGGI(f, sezGenerale, keyInizioScala, "")
        Dim fondoscala As Single = INI_LEGGI(f, sezGenerale, keyFondoScala, "")
        Dim cjc As Integer = INI_LEGGI(f, sezGenerale, keyCJC, "")
        Dim outinv As Integer = INI_LEGGI(f, sezGenerale, keyOutInv, "")
        Dim outover As Integer = INI_LEGGI(f, sezGenerale, keyOutOver, "")
        Dim outFault As Integer = INI_LEGGI(f, sezGenerale, keyOutFault, "")
        Dim mA_on_fault As Integer
        ' The firmware index from the file decides whether mA_on_fault comes from the file. Index
        ' 0, or any failure setting the combo (for example a stored index the combo has no item
        ' for), leaves newfw at 0 and the fault current at 3400.
        Try

            ComboBoxVersioneFW.SelectedIndex = INI_LEGGI(f, sezGenerale, keyNewFw, "")
            If (ComboBoxVersioneFW.SelectedIndex = 0) Then
                newfw = 0
            Else
                newfw = 1

            End If
        Catch ex As Exception
            mA_on_fault = 3400
            newfw = 0
        End Try
        ' Only newfw = 1 reads keymAOut_on_fail, so a file saved with firmware index 0 loads with
        ' 3400 whatever value it holds for that key.
        If newfw = 1 Then
            mA_on_fault = INI_LEGGI(f, sezGenerale, keymAOut_on_fail, "")
        Else
            mA_on_fault = 3400
        End If

        Dim mFilter As Integer = INI_LEGGI(f, sezGenerale, keyFilter, "")

        Dim mJ3open As Integer = INI_LEGGI(f, sezGenerale, keyJ3open, "")
        ' The setStato calls come after all the reads, so nothing is applied when an earlier read
        ' throws.
        setStato10(s, u, inizioscala, fondoscala, offset, cjc, des, False)

        setStato11_new(mJ3open, outinv, outover, outFault, mA_on_fault, mFilter)
        setStato9(0, New Integer() {0, 0}, "")

    End Sub


    ''' <summary>
    ''' Loads a K121 configuration. Unlike loadCfgDaFile, it reads neither the firmware-version key
    ''' nor keymAOut_on_fail, although saveCfgFileK121 writes both.
    ''' </summary>
    Private Sub loadCfgDaFileK121(ByVal f As String)


        Dim s As Integer
        Dim u As Integer

        s = INI_LEGGI(f, sezGenerale, keySensor, "")
        u = INI_LEGGI(f, sezGenerale, keyUnitSensor, "")
        Dim des As Integer = INI_LEGGI(f, sezGenerale, keyNfili, "")
        Dim offset As Single = INI_LEGGI(f, sezGenerale, keyOffset, "")
        Dim inizioscala As Single = INI_LEGGI(f, sezGenerale, keyInizioScala, "")
        Dim fondoscala As Single = INI_LEGGI(f, sezGenerale, keyFondoScala, "")
        Dim cjc As Integer = INI_LEGGI(f, sezGenerale, keyCJC, "")
        Dim outinv As Integer = INI_LEGGI(f, sezGenerale, keyOutInv, "")
        Dim outover As Integer = INI_LEGGI(f, sezGenerale, keyOutOver, "")
        Dim outFault As Integer = INI_LEGGI(f, sezGenerale, keyOutFault, "")
        Dim mFilter As Integer = INI_LEGGI(f, sezGenerale, keyFilter, "")
        Dim mJ3open As Integer = INI_LEGGI(f, sezGenerale, keyJ3open, "")


        ' leggere necessario prima il sensore


        setStato19_file(s, u, inizioscala, fondoscala, offset, cjc, des, False)
        ' setStato20 takes the sensor index from Inpt_typeK121 at the moment of the call, not the
        ' s value read from the file, so it stays after setStato19_file; moved earlier, it would
        ' see the combo before setStato19_file has run.
        setStato20(Inpt_typeK121.SelectedIndex, mJ3open, outinv, outover, outFault, mFilter)
        setStato9(0, New Integer() {0, 0}, "")

    End Sub
    ''' <summary>
    ''' Loads a T120 configuration. It reads keyInputFilter where the default and K121 loaders read
    ''' keyCJC, and it has no J3-open value; the values go to setStato13 and setStato14.
    ''' </summary>
    Private Sub loadCfgDaFileT120(ByVal f As String)
        Dim s As Integer
        Dim u As Integer

        s = INI_LEGGI(f, sezGenerale, keySensor, "")
        u = INI_LEGGI(f, sezGenerale, keyUnitSensor, "")
        Dim nfili As Integer = INI_LEGGI(f, sezGenerale, keyNfili, "")
        Dim offset As Single = INI_LEGGI(f, sezGenerale, keyOffset, "")
        Dim inizioscala As Single = INI_LEGGI(f, sezGenerale, keyInizioScala, "")
        Dim fondoscala As Single = INI_LEGGI(f, sezGenerale, keyFondoScala, "")
        Dim filtroHz As Integer = INI_LEGGI(f, sezGenerale, keyInputFilter, "")
        Dim outinv As Integer = INI_LEGGI(f, sezGenerale, keyOutInv, "")
        Dim outover As Integer = INI_LEGGI(f, sezGenerale, keyOutOver, "")
        Dim outFault As Integer = INI_LEGGI(f, sezGenerale, keyOutFault, "")
        Dim mFilter As Integer = INI_LEGGI(f, sezGenerale, keyFilter, "")

        setStato13(s, u, inizioscala, fondoscala, offset, filtroHz, nfili)
        setStato14(outinv, outover, outFault, mFilter)
        setStato9(0, New Integer() {0, 0}, "")


    End Sub

    ''' <summary>
    ''' Loads a K120 configuration using the same keys as the T120 loader, applying them through
    ''' setStato16 (with a trailing 0) and setStato17.
    ''' </summary>
    Private Sub loadCfgDaFileK120(ByVal f As String)
        Dim s As Integer
        Dim u As Integer
        s = INI_LEGGI(f, sezGenerale, keySensor, "")
        u = INI_LEGGI(f, sezGenerale, keyUnitSensor, "")
        Dim nfili As Integer = INI_LEGGI(f, sezGenerale, keyNfili, "")
        Dim offset As Single = INI_LEGGI(f, sezGenerale, keyOffset, "")
        Dim inizioscala As Single = INI_LEGGI(f, sezGenerale, keyInizioScala, "")
        Dim fondoscala As Single = INI_LEGGI(f, sezGenerale, keyFondoScala, "")
        Dim filtroHz As Integer = INI_LEGGI(f, sezGenerale, keyInputFilter, "")
        Dim outinv As Integer = INI_LEGGI(f, sezGenerale, keyOutInv, "")
        Dim outover As Integer = INI_LEGGI(f, sezGenerale, keyOutOver, "")
        Dim outFault As Integer = INI_LEGGI(f, sezGenerale, keyOutFault, "")
        Dim mFilter As Integer = INI_LEGGI(f, sezGenerale, keyFilter, "")

        setStato16(s, u, inizioscala, fondoscala, offset, filtroHz, nfili, 0)
        setStato17(outinv, outover, outFault, mFilter)
        setStato9(0, New Integer() {0, 0}, "")


    End Sub


    ''' <summary>
    ''' Writes the default-device controls to f. The sensor is stored as sensorsValue at the combo
    ''' index rather than the index itself, so the file holds the code that loadCfgDaFile later
    ''' passes to setStato10.
    ''' </summary>
    Private Sub saveCfgFile(ByVal f As String)
        INI_SCRIVI(f, sezGenerale, keySensor, sensorsValue(Inpt_type.SelectedIndex))
        INI_SCRIVI(f, sezGenerale, keyUnitSensor, cmbTempUnit.SelectedIndex)
        Dim i As Integer
        i = cmbNfili.SelectedIndex
        ' Wire-count index 1 is stored as 0 and every other index as 1; for example, index 0 or 2
        ' is written as 1. The loaders pass this stored flag on unchanged.
        If i = 1 Then
            i = 0
        Else
            i = 1
        End If
        INI_SCRIVI(f, sezGenerale, keyNfili, i)
        ' Offset and scale limits are written as the text box contents, so whatever the user typed
        ' is stored as is.
        INI_SCRIVI(f, sezGenerale, keyOffset, txtOffset.Text)
        INI_SCRIVI(f, sezGenerale, keyInizioScala, txtInizioScala.Text)
        INI_SCRIVI(f, sezGenerale, keyFondoScala, txtFondoScala.Text)
        INI_SCRIVI(f, sezGenerale, keyCJC, cmbCJC.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutInv, cmbOutInv.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutOver, cmbOutOver.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutFault, cmbOutFault.SelectedIndex)
        ' The mA fault value and firmware index are written on every save, though loadCfgDaFile
        ' reads the mA value back only when the firmware index is 1.
        INI_SCRIVI(f, sezGenerale, keymAOut_on_fail, mAOut_on_fail.Value)
        INI_SCRIVI(f, sezGenerale, keyNewFw, ComboBoxVersioneFW.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyFilter, cmbFilter.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyJ3open, cmbTestJ3open.SelectedIndex)

    End Sub
    ''' <summary>
    ''' K121 counterpart of saveCfgFile: the sensor goes through sensorsValueK121, and the wire flag
    ''' uses the same mapping of index 1 to 0 and anything else to 1.
    ''' </summary>
    Private Sub saveCfgFileK121(ByVal f As String)
        INI_SCRIVI(f, sezGenerale, keySensor, sensorsValueK121(Inpt_typeK121.SelectedIndex))
        INI_SCRIVI(f, sezGenerale, keyUnitSensor, cmbTempUnitK121.SelectedIndex)
        Dim i As Integer
        i = cmbNfiliK121.SelectedIndex
        If i = 1 Then
            i = 0
        Else
            i = 1
        End If
        INI_SCRIVI(f, sezGenerale, keyNfili, i)
        INI_SCRIVI(f, sezGenerale, keyOffset, txtOffsetK121.Text)
        INI_SCRIVI(f, sezGenerale, keyInizioScala, txtInizioScalaK121.Text)
        INI_SCRIVI(f, sezGenerale, keyFondoScala, txtFondoScalaK121.Text)
        INI_SCRIVI(f, sezGenerale, keyCJC, cmbCJCK121.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutInv, cmbOutInvK121.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutOver, cmbOutOverK121.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutFault, cmbOutFaultK121.SelectedIndex)

        INI_SCRIVI(f, sezGenerale, keyFilter, cmbFilterK121.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyJ3open, cmbTestJ3openK121.SelectedIndex)

        ' These two keys come from the default-device controls ComboBoxVersioneFW and
        ' mAOut_on_fail, not from K121-specific ones.
        INI_SCRIVI(f, sezGenerale, keyNewFw, ComboBoxVersioneFW.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keymAOut_on_fail, mAOut_on_fail.Value)

    End Sub
    ''' <summary>
    ''' The T120 save stores the sensor as its plain combo index, with no lookup table as in the
    ''' default and K121 saves, and writes the input filter index under keyInputFilter.
    ''' </summary>
    Private Sub saveCfgFileT120(ByVal f As String)
        INI_SCRIVI(f, sezGenerale, keySensor, cmbSensoreT120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyUnitSensor, cmbUnitaMisuraT120.SelectedIndex)
        Dim i As Integer
        i = cmbNfiliT120.SelectedIndex
        If i = 1 Then
            i = 0
        Else
            i = 1
        End If
        INI_SCRIVI(f, sezGenerale, keyNfili, i)
        INI_SCRIVI(f, sezGenerale, keyOffset, txtOffsetT120.Text)
        INI_SCRIVI(f, sezGenerale, keyInizioScala, txtInizioScalaT120.Text)
        INI_SCRIVI(f, sezGenerale, keyFondoScala, txtFineScalaT120.Text)
        INI_SCRIVI(f, sezGenerale, keyInputFilter, cmbFiltroHzT120.SelectedIndex)
        ' The output mode combo is stored under keyOutInv, which loadCfgDaFileT120 reads back as
        ' outinv.
        INI_SCRIVI(f, sezGenerale, keyOutInv, cmbOutModeT120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutOver, cmbOutOverT120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutFault, cmbOutFaultT120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyFilter, cmbOutFilterT120.SelectedIndex)

    End Sub
    ''' <summary>
    ''' The K120 save mirrors the T120 one key for key, using the K120 controls.
    ''' </summary>
    Private Sub saveCfgFileK120(ByVal f As String)
        INI_SCRIVI(f, sezGenerale, keySensor, cmbSensoreK120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyUnitSensor, cmbUnitaMisuraK120.SelectedIndex)
        Dim i As Integer
        i = cmbNfiliK120.SelectedIndex
        If i = 1 Then
            i = 0
        Else
            i = 1
        End If
        INI_SCRIVI(f, sezGenerale, keyNfili, i)
        INI_SCRIVI(f, sezGenerale, keyOffset, txtOffsetK120.Text)
        INI_SCRIVI(f, sezGenerale, keyInizioScala, txtInizioScalaK120.Text)
        INI_SCRIVI(f, sezGenerale, keyFondoScala, txtFineScalaK120.Text)
        INI_SCRIVI(f, sezGenerale, keyInputFilter, cmbFiltroHzK120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutInv, cmbUscitaModoK120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutOver, cmbUscitaOverK120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyOutFault, cmbUscitaFaultK120.SelectedIndex)
        INI_SCRIVI(f, sezGenerale, keyFilter, cmbUscitaFiltroK120.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Sends the default-device configuration and data file over Modbus RTU, moving pBar1 along the
    ''' way, and returns True only when every step succeeds. With sh False the success message and
    ''' the messages from endSendModbusErr are suppressed, but ErroreIni and file-stage errors still
    ''' appear.
    ''' </summary>
    Public Function sendModbus(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        Try
            ' The port is closed first so that Serial_Open starts a fresh connection at 9600 baud,
            ' no parity, 8 data bits, one stop bit and no handshake, with 500 matching the client
            ' timeout set below.
            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One, 500, System.IO.Ports.Handshake.None)



            ' The shared mRtu client is re-bound to mCom on every send and set to slave address 1,
            ' 3 retries and a 500 ms timeout; the other send routines use 300 ms.
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 500

            'Genera dati
            Dim arrayData() As Integer = {}


            Dim request() As Byte = {}
            Dim fileName As String = ""

            ' Ricavare da FALSE se l ' INI file e ' errato 
            arrayData = New Integer(8 - 1) {}


            ' The buffer has eight elements; getDatiXmodbus fills them and returns the data file
            ' name. If it reports False, ErroreIni is shown regardless of sh, the port is closed,
            ' and nothing has been written to the device.
            If Not getDatiXmodbus(arrayData, fileName) Then
                visualizzaMsgErrore(My.Resources.ErroreIni)
                mCom.Serial_Close()
                Return False
            End If

            ' Register 64 gets a fixed value before anything else. An empty response counts as no
            ' reply, and the send stops through endSendModbusErr.
            Dim response() As Byte = mRtu.Write_Single_Register(64, 43690)
            pBar1.Value = 10

            If (response.Length = 0 Or Not True) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            System.Threading.Thread.Sleep(300)
            ' After a 300 ms pause, elements 0 to 6 go to registers 256 through 262; element 7 is
            ' not part of this write.
            response = mRtu.Write_Multiple_Register(256, 7, arrayData)
            pBar1.Value = 20

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            ' per compatibilita ' con uso fatto in altre procedure 
            arrayData(0) = arrayData(7)

            ' Element 7 is copied into element 0 before a one-register write to 263 from the same
            ' array, the address right after the 256–262 block.
            response = mRtu.Write_Multiple_Register(263, 1, arrayData)
            pBar1.Value = 50

            ' downloadFile streams the data file from register 272 onward and sets pBar1 itself
            ' from about 20 up to 100, so the bar can drop back from 50. A failed write there
            ' reports through endSendModbusErrFile with the file name, but an exception inside it
            ' (missing file, malformed line) lands in the Catch below.
            If (Not downloadFile(fileName, pBar1)) Then
                endSendModbusErrFile(Nothing, sh, fileName)
                Return False
            End If

            ' downloadTAG runs only after the whole data file has been written with non-empty
            ' responses.
            If (Not downloadTAG(pBar1)) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            ' After a 1 s pause, register 27 receives 32768 as the last write of the sequence, and
            ' the bar reaches 100 once that write has returned.
            System.Threading.Thread.Sleep(1000)

            response = mRtu.Write_Single_Register(27, 32768)
            pBar1.Value = 100


            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            ' On success the port is closed before the message, matching every failure path after
            ' the port opened; the message appears only when sh is True.
            mCom.Serial_Close()
            If sh = True Then visualizzaMsg(My.Resources.sendOk)
            Return True
        Catch ex As Exception
            endSendModbusErr(Nothing, sh)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' K121 send: the same sequence as sendModbus, but with a 300 ms port and client timeout, a
    ''' seven-element block for registers 256–262, and the sendOkK121 message.
    ''' </summary>
    Public Function sendModbusK121(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        Try
            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One, 300, System.IO.Ports.Handshake.None)

            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            'Genera dati
            Dim arrayData() As Integer = {}


            Dim request() As Byte = {}
            Dim fileName As String = ""

            ' Ricavare da FALSE se l ' INI file e ' errato 
            arrayData = New Integer(7 - 1) {}


            If Not getDatiXmodbusK121(arrayData, fileName) Then

                visualizzaMsgErrore(My.Resources.ErroreIni)
                mCom.Serial_Close()
                Return False
            End If

            Dim response() As Byte = mRtu.Write_Single_Register(64, 43690)
            pBar1.Value = 10

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            System.Threading.Thread.Sleep(300)

            response = mRtu.Write_Multiple_Register(256, 7, arrayData)
            pBar1.Value = 20

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            ' The data file follows the seven-register block directly; there is no separate write
            ' to register 263 here.
            If (Not downloadFile(fileName, pBar1)) Then
                endSendModbusErrFile(Nothing, sh, fileName)
                Return False
            End If

            If (Not downloadTAG(pBar1)) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If


            System.Threading.Thread.Sleep(1000)

            response = mRtu.Write_Single_Register(27, 32768)
            pBar1.Value = 100


            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            mCom.Serial_Close()
            If sh = True Then visualizzaMsg(My.Resources.sendOkK121)
            Return True

        Catch ex As Exception
            endSendModbusErr(Nothing, sh)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' The T120 send has no data file. The six values from getDatiXmodbusT120 go to registers 37
    ''' through 42, then register 64 receives a fixed value different from the default and K121
    ''' sends, and register 27 receives 32768 after a 1 s pause.
    ''' </summary>
    Public Function sendModbusT120(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean


        Try
            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One, 300, System.IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            'Genera dati
            Dim arrayData() As Integer = {}


            Dim request() As Byte = {}
            Dim fileName As String = ""

            ' Ricavare da FALSE se l ' INI file e ' errato 
            arrayData = New Integer(6 - 1) {}

            If Not getDatiXmodbusT120(arrayData, fileName) Then

                visualizzaMsgErrore(My.Resources.ErroreIni)
                mCom.Serial_Close()
                Return False
            End If

            ' Unlike the default send, the parameter block goes before register 64, so a failure
            ' here leaves register 64 unwritten.
            Dim response() As Byte = mRtu.Write_Multiple_Register(37, 6, arrayData)
            pBar1.Value = 20

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            ' Register 64 is written only after the 37–42 block has returned a non-empty response.
            response = mRtu.Write_Single_Register(64, 52428)
            pBar1.Value = 60

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If
            System.Threading.Thread.Sleep(1000)
            response = mRtu.Write_Single_Register(27, 32768)
            pBar1.Value = 100


            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            mCom.Serial_Close()
            If sh = True Then visualizzaMsg(My.Resources.sendOkT120)
            Return True
        Catch ex As Exception
            endSendModbusErr(Nothing, sh)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' K120 send: the same register sequence as sendModbusT120, with getDatiXmodbusK120 supplying
    ''' the six values and an extra warning on success.
    ''' </summary>
    Public Function sendModbusK120(ByRef pBar1 As ProgressBar, Optional ByVal sh As Boolean = True) As Boolean


        Try
            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, System.IO.Ports.Parity.None, 8, System.IO.Ports.StopBits.One, 300, System.IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            'Genera dati
            Dim arrayData() As Integer = {}


            Dim request() As Byte = {}
            Dim fileName As String = ""

            ' Ricavare da FALSE se l ' INI file e ' errato 
            arrayData = New Integer(6 - 1) {}

            If Not getDatiXmodbusK120(arrayData, fileName) Then

                visualizzaMsgErrore(My.Resources.ErroreIni)
                mCom.Serial_Close()
                Return False
            End If

            Dim response() As Byte = mRtu.Write_Multiple_Register(37, 6, arrayData)
            pBar1.Value = 20

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            response = mRtu.Write_Single_Register(64, 52428)
            pBar1.Value = 60

            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If
            System.Threading.Thread.Sleep(1000)
            response = mRtu.Write_Single_Register(27, 32768)
            pBar1.Value = 100


            If (response.Length = 0) Then
                endSendModbusErr(Nothing, sh)
                Return False
            End If

            mCom.Serial_Close()
            If sh = True Then
                visualizzaMsg(My.Resources.sendOkK120)
                ' When messages are shown and dip1 or dip2 holds a non-zero value, a second
                ' message follows the success one; with sh False neither appears.
                If dip1.value <> 0 Or dip2.value <> 0 Then
                    visualizzaMsg(My.Resources.avvertimentoSWk120RTD)
                End If

            End If

            Return True
        Catch ex As Exception
            endSendModbusErr(Nothing, sh)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Common failure exit: closes the port if it is still open and, only when sh is True, shows
    ''' the send error for the current device: 0 default, 1 T120, 2 K120, and any other value K121.
    ''' </summary>
    Private Sub endSendModbusErr(ByVal ex As Exception, ByVal sh As Boolean)
        If mCom.Serial_isOpen Then
            mCom.Serial_Close()
        End If
        If sh = True Then
            If device = 0 Then
                visualizzaMsgErrore(My.Resources.sendErr)
            ElseIf device = 1 Then
                visualizzaMsgErrore(My.Resources.sendErrT120)
            ElseIf device = 2 Then
                visualizzaMsgErrore(My.Resources.sendErrK120)
            Else
                visualizzaMsgErrore(My.Resources.sendErrK121)
            End If
        End If

    End Sub
    ''' <summary>
    ''' File-stage failure exit: closes the port and shows its message whatever sh is. Device 0, and
    ''' any value other than 0, 1 or 2, gets a text with the file name fn appended; devices 1 and 2
    ''' reuse their plain send-error texts.
    ''' </summary>
    Private Sub endSendModbusErrFile(ByVal ex As Exception, ByVal sh As Boolean, ByVal fn As String)
        If mCom.Serial_isOpen Then
            mCom.Serial_Close()
        End If
        If device = 0 Then
            visualizzaMsgErrore(My.Resources.sendErrFileT121 + fn)
        ElseIf device = 1 Then
            visualizzaMsgErrore(My.Resources.sendErrT120)
        ElseIf device = 2 Then
            visualizzaMsgErrore(My.Resources.sendErrK120)
        Else
            visualizzaMsgErrore(My.Resources.sendErrFileK121 + fn)
        End If


    End Sub
    ''' <summary>
    ''' Streams a hex text file into consecutive holding registers starting at 272, returning False
    ''' as soon as a write gets an empty response. Exceptions from reading or parsing are left to
    ''' the caller.
    ''' </summary>
    Private Function downloadFile(ByVal nfile As String, ByRef pBar As ProgressBar) As Boolean

        Dim lines() As String = {}
        lines = File.ReadAllLines(nfile)

        Dim i As Integer = 1 'ignora la prima riga (intestazione)

        Dim lng As Integer = lines.Length
        Dim n As Integer
        Dim addr As Integer = 272
        Dim v() As Byte = {}
        Dim sv As String
        While i < lng

            ' se rimangono meno di 6 linee 
            If (i + 6 - 1) >= lng Then
                Exit While
            End If

            n = 5

            Dim dati() As Integer = {}

            dati = New Integer((n * 2) - 1) {}

            For k As Integer = 0 To n - 1

                ' Progress runs from 20 toward 100 by file position; with i = 6 and lng = 12 it is
                ' 6/12*80+20 = 60.
                pBar.Value = ((i / lng) * 80) + 20

                ' Each line is split at its first comma into two fields. A line with no comma
                ' makes IndexOf return -1, and Substring throws.
                sv = lines(i).Substring(0, lines(i).IndexOf(","))
                Dim sf As String = lines(i).Substring(lines(i).IndexOf(",") + 1)

                sv = sv.Trim
                sf = sf.Trim

                ' After trimming, the last character of each field is dropped before parsing as
                ' hex. Each line yields two register values, stored side by side at 2k and 2k+1.
                sv = sv.Substring(0, sv.Length - 1)
                sf = sf.Substring(0, sf.Length - 1)

                dati(2 * k) = Integer.Parse(sv, System.Globalization.NumberStyles.HexNumber)
                dati(2 * k + 1) = Integer.Parse(sf, System.Globalization.NumberStyles.HexNumber)

                i += 1
            Next

            ' The ten values of a block go out in one write, and addr then advances by 10 so the
            ' next block follows directly.
            If (mRtu.Write_Multiple_Register(addr, dati.Length, dati).Length = 0) Then
                Return False
            End If
            addr += dati.Length
        End While


        sv = lines(i).Trim
        sv = sv.Substring(0, sv.Length - 1)
        Dim datiLast As Integer() = New Integer(1 - 1) {}
        datiLast(0) = Integer.Parse(sv, System.Globalization.NumberStyles.HexNumber)

        If (mRtu.Write_Multiple_Register(addr, 1, datiLast).Length = 0) Then
            Return False
        End If

        Return True



    End Function


End Class

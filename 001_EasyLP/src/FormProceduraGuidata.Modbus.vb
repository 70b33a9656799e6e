Imports System.IO
Imports System.Threading
Imports System.Threading.Thread
Imports System.Drawing.Printing

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

#Region "Modbus"

    ''' <summary>
    ''' Writes the tag as 64 characters, two per register, into 32 registers from 0x185 in eight
    ''' writes of four. It returns False on the first write that gets no reply, and blocks already
    ''' written stay on the device.
    ''' </summary>
    Private Function downloadTAG(ByRef pBar As System.Windows.Forms.ProgressBar) As Boolean
        Dim tag As String = txtTAG.Text
        'Se tag < 64 caratteri aggiungo degli spazi
        If tag.Length < 64 Then
            ' The loop appends 65 minus the length spaces, so the string always has at least 64
            ' characters and only indexes 0 to 63 are read below. A 60-character tag gets 5
            ' spaces.
            For i As Integer = 0 To 64 - tag.Length
                tag &= " "
            Next
        Else
            tag = tag.Substring(0, 64)
        End If

        Dim m As Integer = 0
        Dim n As Integer = &H185
        Dim dati(-1) As Byte
        While m <= 7
            Dim v(3) As Integer
            For i As Integer = 0 To 3
                ' The even character goes in the high byte and the odd one in the low byte, so
                ' "AB" gives 65 * 256 + 66 = 16706. getT121tag splits registers in the same order.
                v(i) = (Asc(tag.Chars(m * 8 + 2 * i))) * 256 + Asc(tag.Chars(m * 8 + 2 * i + 1))
            Next
            dati = mRtu.Write_Multiple_Register(n, v.Length, v)
            If dati.Length = 0 Then
                Return False
            End If
            ' Block m starts at 0x185 + 4 * m, so the last block covers 0x1A1 to 0x1A4.
            n = n + 4
            m = m + 1
        End While
        Return True
    End Function
    'Questa funzione prepara la creazione dei dati da inviare su modbus
    'le verifiche su valori dei dati immessi non vengono fatte qui
    Private Function getDatiXmodbus(ByRef values() As Integer, ByRef nfile As String) As Boolean
        ' Fills eight registers: 0 and 1 scale start and end, 2 configuration bits, 3 filter, 4
        ' and 5 offset as float, 6 CRC of registers 0 to 5, and 7 output value on fail. Text that
        ' does not parse, or an empty type in the INI file, ends in the Catch and returns False
        ' with values partly filled.
        Try


            Dim it As String
            Dim typ As Integer
            Dim vmin As Single
            Dim vmax As Single
            'leggo il tipo di ingresso selezionato
            it = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyType, "")
            ' nfile is handed back to the caller even when the file does not exist and False is
            ' returned.
            nfile = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyFile, "")
            nfile = Path.Combine(Path.GetDirectoryName(inifile), nfile)
            If Not File.Exists(nfile) Then
                Return False
            End If
            'se presente cerco la pagina di riferimento per i dati in questione
            typ = CInt(it)
            ' Types 1, 2 and 3 take a temperature scale, so a Fahrenheit entry is converted and
            ' the device always gets Celsius.
            If typ = 1 Or typ = 2 Or typ = 3 Then
                If cmbTempUnit.SelectedIndex = 1 Then
                    'Se le unità di misura della T sono gradi F convertiamo in C
                    vmin = toC(CDbl(txtInizioScala.Text))
                    vmax = toC(CDbl(txtFondoScala.Text))
                Else
                    'Se le unità di misura della T sono gradi C, non è necessario convertire
                    vmin = CDbl(txtInizioScala.Text)
                    vmax = CDbl(txtFondoScala.Text)
                End If
            Else
                vmin = CDbl(txtInizioScala.Text)
                vmax = CDbl(txtFondoScala.Text)
            End If
            ' carico i dati in questo modo:
            'inizio scala e fondo scala 8 byte
            If typ = 6 Or typ = 7 Then
                ' tensione o corrente
                values(0) = setInt(CInt(CDec(vmin * 1.0)))
                values(1) = setInt(CInt(CDec(vmax * 1.0)))
            Else
                ' resistenze termometriche o termocoppie
                values(0) = setInt(CInt(CDec(vmin * 10.0)))
                ' Scale ends go out in tenths, so 150.5 becomes 1505 before setInt.
                values(1) = setInt(CInt(CDec(vmax * 10.0)))
            End If
            'configurazione 2 byte
            If newfw = 1 Then
                ' Bit layout, matching the decode in rcvModbus: 0x800 J3 open test, 0x400 output
                ' inversion, 0x200 CJC, 0x100 set below by wiring, 0x80 over range, 0x40 fault,
                ' and 0x20 only with newfw = 1. Each combo must sit at index 0 or 1, otherwise the
                ' sum spills into the next bit. With no selection, the index -1 subtracts.
                values(2) = cmbTestJ3open.SelectedIndex * 2048 _
                              + cmbOutInv.SelectedIndex * 1024 _
                              + cmbCJC.SelectedIndex * 512 _
                              + cmbOutOver.SelectedIndex * 128 _
                              + cmbOutFault.SelectedIndex * 64 _
                              + 32
            Else
                values(2) = cmbTestJ3open.SelectedIndex * 2048 _
                              + cmbOutInv.SelectedIndex * 1024 _
                              + cmbCJC.SelectedIndex * 512 _
                              + cmbOutOver.SelectedIndex * 128 _
                              + cmbOutFault.SelectedIndex * 64
            End If

            If typ = 1 Or typ = 2 Then
                ' Index 0 is the only wiring choice that keeps the user offset.
                ' cmbNfili_SelectedIndexChanged zeroes the box for the others.
                If cmbNfili.SelectedIndex = 0 Then
                    'compensazione con RTD 2 fili
                    values(2) = values(2) Or &H100
                    'offset 4 byte
                    ' The resistive offset stays in ohm, whatever the unit.
                    setFloat(values, 4, CSng(txtOffset.Text))
                ElseIf cmbNfili.SelectedIndex = 1 Then
                    'compensazione interna con TC
                    '2 fili
                    setFloat(values, 4, 0)
                Else
                    'compensazione esterna con TC
                    '2 fili
                    values(2) = values(2) Or &H100
                    setFloat(values, 4, 0)
                End If
            ElseIf typ = 3 Then
                ' compensazione interna con tc ma selezionata compensazione esterna
                'offset 4 byte
                If cmbTempUnit.SelectedIndex = 0 Then
                    'se unità di misura è gradi C
                    setFloat(values, 4, CSng(txtOffset.Text))
                Else
                    'se unità di misura è gradi F
                    setFloat(values, 4, toDC(CSng(txtOffset.Text)))
                End If
            Else
                'offset 4 byte
                setFloat(values, 4, 0)
            End If
            values(3) = cmbFilter.SelectedIndex
            ' The CRC covers registers 0 to 5 only, high byte first (mode 0), so it must come
            ' after the offset and filter are in place. Register 7 is outside it.
            values(6) = CRC_16(values, 6, 0)
            values(7) = mAOut_on_fail.Value
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function getDatiXmodbusK121(ByRef values() As Integer, ByRef nfile As String) As Boolean
        ' Same register layout as getDatiXmodbus, but without register 7 and without bit 0x20.
        Try
            Dim it As String
            Dim typ As Integer
            Dim vmin As Single
            Dim vmax As Single
            'leggo il tipo di ingresso selezionato
            it = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, "")
            nfile = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyFile, "")
            nfile = Path.Combine(Path.GetDirectoryName(inifile), nfile)
            If Not File.Exists(nfile) Then
                Return False
            End If
            'se presente cerco la pagina di riferimento per i dati in questione
            typ = CInt(it)
            If typ = 1 Or typ = 2 Or typ = 3 Then
                If cmbTempUnitK121.SelectedIndex = 1 Then
                    'Se le unità di misura della T sono gradi F convertiamo in C
                    vmin = toC(CDbl(txtInizioScalaK121.Text))
                    vmax = toC(CDbl(txtFondoScalaK121.Text))
                Else
                    'Se le unità di misura della T sono gradi C, non è necessario convertire
                    vmin = CDbl(txtInizioScalaK121.Text)
                    vmax = CDbl(txtFondoScalaK121.Text)
                End If
            Else
                vmin = CDbl(txtInizioScalaK121.Text)
                vmax = CDbl(txtFondoScalaK121.Text)
            End If
            ' carico i dati in questo modo:
            'inizio scala e fondo scala 8 byte
            If typ = 6 Or typ = 7 Then
                ' tensione o corrente
                values(0) = setInt(CInt(CDec(vmin * 1.0)))
                values(1) = setInt(CInt(CDec(vmax * 1.0)))
            Else
                ' resistenze termometriche o termocoppie
                values(0) = setInt(CInt(CDec(vmin * 10.0)))
                values(1) = setInt(CInt(CDec(vmax * 10.0)))
            End If
            'configurazione 2 byte
            values(2) = cmbTestJ3openK121.SelectedIndex * 2048 _
                          + cmbOutInvK121.SelectedIndex * 1024 _
                          + cmbCJCK121.SelectedIndex * 512 _
                          + cmbOutOverK121.SelectedIndex * 128 _
                          + cmbOutFaultK121.SelectedIndex * 64
            If typ = 1 Or typ = 2 Then
                If cmbNfiliK121.SelectedIndex = 0 Then
                    'compensazione con RTD 2 fili
                    values(2) = values(2) Or &H100
                    'offset 4 byte
                    'fix per evitare calcolo con offset=0
                    If CSng(txtOffsetK121.Text) = 0 Then
                        ' Writing back to the box changes what the user sees and what later saves
                        ' pick up.
                        txtOffsetK121.Text = String.Format("{0}", 0.001)
                    End If
                    ' The resistive offset stays in ohm, whatever the unit.
                    setFloat(values, 4, CSng(txtOffsetK121.Text))
                ElseIf cmbNfiliK121.SelectedIndex = 1 Then
                    'compensazione interna con TC
                    '2 fili
                    setFloat(values, 4, 0)
                Else
                    'compensazione esterna con TC
                    '2 fili
                    values(2) = values(2) Or &H100
                    setFloat(values, 4, 0)
                End If
            ElseIf typ = 3 Then
                ' compensazione interna con tc ma selezionata compensazione esterna
                'offset 4 byte
                If cmbTempUnitK121.SelectedIndex = 0 Then
                    'se unità di misura è gradi C
                    setFloat(values, 4, CSng(txtOffsetK121.Text))
                Else
                    'se unità di misura è gradi F
                    setFloat(values, 4, toDC(CSng(txtOffsetK121.Text)))
                End If
            Else
                'offset 4 byte
                setFloat(values, 4, 0)
            End If
            values(3) = cmbFilterK121.SelectedIndex
            values(6) = CRC_16(values, 6, 0)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function getDatiXmodbusT120(ByRef values() As Integer, ByRef nfile As String) As Boolean
        ' T120 and K120 fill registers 0 to 5 only, add no CRC and leave nfile untouched. Here
        ' bits 0x800, 0x400 and 0x200 hold sensor, output mode and filter frequency, as decoded in
        ' rcvModbusT120 and rcvModbusK120.
        Try
            Dim vmin As Single
            Dim vmax As Single
            If cmbUnitaMisuraT120.SelectedIndex = 1 Then
                'Se le unità di misura della T sono gradi F convertiamo in C
                vmin = toC(CDbl(txtInizioScalaT120.Text))
                vmax = toC(CDbl(txtFineScalaT120.Text))
            Else
                'Se le unità di misura della T sono gradi C, non è necessario convertire
                vmin = CDbl(txtInizioScalaT120.Text)
                vmax = CDbl(txtFineScalaT120.Text)
            End If
            values(0) = setInt(CInt(CDec(vmin * 10.0)))
            values(1) = setInt(CInt(CDec(vmax * 10.0)))
            'configurazione 2 byte
            values(2) = cmbSensoreT120.SelectedIndex * 2048 _
                          + cmbOutModeT120.SelectedIndex * 1024 _
                          + cmbFiltroHzT120.SelectedIndex * 512 _
                          + cmbOutOverT120.SelectedIndex * 128 _
                          + cmbOutFaultT120.SelectedIndex * 64

            If cmbNfiliT120.SelectedIndex = 0 Then
                'compensazione con RTD 2 fili
                values(2) = values(2) Or &H100
                'offset 4 byte
                setFloat(values, 4, CSng(txtOffsetT120.Text))
            ElseIf cmbNfiliT120.SelectedIndex = 1 Then
                setFloat(values, 4, 0)
            Else
                'compensazione esterna con TC
                '2 fili
                values(2) = values(2) Or &H100
                setFloat(values, 4, 0)
            End If

            values(3) = cmbOutFilterT120.SelectedIndex
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Function getDatiXmodbusK120(ByRef values() As Integer, ByRef nfile As String) As Boolean
        Try
            Dim vmin As Single
            Dim vmax As Single
            If cmbUnitaMisuraK120.SelectedIndex = 1 Then
                'Se le unità di misura della T sono gradi F convertiamo in C
                vmin = toC(CDbl(txtInizioScalaK120.Text))
                vmax = toC(CDbl(txtFineScalaK120.Text))
            Else
                'Se le unità di misura della T sono gradi C, non è necessario convertire
                vmin = CDbl(txtInizioScalaK120.Text)
                vmax = CDbl(txtFineScalaK120.Text)
            End If
            values(0) = setInt(CInt(CDec(vmin * 10.0)))
            values(1) = setInt(CInt(CDec(vmax * 10.0)))
            'configurazione 2 byte
            values(2) = cmbSensoreK120.SelectedIndex * 2048 _
                          + cmbUscitaModoK120.SelectedIndex * 1024 _
                          + cmbFiltroHzK120.SelectedIndex * 512 _
                          + cmbUscitaOverK120.SelectedIndex * 128 _
                          + cmbUscitaFaultK120.SelectedIndex * 64

            If cmbNfiliK120.SelectedIndex = 0 Then
                'compensazione con RTD 2 fili
                values(2) = values(2) Or &H100
                'offset 4 byte
                setFloat(values, 4, CSng(txtOffsetK120.Text))
            ElseIf cmbNfiliK120.SelectedIndex = 1 Then
                setFloat(values, 4, 0)
            Else
                'compensazione esterna con TC
                '2 fili
                values(2) = values(2) Or &H100
                setFloat(values, 4, 0)
            End If

            values(3) = cmbUscitaFiltroK120.SelectedIndex
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    'Calcolo del crc per il modbus
    Private Function CRC_16(ByVal pintModbus() As Integer, ByVal len As Integer, ByVal mode As Integer) As Integer

        '- For CRC-GEN Remarks   It is used a more effective code, avoiding to write table
        Dim n As Integer
        'in tempArray vengono preparati i byte su cui calcolare il crc
        Dim TempArray(len * 2 - 1) As Byte
        Dim TempByte As Byte
        For n = 0 To len - 1

            If mode Then
                TempArray((n * 2) + 0) = pintModbus(n) Mod 256
                TempArray((n * 2) + 1) = pintModbus(n) \ 256
            Else
                TempArray((n * 2) + 1) = pintModbus(n) Mod 256
                TempArray((n * 2) + 0) = pintModbus(n) \ 256
            End If
        Next
        Dim ley As Integer
        Dim I_Kar As Integer
        Dim Uk As Integer
        Dim s1 As Long
        Dim s2 As Long

        ' Modbus CRC-16: start 0xFFFF, reflected polynomial 0xA001, each byte fed least
        ' significant bit first. len counts registers, so 6 registers give 12 bytes. Mode 0 feeds
        ' each register high byte first, and any nonzero mode feeds it low byte first.
        ley = len * 2

        s1 = 65535      '0xFFFF  reg
        s2 = 40961   '0xa001 c

        For I_Kar = 0 To ley - 1
            TempByte = TempArray(I_Kar)
            s1 = s1 Xor TempByte
            For Uk = 1 To 8
                Dim LSB As Boolean = ((s1 And 1) <> 0)
                s1 = s1 \ 2
                If LSB Then
                    s1 = s1 Xor s2
                End If
            Next
        Next
        ' The expression equals s1, so the CRC low byte stays in the low eight bits of the result.
        Return (s1 Mod 256) * 1 + (s1 \ 256) * 256
    End Function

    Public Function rcvModbus(ByRef pBar1 As System.Windows.Forms.ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        ' Reads the device back into the form. sh False suppresses both the success and error
        ' messages. Every failed read closes the port through endRcvModbusErr and returns False
        ' before any form field is set.
        Try
            ' The port is closed and reopened so that the COM port selected now, 9600 8N1 and the
            ' 500 ms timeout take effect.
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If
            'impostazioni normali 9600 N 8 1
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 500, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 500

            'Divido in tre rcv diverse per avere una progresbar funzionale
            Dim rcv1() As Integer = {}
            ' Registers 0x100 to 0x106 follow the layout written by getDatiXmodbus: scale in
            ' tenths (in units for voltage and current), configuration, filter, float offset, CRC.
            rcv1 = mRtu.Read_Holding_Registers(&H100, 7)
            If rcv1.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv1b() As Integer = New Integer(1) {}

            'Controllo firmware con versione superiore alla 3.4.0
            'che integra il modbus
            If (newfw = 1) Then
                rcv1b = mRtu.Read_Holding_Registers(&H31, 1)
                If rcv1b.Length = 0 Then
                    endRcvModbusErr(Nothing, sh)
                    Return False
                End If
            Else
                ' Firmware without register 0x31 is treated as version 3400.
                rcv1b(0) = 3400
            End If

            pBar1.Value = 20

            Dim rcv2() As Integer = {}
            rcv2 = mRtu.Read_Holding_Registers(&H111, 1)
            pBar1.Value = 30

            If rcv2.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If
            Dim rcv3() As Integer = {}
            rcv3 = mRtu.Read_Holding_Registers(&H23, 2)
            pBar1.Value = 40
            If rcv3.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If
            Dim rcv4() As Integer = {}
            rcv4 = mRtu.Read_Holding_Registers(&H0, 1)
            pBar1.Value = 60
            If rcv4.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            'stato 9
            Dim tstr As String = getT121tag(Tag)
            ' The tag is read over the still-open port, so this must stay before Serial_Close. A
            ' first register of 0xFFFF, or any failed tag read, gives an empty tag without failing
            ' the whole read.
            setStato9(rcv4(0), rcv3, tstr)

            'stato 11
            setStato11_new((rcv1(2) And &H800) \ &H800, (rcv1(2) And &H400) \ &H400, (rcv1(2) And &H80) \ &H80, (rcv1(2) And &H40) \ &H40, rcv1b(0), rcv1(3))

            'stato 10
            If rcv2(0) \ 256 = 6 Or rcv2(0) \ 256 = 7 Then
                ' Voltage and current scales go out unscaled (getDatiXmodbus), so they are kept
                ' as received. All others divide the tenths by 10.
                setStato10(rcv2(0) Mod 256, 0, toInt(rcv1(0)), toInt(rcv1(1)), getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100, False)
            Else
                setStato10(rcv2(0) Mod 256, 0, toInt(rcv1(0)) / 10, toInt(rcv1(1)) / 10, getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100, False)
            End If
            'fine operazioni
            pBar1.Value = 100

            mCom.Serial_Close()
            'qui ho finito di caricare i dati
            If sh Then
                visualizzaMsg(My.Resources.rcvOk)
            End If
            Return True
        Catch ex As Exception
            endRcvModbusErr(ex, sh)
            Return False
        End Try

    End Function

    Public Function rcvModbusK121(ByRef pBar1 As System.Windows.Forms.ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        Dim rcv1() As Integer = {}

        Try
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            rcv1 = mRtu.Read_Holding_Registers(&H100, 7)
            pBar1.Value = 20
            If rcv1.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv2() As Integer = {}
            rcv2 = mRtu.Read_Holding_Registers(&H111, 1)
            pBar1.Value = 30
            If rcv2.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv3() As Integer = {}
            rcv3 = mRtu.Read_Holding_Registers(&H23, 2)
            pBar1.Value = 40
            If rcv3.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv4() As Integer = {}
            rcv4 = mRtu.Read_Holding_Registers(&H0, 1)
            pBar1.Value = 60
            If rcv4.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            'stato 9
            Dim tstr As String = getK121tag(Tag)
            setStato9(rcv4(0), rcv3, tstr)

            ' The sensor selection is set first because setStato19 and setStato20 read
            ' Inpt_typeK121.SelectedIndex.
            Inpt_typeK121.SelectedIndex = getCmbIndexSensoreK121(rcv2(0) Mod 256)
            'stato 19
            If Inpt_typeK121.SelectedIndex = 12 Or Inpt_typeK121.SelectedIndex = 26 Then
                ' Sensor indexes 12 and 26 keep the scale as received. All others divide the
                ' tenths by 10.
                setStato19(rcv2(0) Mod 256, 0, toInt(rcv1(0)), toInt(rcv1(1)), getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100, True)
            Else
                setStato19(rcv2(0) Mod 256, 0, toInt(rcv1(0)) / 10, toInt(rcv1(1)) / 10, getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100, True)
            End If

            'stato 20
            setStato20(Inpt_typeK121.SelectedIndex, (rcv1(2) And &H800) \ &H800, (rcv1(2) And &H400) \ &H400, (rcv1(2) And &H80) \ &H80, (rcv1(2) And &H40) \ &H40, rcv1(3))

            'fine operazioni
            pBar1.Value = 100


            mCom.Serial_Close()
            'qui ho finito di caricare i dati
            If sh Then
                visualizzaMsg(My.Resources.rcvOkK121)
            End If
            Return True
        Catch ex As Exception
            endRcvModbusErr(ex, sh)
            Return False
        End Try

    End Function

    Private Function getT121tag(ByRef v() As Integer) As String
        ' Reads 32 registers from 0x185, four at a time, splitting each register high byte first.
        ' This gives 64 characters, with trailing padding kept.
        Dim j As Integer
        Dim i As Integer
        Dim tag As String
        Dim vet(-1) As Integer
        tag = ""
        j = &H185
        For i = 0 To 7
            vet = mRtu.Read_Holding_Registers(j, 4)
            If vet.Length = 0 Then
                Return ""
            End If
            ' 0xFFFF in the first register means no tag is stored.
            If i = 0 And vet.Length > 0 And vet(0) = &HFFFF Then
                Return ""
            End If

            For li As Integer = 0 To 3
                tag = tag & Chr(vet(li) \ 256) & Chr(vet(li) Mod 256)
            Next
            j = j + 4
        Next
        Return tag
    End Function


    Private Function getK121tag(ByRef v() As Integer) As String
        Return getT121tag(v)
    End Function

    Public Function rcvModbusT120(ByRef pBar1 As System.Windows.Forms.ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        Dim rcv1() As Integer = {}

        Try
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            'Divido in tre rcv diverse per avere una progresbar funzionale
            rcv1 = mRtu.Read_Holding_Registers(&H25, 6)
            ' T120 reads its six settings from 0x25 to 0x2A, in the same order as values() in
            ' getDatiXmodbusT120.
            pBar1.Value = 20
            If rcv1.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv3() As Integer = {}
            rcv3 = mRtu.Read_Holding_Registers(&H23, 2)
            pBar1.Value = 40
            If rcv3.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv4() As Integer = {}
            rcv4 = mRtu.Read_Holding_Registers(&H0, 1)
            pBar1.Value = 60
            If rcv4.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            'stato 9
            setStato9(rcv4(0), rcv3, "")

            'stato 14
            setStato14((rcv1(2) And &H400) \ &H400, (rcv1(2) And &H80) \ &H80, (rcv1(2) And &H40) \ &H40, rcv1(3))
            'stato 13
            setStato13((rcv1(2) And &H800) \ &H800, 0, toInt(rcv1(0)) / 10, toInt(rcv1(1)) / 10, getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100)

            'fine operazioni
            pBar1.Value = 100
            mCom.Serial_Close()
            'qui ho finito di caricare i dati
            If sh Then
                visualizzaMsg(My.Resources.rcvOkT120)
            End If
            Return True
        Catch ex As Exception
            endRcvModbusErr(ex, sh)
            Return False
        End Try

    End Function
    Public Function rcvModbusK120(ByRef pBar1 As System.Windows.Forms.ProgressBar, Optional ByVal sh As Boolean = True) As Boolean

        Try
            If (mCom.Serial_isOpen()) Then
                mCom.Serial_Close()
            End If

            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, IO.Ports.Parity.None, 8, IO.Ports.StopBits.One, 300, IO.Ports.Handshake.None)
            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            'Divido in tre rcv diverse per avere una progresbar funzionale
            Dim rcv1() As Integer = {}
            rcv1 = mRtu.Read_Holding_Registers(&H25, 6)
            pBar1.Value = 20
            If rcv1.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv3() As Integer = {}
            rcv3 = mRtu.Read_Holding_Registers(&H23, 2)
            pBar1.Value = 40
            If rcv3.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv4() As Integer = {}
            rcv4 = mRtu.Read_Holding_Registers(&H0, 1)
            pBar1.Value = 60
            If rcv4.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            Dim rcv5() As Integer = {}
            rcv5 = mRtu.Read_Holding_Registers(&H1C, 1)
            pBar1.Value = 80
            If rcv5.Length = 0 Then
                endRcvModbusErr(Nothing, sh)
                Return False
            End If

            'stato 9
            setStato9(rcv4(0), rcv3, "")

            'stato 17
            setStato17((rcv1(2) And &H400) \ &H400, (rcv1(2) And &H80) \ &H80, (rcv1(2) And &H40) \ &H40, rcv1(3))

            'stato 16
            setStato16((rcv1(2) And &H800) \ &H800, 0, toInt(rcv1(0)) / 10, toInt(rcv1(1)) / 10, getFloat(rcv1, 4), (rcv1(2) And &H200) \ &H200, (rcv1(2) And &H100) \ &H100, rcv5(0))

            'fine operazioni
            pBar1.Value = 100
            mCom.Serial_Close()
            'qui ho finito di caricare i dati
            If sh Then
                visualizzaMsg(My.Resources.rcvOkK120)
            End If
            Return True
        Catch ex As Exception
            endRcvModbusErr(ex, sh)
            Return False
        End Try

    End Function

    'chiusura della comunicazione modbus in caso di errore
    Private Sub endRcvModbusErr(ByVal ex As Exception, ByVal sh As Boolean)
        ' The error text follows device: 0 T121, 1 T120, 2 K120, anything else K121. The same
        ' mapping picks the file type when saving.
        If (mCom.Serial_isOpen()) Then
            mCom.Serial_Close()
        End If
        If sh Then
            If device = 0 Then
                visualizzaMsgErrore(My.Resources.rcvErr)
            ElseIf (device = 1) Then
                visualizzaMsgErrore(My.Resources.rcvErrT120)
            ElseIf (device = 2) Then
                visualizzaMsgErrore(My.Resources.rcvErrK120)
            Else
                visualizzaMsgErrore(My.Resources.rcvErrK121)
            End If
        End If
    End Sub
#End Region

    Private Sub cmbNfili_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNfili.SelectedIndexChanged
        ' Only RTD 2-wire (index 0) allows an offset correction. Other wirings clear the offset to
        ' match the zero that getDatiXmodbus sends for them.
        If cmbNfili.SelectedIndex = 0 Then
            btnCorrezione.Enabled = True
        Else
            Me.btnCorrezione.Enabled = False
            Me.txtOffset.Text = String.Format("{0:0.0}", 0)
        End If
    End Sub

    Private Sub Btn_InviaCfg_Click(sender As Object, e As EventArgs) Handles Btn_InviaCfg.Click
        ' The send runs on the UI thread, so the bar is visible only while the call blocks.
        Me.pBar1.Visible = True
        If device = 0 Then
            sendModbus(pBar1)
        ElseIf device = 1 Then  '--------> T120 
            sendModbusT120(pBar1)
        ElseIf device = 2 Then
            sendModbusK120(pBar1)
        Else
            sendModbusK121(pBar1)
        End If
        Me.pBar1.Visible = False
    End Sub


    Private Sub btnSaveCfgFile_Click(sender As Object, e As EventArgs) Handles btnSaveCfgFile.Click
        Try

            If device = 0 Then 'T121

                Dim sf As New SaveFileDialog
                sf.Title = My.Resources.SelSaveFile
                sf.InitialDirectory = wkdir
                sf.Filter = "T121 (*.t121)|*.t121"
                If sf.ShowDialog = DialogResult.OK Then
                    Dim fn As String = sf.FileName
                    ' The existing file is deleted before writing. If the save then throws, the
                    ' old file is gone and only ErrSaveFile is shown.
                    If File.Exists(fn) Then
                        File.Delete(fn)
                    End If
                    saveCfgFile(fn)
                End If

            ElseIf device = 1 Then 'T120

                Dim sf As New SaveFileDialog
                sf.Title = My.Resources.SelSaveFile
                sf.InitialDirectory = wkdir
                sf.Filter = "T120 (*.t120)|*.t120"
                If sf.ShowDialog = DialogResult.OK Then
                    Dim fn As String = sf.FileName
                    If File.Exists(fn) Then
                        File.Delete(fn)
                    End If
                    saveCfgFileT120(fn)
                End If
            ElseIf device = 2 Then
                Dim sf As New SaveFileDialog
                sf.Title = My.Resources.SelSaveFile
                sf.InitialDirectory = wkdir
                sf.Filter = "K120RTD (*.k120rtd)|*.k120rtd"
                If sf.ShowDialog = DialogResult.OK Then
                    Dim fn As String = sf.FileName
                    If File.Exists(fn) Then
                        File.Delete(fn)
                    End If
                    saveCfgFileK120(fn)
                End If
            Else
                Dim sf As New SaveFileDialog
                sf.Title = My.Resources.SelSaveFile
                sf.InitialDirectory = wkdir
                sf.Filter = "K121 (*.k121)|*.k121"
                If sf.ShowDialog = DialogResult.OK Then
                    Dim fn As String = sf.FileName
                    If File.Exists(fn) Then
                        File.Delete(fn)
                    End If
                    saveCfgFileK121(fn)
                End If

            End If


        Catch ex As Exception
            visualizzaMsgErrore(My.Resources.ErrSaveFile)
        End Try

    End Sub

End Class

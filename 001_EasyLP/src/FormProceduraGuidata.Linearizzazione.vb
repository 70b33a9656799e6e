' Provides the wizard steps for K121 and T121 devices: editing the output scale, toggling a
' control bit over Modbus RTU, polling the device on a timer, and building a custom sensor
' linearization. For linearization, the selected input type names an INI section that gives a type
' code and the paths of the point and CJC files. Those files are read into arrays and edited in
' frmSensorCustom. On OK, saveCfgCustom writes a 57-line data file of hex word pairs ending in a
' CRC, stores the Y scale limits back in the INI and has the dialog save its own files. Numbers
' stored as text always use '.' and are converted to and from the current culture's decimal
' separator.
Imports Controlli
Imports System.IO.Ports
Imports System.IO
Imports System.Array
Imports System.Math
Imports System.Threading

Partial Public Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer


    'K121
    Private Sub btnOutScaleK121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutScaleK121.Click
        Dim stype As Integer
        Dim scale As frmScala

        ' The selected input type's name is the INI section; its stored type code decides below
        ' whether the scale limits are converted and how results are written back.
        stype = CInt(clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyType, ""))

        ' toStrFloat swaps '.' for the current culture's decimal separator, so the implicit
        ' conversion to Double parses correctly under cultures that use a comma.
        Dim smin As Double = toStrFloat(clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyScaleMin, ""))
        Dim smax As Double = toStrFloat(clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyScaleMax, ""))

        ' Type codes 1 to 3 with the second unit entry selected get their limits converted with
        ' toF before the dialog sees them.
        If (stype = 1 Or stype = 2 Or stype = 3) AndAlso cmbTempUnitK121.SelectedIndex = 1 Then
            smin = toF(smin)
            smax = toF(smax)
        End If

        If stype = 4 Then
            scale = New frmScala(cmbTempUnitK121.SelectedItem, txtInizioScalaK121.Text, txtFondoScalaK121.Text, 1, smin, smax)
        Else
            scale = New frmScala(cmbTempUnitK121.SelectedItem, txtInizioScalaK121.Text, txtFondoScalaK121.Text, 1, smin, smax)
        End If

        ' Limits are written back only on OK, with one decimal in the current culture, e.g. 12.345
        ' becomes "12.3".
        If scale.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If stype = 1 Or stype = 2 Or stype = 3 Then
                txtInizioScalaK121.Text = String.Format("{0:0.0}", scale.x4)
                txtFondoScalaK121.Text = String.Format("{0:0.0}", scale.x20)
            Else
                txtInizioScalaK121.Text = String.Format("{0:0.0}", scale.x4)
                txtFondoScalaK121.Text = String.Format("{0:0.0}", scale.x20)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches bit 9 (value 512) of holding register 27 by read-modify-write. Timer5 is stopped
    ''' first so its polling does not share the serial port during the exchange.
    ''' </summary>
    Private Sub btnAutManK121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutManK121.Click
        Try

            Timer5.Stop()

            If mCom.Serial_isOpen Then
                mCom.Serial_Close()
            End If

            ' The port is reopened at 9600 baud, 8 data bits, no parity, one stop bit and a 300 ms
            ' timeout, on the COM port chosen in cmbModbusCom.
            mCom.Serial_Open(cmbModbusCom.SelectedItem, 9600, Parity.None, 8, StopBits.One, 300, Ports.Handshake.None)

            mRtu.Modbus_setSerial(mCom)
            mRtu.nRetry = 3
            mRtu.Address = 1
            mRtu.Timeout = 300

            Dim rdc() As Integer
            Dim word As Integer
            Dim wx(-1) As Byte

            ReDim rdc(-1)
            rdc = mRtu.Read_Holding_Registers(27, 1)

            ' An empty result means no valid reply; the register is left untouched and polling
            ' resumes.
            If rdc.Length = 0 Then
                endBtnAutMan()
                Timer5.Start()
                Exit Sub
            End If

            ' Example: 0x0205 has the bit set and becomes 0x0205 AND 0xFDFF = 0x0005; 0x0005
            ' becomes 0x0005 OR 512 = 0x0205.
            If (rdc(0) And 512) <> 0 Then
                word = rdc(0) And &HFDFF
            Else
                word = rdc(0) Or 512
            End If

            mRtu.Write_Single_Register(27, word)

            mCom.Serial_Close()

            ' outpVal is updated from the output percentage text only after a successful write.
            outpVal = txtOutPerc.Text

            Timer5.Start()

        Catch ex As Exception

            ' Any exception from open, read or write runs the same cleanup as the no-reply path
            ' and restarts polling.
            endBtnAutMan()

            Timer5.Start()
        End Try


    End Sub


    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' The timer is stopped while rcvTestK121 runs so a slow exchange cannot cause re-entrant
        ' ticks; it restarts whatever the result.
        Timer5.Stop()
        If rcvTestK121() Then
            Timer5.Start()
        Else
            Timer5.Start()
        End If
        pBarTestK121.Value = 0
    End Sub

    ''' <summary>
    ''' Moves the wizard to state 5 with device 3, disables btnAvanti, enables btnIndietro and
    ''' switches to offline status.
    ''' </summary>
    Private Sub btnK121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnK121.Click
        stato = 5
        nuovaTab()
        btnAvanti.Enabled = False
        btnIndietro.Enabled = True
        device = 3
        customDevice()
        setStatoOffline()
    End Sub

    ''' <summary>
    ''' Maps the K121 input type to a code from 100 to 108, chooses the X range, units and
    ''' interpolation mode for it, loads the stored points and opens the custom sensor editor. The Y
    ''' range is fixed at -3276.8 to 3276.7.
    ''' </summary>
    Private Sub btnLinK121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinK121.Click
        Dim stringa As String
        Dim umX As String
        Dim umY As String

        Dim tt As Integer        ' 0= mV, 1= Ohm, 2=  Perc, 3=user
        Dim vv As Integer
        Dim cj As Integer        ' cj=0,sched=0  off
        Dim iv As Integer        ' cj=1,sched=1  interpola ohm
        Dim cjc_en As Boolean

        Dim max_yin As Single = 3276.7F    'valore massimo campo di misura
        Dim min_yin As Single = -3276.8F   'valore minimo campo di misura
        Dim max_xorig As Single
        Dim min_xorig As Single


        Dim cjc_xin() As Single   'segmenti cjc
        Dim cjc_yin() As Single   'segmenti cjc

        vv = sensorsValueK121(Inpt_typeK121.SelectedIndex)

        stringa = Inpt_typeK121.SelectedItem


        ' A code outside 100 to 108 leaves the units as Nothing and the X range at 0 to 0.
        If (vv = 100) Then
            tt = 3
            iv = 3
            min_xorig = -150.0
            max_xorig = 150.0
            umX = "mV"
            umY = "mV"

        ElseIf (vv = 101) Then
            tt = 2
            iv = 1
            min_xorig = 0.0
            max_xorig = 400.0
            umX = "Ohm"
            umY = "°C"

        ElseIf (vv = 102) Then
            tt = 2
            iv = 1
            min_xorig = 0.0
            max_xorig = 1800.0
            umX = "Ohm"
            umY = "°C"

        ElseIf (vv = 103) Then
            tt = 3
            iv = 1
            min_xorig = -150.0
            max_xorig = 150.0
            umX = "mV"
            umY = "°C"
        ElseIf (vv = 104) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 100.0
            umX = "%"
            umY = "%"

        ElseIf (vv = 105) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 400.0
            umX = "Ohm"
            umY = "Ohm"

        ElseIf (vv = 106) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 1800.0
            umX = "Ohm"
            umY = "Ohm"

        ElseIf (vv = 107) Then
            tt = 0
            iv = 0
            min_xorig = -3000.0
            max_xorig = 3000.0
            umX = "mV"
            umY = "mV"

        ElseIf (vv = 108) Then
            tt = 0
            iv = 0
            min_xorig = -2400.0
            max_xorig = 2400.0
            umX = "uA"
            umY = "uA"

        End If

        Dim xx As Single()   'segmenti
        Dim yy As Single()   'segmenti
        Dim cjc_xx As Single()   'segmenti
        Dim cjc_yy As Single()   'segmenti


        ReDim xx(-1)
        ReDim yy(-1)
        ReDim cjc_xx(-1)
        ReDim cjc_yy(-1)

        Dim flag(-1) As Integer      'max.10 valori +1 per il grado +1 per interpola
        Dim grado As Integer
        Dim interp As Integer
        Dim sfile As String

        ' The INI holds the points file name relative to the INI folder; Path.Combine keeps a
        ' rooted name as it is.
        sfile = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyPunti, "")
        sfile = Path.Combine(Path.GetDirectoryName(inifile), sfile)
        loadPunti(sfile, xx, yy, flag, grado, interp)

        Dim cjcFile As String

        cjc_en = False
        ' Only code 103 loads CJC points and reads the CJC combo; any other code passes empty CJC
        ' arrays with CJC disabled.
        If vv = 103 Then
            ' termocoppie devo settare flag per CJC
            cjcFile = clsINI.INI_LEGGI(inifile, Inpt_typeK121.SelectedItem, keyPuntiCJC, "")
            cjcFile = Path.Combine(Path.GetDirectoryName(inifile), cjcFile)
            loadPuntiCJC(cjcFile, cjc_xx, cjc_yy)
            ' CJC is enabled for every combo entry except the first.
            If cmbCJCK121.SelectedIndex = 0 Then
                cjc_en = False
            Else
                cjc_en = True
            End If
        End If

        Dim sencfg As frmSensorCustom
        sencfg = New frmSensorCustom(Me, Inpt_typeK121.SelectedItem, tt, iv, min_xorig, max_xorig, min_yin, max_yin, umX, umY, xx, yy, flag, grado, cjc_en, cjc_xx, cjc_yy, vv, interp)
        If sencfg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The configuration is saved only on OK, before the scale check.
            saveCfgCustom(sencfg, Inpt_typeK121.SelectedItem, vv)
            checkScalaStato19()
        End If

    End Sub

    ''' <summary>
    ''' Expects a header line whose comma-separated fields 1 and 2 are the degree and interpolation,
    ''' a second line that is skipped, then one "x;y;flag" line per point. A 5-line file yields 3
    ''' points.
    ''' </summary>
    Private Sub loadPunti(ByVal fname As String, ByRef px As Single(), ByRef py As Single(), ByRef pseg As Integer(), _
                          ByRef pgrado As Integer, ByRef pinterp As Integer)
        Dim lines As String()
        Dim pc As String()
        Try
            lines = File.ReadAllLines(fname)
            pgrado = lines(0).Split(",")(1)
            pinterp = lines(0).Split(",")(2)
            ReDim px(lines.Length - 3)
            ReDim py(lines.Length - 3)
            ReDim pseg(lines.Length - 3)
            ' A line with fewer than three fields, such as a blank trailing line, throws and sends
            ' the whole load to the fallback.
            For i As Integer = 2 To lines.Length - 1
                pc = lines(i).Split(";")
                px(i - 2) = toStrFloat(pc(0))
                py(i - 2) = toStrFloat(pc(1))
                pseg(i - 2) = pc(2)
            Next
        Catch ex As Exception
            ' Any failure, including a missing file, leaves one point (0,0) with flag 1 and degree
            ' 1. pinterp keeps whatever value it had by then.
            pgrado = 1
            ReDim px(0)
            px(0) = 0.0
            ReDim py(0)
            py(0) = 0.0
            ReDim pseg(0)
            pseg(0) = 1
        End Try

    End Sub

    ''' <summary>
    ''' Same layout as loadPunti, but without the flag column; the header line is not read. Any
    ''' failure leaves both arrays empty.
    ''' </summary>
    Public Sub loadPuntiCJC(ByVal fname As String, ByRef px As Single(), ByRef py As Single())
        Dim lines As String()
        Dim pc As String()
        Try
            lines = File.ReadAllLines(fname)
            ReDim px(lines.Length - 3)
            ReDim py(lines.Length - 3)
            For i As Integer = 2 To lines.Length - 1
                pc = lines(i).Split(";")
                px(i - 2) = toStrFloat(pc(0))
                py(i - 2) = toStrFloat(pc(1))
            Next
        Catch ex As Exception
            ReDim px(-1)
            ReDim py(-1)
        End Try

    End Sub


    Private Sub saveCfgCustom(ByRef f As frmSensorCustom, ByVal s As String, ByVal sv As Integer)
        Dim dataFile As String
        Dim cfg_file As String
        Dim cjc_file As String

        dataFile = clsINI.INI_LEGGI(inifile, s, keyFile, "")
        dataFile = Path.Combine(Path.GetDirectoryName(inifile), dataFile)

        cfg_file = clsINI.INI_LEGGI(inifile, s, keyPunti, "")
        cfg_file = Path.Combine(Path.GetDirectoryName(inifile), cfg_file)

        cjc_file = clsINI.INI_LEGGI(inifile, s, keyPuntiCJC, "")
        cjc_file = Path.Combine(Path.GetDirectoryName(inifile), cjc_file)

        Dim stype As Integer
        stype = CInt(clsINI.INI_LEGGI(inifile, s, keyType, ""))
        Dim lconf(56) As String

        'name, type, enable, inputtype, outputtype, grado, interp, null,null, TC segmenti, TC punti, TC punti CJC, CRC
        lconf(0) = String.Format("""{0}"",{1}", s, sv)


        Dim gr As Integer
        ' Packs the segment count in the high byte and the degree in the low byte. Example: 2
        ' polynomials of degree 3 give 0x0203, and stype 2 with code 103 gives 0x0267, printed as
        ' "00203H,00267H".
        gr = (f.polys.Count * 256) + f.grado
        Dim tsv As Integer
        tsv = stype * 256 + sv
        lconf(1) = stampaFloat(gr, tsv)

        lconf(2) = stampaFloat(f.scalaxmin)
        lconf(3) = stampaFloat(f.scalaxmax)

        Dim i, j As Integer
        Dim idx As Integer

        j = 4
        i = 0
        Dim arr As ArrayList

        Do While (i < 4)
            If i < f.max_segs.Count Then
                lconf(j) = stampaFloat(CSng(f.max_segs(i)))
            Else
                lconf(j) = stampaFloat(0, 0)
            End If

            j = j + 1
            idx = 0
            Do While (idx < 11)
                If f.existDato(i, idx) Then
                    arr = DirectCast(f.polys(i), ArrayList)
                    lconf(j) = stampaFloat(CSng(arr(idx)))
                Else
                    lconf(j) = stampaFloat(0, 0)
                End If

                j = j + 1
                idx = idx + 1
            Loop

            i = i + 1
        Loop

        'punti CJC termocuppia
        arr = f.pcjc
        idx = 0
        Do While (idx < 4)
            If sv = 103 And arr IsNot Nothing Then
                lconf(j) = stampaFloat(CSng(arr(idx)))
            Else
                lconf(j) = stampaFloat(0, 0)
            End If
            j = j + 1
            idx = idx + 1
        Loop

        lconf(56) = getCRC(lconf)
        File.WriteAllLines(dataFile, lconf)

        ' The Y scale limits are stored with '.' as separator whatever the culture, matching what
        ' toStrFloat expects when they are read back.
        clsINI.INI_SCRIVI(inifile, s, keyScaleMin, fromStrFloat(f.scalaymin, "{0}"))
        clsINI.INI_SCRIVI(inifile, s, keyScaleMax, fromStrFloat(f.scalaymax, "{0}"))

        f.saveCfgFile(cfg_file)
        If sv = 103 Then
            f.saveCfgFileCJC(cjc_file)
        End If
    End Sub

    Private Function stampaFloat(ByVal ws As Integer, ByVal wd As Integer) As String
        ' X4 sets a minimum of four digits, so getCRC, which reads exactly four digits after the
        ' leading "0", needs words from 0 to FFFF. Example: 515 and 615 print as "00203H,00267H".
        Return String.Format("0{0:X4}H,0{1:X4}H", ws, wd)
    End Function

    Private Function stampaFloat(ByVal f As Single) As String
        Dim vv(1) As Integer

        ' setFloat fills two integer words from the single, and they are printed in index order.
        setFloat(vv, 0, f)
        Return stampaFloat(vv(0), vv(1))
    End Function

    Private Function toYscale(ByVal yv As Double, ByVal tt As Integer) As Integer
        ' CInt rounds to nearest with ties to even, e.g. 2.5 gives 2 and 3.5 gives 4.
        Return CInt(yv * 1)
    End Function

    Private Sub Str_to_Bytes(ByRef b As Integer(), ByVal pos As Integer, ByRef s As String)
        Dim v As Integer

        ' Skips the leading "0" and parses the next four hex digits, so "00203H" stores 515.
        v = Int32.Parse(s.Substring(1, 4), System.Globalization.NumberStyles.HexNumber)
        b(pos) = v
    End Sub

    Private Function getCRC(ByRef linee As String()) As String
        Dim data(109) As Integer
        Dim i, idx As Integer
        Dim res As Integer
        Dim wline() As String

        i = 1
        Do While (i < 56)
            wline = linee(i).Split(",")
            Str_to_Bytes(data, (108 - (i - 1) * 2) + 1, wline(0))
            Str_to_Bytes(data, (108 - (i - 1) * 2), wline(1))
            i = i + 1
        Loop

        res = CRC_16(data, 110, 1)
        ' The CRC is formatted like the data words so it reads as another hex line.
        Return String.Format("0{0:X4}H", res)
    End Function

    Public Function fromStrFloat(ByVal v As Double, ByVal fmt As String) As String
        Dim r As String
        Dim cds As String

        ' Formats in the current culture, then swaps its separator for '.'. For example, 12.5
        ' formatted as "12,5" under a comma culture is returned as "12.5".
        r = String.Format(fmt, v)

        cds = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator

        If Not cds = "." Then
            r = r.Replace(cds, ".")
        End If

        Return r
    End Function

    ''' <summary>
    ''' Returns a string, not a number: the inverse of fromStrFloat. It turns "12.5" into "12,5"
    ''' under a comma culture so that an implicit numeric conversion parses it.
    ''' </summary>
    Public Function toStrFloat(ByVal s As String) As String
        Dim r As String
        Dim cds As String

        r = s
        cds = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator
        If Not cds = "." Then
            r = s.Replace(".", cds)
        End If

        Return r
    End Function

    ''' <summary>
    ''' Same flow as btnLinK121_Click, but driven by Inpt_type, sensorsValue and cmbCJC, and ending
    ''' with checkScalaStato10.
    ''' </summary>
    Private Sub btnLinT121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLinT121.Click
        Dim stringa As String
        Dim umX As String
        Dim umY As String

        Dim tt As Integer        ' 0= mV, 1= Ohm, 2=  Perc, 3=user
        Dim vv As Integer
        Dim cj As Integer        ' cj=0,sched=0  off
        Dim iv As Integer        ' cj=1,sched=1  interpola ohm
        Dim cjc_en As Boolean

        Dim max_yin As Single = 3276.7F    'valore massimo campo di misura
        Dim min_yin As Single = -3276.8F   'valore minimo campo di misura
        Dim max_xorig As Single
        Dim min_xorig As Single
        Dim max_xout As Single
        Dim min_xout As Single

        Dim cjc_xin() As Single   'segmenti cjc
        Dim cjc_yin() As Single   'segmenti cjc


        vv = sensorsValue(Inpt_type.SelectedIndex)

        stringa = Inpt_type.SelectedItem


        If (vv = 100) Then
            tt = 3
            iv = 3
            min_xorig = -150.0
            max_xorig = 150.0
            umX = "mV"
            umY = "mV"

        ElseIf (vv = 101) Then
            tt = 2
            iv = 1
            min_xorig = 0.0
            max_xorig = 400.0
            umX = "Ohm"
            umY = "°C"

        ElseIf (vv = 102) Then
            tt = 2
            iv = 1
            min_xorig = 0.0
            max_xorig = 1800.0
            umX = "Ohm"
            umY = "°C"

        ElseIf (vv = 103) Then
            tt = 3
            iv = 1
            min_xorig = -150.0
            max_xorig = 150.0
            umX = "mV"
            umY = "°C"
        ElseIf (vv = 104) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 100.0
            umX = "%"
            umY = "%"

        ElseIf (vv = 105) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 400.0
            umX = "Ohm"
            umY = "Ohm"

        ElseIf (vv = 106) Then
            tt = 2
            iv = 2
            min_xorig = 0.0
            max_xorig = 1800.0
            umX = "Ohm"
            umY = "Ohm"

        ElseIf (vv = 107) Then
            tt = 0
            iv = 0
            min_xorig = -3000.0
            max_xorig = 3000.0
            umX = "mV"
            umY = "mV"

        ElseIf (vv = 108) Then
            tt = 0
            iv = 0
            min_xorig = -2400.0
            max_xorig = 2400.0
            umX = "uA"
            umY = "uA"

        End If

        Dim xx As Single()   'segmenti
        Dim yy As Single()   'segmenti
        Dim cjc_xx As Single()   'segmenti
        Dim cjc_yy As Single()   'segmenti

        ReDim xx(-1)
        ReDim yy(-1)
        ReDim cjc_xx(-1)
        ReDim cjc_yy(-1)

        Dim flag(-1) As Integer      'max.10 valori +1 per il grado +1 per interpola
        Dim grado As Integer
        Dim interp As Integer
        Dim sfile As String

        sfile = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyPunti, "")
        sfile = Path.Combine(Path.GetDirectoryName(inifile), sfile)
        loadPunti(sfile, xx, yy, flag, grado, interp)

        Dim cjcFile As String
        cjc_en = False
        If vv = 103 Then
            ' termocoppie devo settare flag per CJC
            cjcFile = clsINI.INI_LEGGI(inifile, Inpt_type.SelectedItem, keyPuntiCJC, "")
            cjcFile = Path.Combine(Path.GetDirectoryName(inifile), cjcFile)
            loadPuntiCJC(cjcFile, cjc_xx, cjc_yy)
            If cmbCJC.SelectedIndex = 0 Then
                cjc_en = False
            Else
                cjc_en = True
            End If
        End If

        Dim sencfg As frmSensorCustom
        sencfg = New frmSensorCustom(Me, Inpt_type.SelectedItem, tt, iv, min_xorig, max_xorig, _
                                     min_yin, max_yin, umX, umY, xx, yy, flag, grado, cjc_en, cjc_xx, cjc_yy, vv, interp)
        If sencfg.ShowDialog = Windows.Forms.DialogResult.OK Then
            saveCfgCustom(sencfg, Inpt_type.SelectedItem, vv)
            checkScalaStato10()
        End If

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Only one existing BMP or JPG file can be picked, starting in wkdir.
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.Multiselect = False
        ofd.Title = My.Resources.SelLoadFileLogo
        ofd.InitialDirectory = wkdir
        ofd.Filter = "BMP JPG |*.bmp;*.jpg"

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                ' Whatever format is picked, it is copied unconverted under the fixed name
                ' mylogo.bmp next to the INI file, overwriting any earlier logo. A failed copy is
                ' reported.
                File.Copy(ofd.FileName, Path.Combine(Path.GetDirectoryName(inifile), "mylogo.bmp"), True)
            Catch ex As Exception
                visualizzaMsgErrore(My.Resources.ErrSaveFile)

            End Try
        End If

    End Sub

    Private Sub ComboBoxVersioneFW_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVersioneFW.SelectedIndexChanged
        ' The first entry selects the old firmware layout, which shows the fault flag combo and
        ' hides the fail output controls; any other entry does the reverse.
        If ComboBoxVersioneFW.SelectedIndex = 0 Then
            newfw = 0
            Labelfail.Visible = False
            mAOut_on_fail.Visible = False
            lblUnitOffset.Visible = False
            LabelFailFlag.Visible = True
            cmbOutFault.Visible = True
        Else
            ' While fw_old_connect is 1, choosing another entry is undone. Setting the index back
            ' to 0 raises this event again, which applies the first-entry layout.
            If fw_old_connect = 1 Then
                ComboBoxVersioneFW.SelectedIndex = 0
                Exit Sub
            End If
            newfw = 1
            Labelfail.Visible = True
            mAOut_on_fail.Visible = True
            lblUnitOffset.Visible = True
            LabelFailFlag.Visible = False
            cmbOutFault.Visible = False

        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer components are disposed only on an explicit Dispose, not during
        ' finalization.
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

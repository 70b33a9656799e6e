' Lets the user edit a set of x–y calibration points (°C against mV by default), fit one
' polynomial through them and hand the result back to the calling form. Points live in the
' UcPunti1 control, in segment 1. Every edit, load or failed fit clears oked, which checkOked
' turns into disabled OK and Report buttons and ridisegnaGrafico turns into a points-only plot.
' btnAggiorna_Click builds the coefficients with calcPoly, stores them in polys(0), then sets oked
' so the fitted curve is drawn. Callers read the result afterwards through polys, grado, existDato
' and the scala functions, since OK only hides the form.
Imports ZedGraph
Imports MatrixLibrary

Public Class frmCustomCJC

#Region "Public"


    ''' <summary>
    ''' Decimal places for x and y, used for the axis format strings (f1 and f2 here) and passed to
    ''' each point and to the point-entry dialog.
    ''' </summary>
    Public _ncifrex As Integer
    Public _ncifrey As Integer
    ''' <summary>
    ''' Initial fixed axis range and the limits handed to the point-entry dialog; the plot switches
    ''' to auto-scaling on its first redraw.
    ''' </summary>
    Public _scalaMinX As Single
    Public _scalaMaxX As Single
    Public _scalaMinY As Single
    Public _scalaMaxY As Single
    Public _unitx As String
    Public _unity As String
    Public titolo As String
    Public frmSensor As frmSensorCustom
    Public frmMain As FormProceduraGuidata

    ''' <summary>
    ''' True only while polys holds a fit of the current points; gates the OK and Report buttons and
    ''' the drawing of the fitted curve.
    ''' </summary>
    Public oked As Boolean

    ''' <summary>
    ''' Only index 0 is filled, by btnAggiorna_Click; it is Nothing until that handler first runs,
    ''' and its coefficients are in ascending powers of x*256.
    ''' </summary>
    Public polys As ArrayList ' delle ArrayList(Of Single)
#End Region

    Public Sub New(ByRef f As FormProceduraGuidata, ByRef f2 As frmSensorCustom, ByRef px() As Single, ByRef py() As Single)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        frmMain = f
        frmSensor = f2

        ' assegnamento variabili Pubbliche
        _ncifrex = 1
        _ncifrey = 2
        _scalaMinX = -40
        _scalaMaxX = 90
        _scalaMinY = -150
        _scalaMaxY = 150
        _unitx = "°C"
        _unity = "mV"
        titolo = Me.Text
        ' formattazione grafico
        With zgc.GraphPane

            .Title.FontSpec.Size = 12
            .IsFontsScaled = False
            .Legend.IsVisible = False
            .Title.Text = titolo
            .Title.IsVisible = True
            .IsFontsScaled = False
            .XAxis.Title.Text = _unitx
            .XAxis.Title.FontSpec.Size = 10
            .XAxis.Title.FontSpec.IsBold = True
            .XAxis.Type = AxisType.Linear

            'impostazioni griglie X
            .XAxis.MajorGrid.IsVisible = True
            .XAxis.MinorGrid.IsVisible = False

            'formato scala degli assi X e Y
            Dim fmtx As String = String.Format("f{0}", _ncifrex)
            .XAxis.Scale.Format = fmtx
            .XAxis.Scale.MajorStepAuto = True
            .XAxis.Scale.FontSpec.Size = 9

            .XAxis.IsAxisSegmentVisible = True
            .XAxis.Scale.MaxAuto = False
            .XAxis.Scale.MinAuto = False
            .XAxis.Scale.Min = _scalaMinX
            .XAxis.Scale.Max = _scalaMaxX

            .YAxis.Title.Text = _unity
            .YAxis.Title.FontSpec.Size = 10
            .YAxis.Title.FontSpec.IsBold = True
            .YAxis.Type = AxisType.Linear
            Dim fmty As String = String.Format("f{0}", _ncifrey)
            .YAxis.Scale.Format = fmty
            .YAxis.MajorGrid.IsVisible = True
            .YAxis.MinorGrid.IsVisible = False
            .YAxis.MinorTic.IsInside = True
            .YAxis.MajorTic.IsInside = True
            .YAxis.Scale.MajorStepAuto = True
            .YAxis.Scale.MinorStepAuto = True
            .YAxis.Scale.FontSpec.Size = 9
            .YAxis.MajorGrid.IsZeroLine = False

            .YAxis.MajorTic.IsOpposite = False
            .YAxis.MinorTic.IsOpposite = False
            .YAxis.Scale.MaxAuto = False
            .YAxis.Scale.MinAuto = False
            .YAxis.Scale.Min = _scalaMinY
            .YAxis.Scale.Max = _scalaMaxY
        End With
        'assegnamento Unit� di Misura User Control Punto
        Me.UcPunti1.lblX.Text = _unitx
        Me.UcPunti1.lblY.Text = _unity

        ' inserisco i punti nell'User Control Punti
        For i As Integer = 0 To px.Length - 1
            Me.UcPunti1.addPunto(px(i), py(i), _ncifrex, _ncifrey, 1)
        Next

        ' Starts unfitted even when points are given, so OK stays disabled until the user runs the
        ' fit.
        oked = False
        checkOked()

        UcPunti1.mostra()
        ridisegnaGrafico()
        btnDel.Enabled = False
        zgc.AxisChange()
        zgc.Refresh()


    End Sub

    ''' <summary>
    ''' Rebuilds the plot from scratch: the points as symbols, then, only when oked is set, the
    ''' fitted polynomial as a line over the segment-1 points.
    ''' </summary>
    Private Sub ridisegnaGrafico()
        ' ridisegno grafico
        With zgc.GraphPane
            .CurveList.Clear()

            Dim list As New PointPairList

            For i As Integer = 0 To UcPunti1.punti.Count - 1
                Dim mioPunto As ucPunto = UcPunti1.punti.Item(i)
                list.Add(mioPunto.x, mioPunto.y)
            Next
            Dim myCurve As LineItem = .AddCurve("", list, Color.Blue, SymbolType.Circle)
            myCurve.IsY2Axis = False
            myCurve.YAxisIndex = 0
            myCurve.Line.IsSmooth = False
            myCurve.Line.Width = 1
            myCurve.Line.IsVisible = False


            If oked Then
                'array con porzione di polinomio 
                Dim pp As ArrayList = UcPunti1.puntiDelSeg(1)
                Dim x0 As Single = DirectCast(pp(0), ucPunto).x
                ' Samples 11 evenly spaced x values from the first to the last segment-1 point,
                ' e.g. points at -40 and 90 give passo 13 and x = -40, -27, ..., 90.
                Dim passo As Single = (DirectCast(pp(pp.Count - 1), ucPunto).x - x0) / 10
                'creazione curva interpolante
                Dim plist As New PointPairList
                For i As Integer = 0 To 10
                    Dim xi As Single = x0 + passo * i

                    ' The fit was built on x*256, so the same scale must be applied here or the
                    ' curve would not match the points.
                    plist.Add(xi, 1 * Me.polyValue(0, xi * 256))
                Next

                Dim myCurve2 As LineItem = .AddCurve("", plist, Color.Blue, SymbolType.None)
                myCurve2.IsY2Axis = False
                myCurve2.YAxisIndex = 0
                myCurve2.Line.IsSmooth = False
                myCurve2.Line.Width = 1
                myCurve2.Line.IsVisible = True

            End If

            ' Auto-scaling replaces the fixed ranges set in the constructor so that all points and
            ' the curve fit in the view.
            .YAxis.Scale.MaxAuto = True
            .YAxis.Scale.MinAuto = True
            .XAxis.Scale.MaxAuto = True
            .XAxis.Scale.MinAuto = True
        End With
        zgc.AxisChange()
        zgc.Refresh()


    End Sub

    ''' <summary>
    ''' The form is hidden rather than disposed, so the caller can still read polys and the points
    ''' after the dialog returns.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        DialogResult = Windows.Forms.DialogResult.OK
        Hide()

    End Sub

    ''' <summary>
    ''' btnDel edits the selected point, so it is enabled only while a point is selected.
    ''' </summary>
    Private Sub UcPunti1_selezionato(ByVal b As Boolean) Handles UcPunti1.selezionato
        btnDel.Enabled = b
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'apre finestra di dialogo per inserimento nuovo punto
        Dim f As New frmPuntoXY(_ncifrex, _ncifrey, _scalaMinX, _scalaMaxX, _scalaMinY, _scalaMaxY, _unitx, _unity, 1)
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            'se inserimento andato a buon fine
            'verifica se il punto appartiene al segmento giusto.
            If UcPunti1.verificaSegmento(f.x, f.seg) Then
                'se si pu� aggiungere
                UcPunti1.addPunto(f.x, f.y, _ncifrex, _ncifrey, f.seg)
                oked = False
                checkOked()
                UcPunti1.mostra()
                ridisegnaGrafico()
            Else
                frmMain.visualizzaMsgErrore(My.Resources.errSegmento)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The edit removes the selected point and adds a new one from the dialog values, placed in
    ''' segment f.seg; the previous fit is then invalid.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        'modifica sul punto selezionato
        Dim f As New frmPuntoXY(_ncifrex, _ncifrey, _scalaMinX, _scalaMaxX, _scalaMinY, _scalaMaxY, _unitx, _unity, 1)

        Dim old As ucPunto = UcPunti1.getSelezionato
        f.numX.Value = old.x
        f.numY.Value = old.y
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            UcPunti1.del_selezionato()
            UcPunti1.addPunto(f.x, f.y, _ncifrex, _ncifrey, f.seg)
            oked = False
            checkOked()
            UcPunti1.mostra()
            ridisegnaGrafico()
        End If

    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        'carica configurazione da file
        Dim f As New OpenFileDialog
        f.CheckFileExists = True
        f.Multiselect = False
        f.Title = My.Resources.SelLoadFile
        f.Filter = "txt (*.txt) |*.txt"

        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            'carica configurazione
            Dim filename As String = f.FileName
            loadCfgDaFile(filename)
            ' A freshly loaded point set invalidates any earlier fit.
            oked = False
            checkOked()
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'scelta file su cui salvare
        Dim f As New SaveFileDialog
        f.Title = My.Resources.SelSaveFile
        f.Filter = "txt (*.txt)|*.txt"
        If f.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim filename As String = f.FileName
            If IO.File.Exists(filename) Then
                IO.File.Delete(filename)
            End If
            'procedura di salvataggio
            Me.saveCfgFile(filename)
        End If

    End Sub
    '''<summary>
    '''carica i punti dal file specificato
    '''</summary>
    '''<param name="f">percorso file da caricare</param>
    '''<remarks></remarks>
    Private Sub loadCfgDaFile(ByVal f As String)

        Try
            ' The first two lines are the header written by saveCfgFile and are skipped. Each
            ' later line is split on ';' and only its first two fields are read, so a saved
            ' segment number is ignored and every point goes to segment 1.
            Dim linee As String() = IO.File.ReadAllLines(f)
            UcPunti1.delAll()
            ' Runs to Length - 3 so that index 2 + i reaches the last line; a file with only the
            ' header yields no points.
            For i As Integer = 0 To linee.Length - 3
                Dim punti As String = linee.GetValue(2 + i)
                Dim element() As String = punti.Split(";")
                ' Points files use ".", as the sensor's CJC file (saveCfgFileCJC), whatever the culture.
                Dim x As Single = CSng(frmMain.toStrFloat(element(0)))
                Dim y As Single = CSng(frmMain.toStrFloat(element(1)))
                Dim seg As Integer = 1

                UcPunti1.addPunto(x, y, _ncifrex, _ncifrey, seg)
            Next
        Catch ex As Exception
            ' Any unreadable line discards all points, not just the bad one, and says so.
            UcPunti1.delAll()
            frmMain.visualizzaMsgErrore(My.Resources.ErrLoadFile)
        End Try


        ' Runs after both success and failure, so the list and the plot reflect what was actually
        ' loaded.
        UcPunti1.mostra()
        ridisegnaGrafico()

    End Sub

    '''<summary>
    '''salva la configurazione dei punti nel file specificato
    '''</summary>
    '''<param name="f">nome file</param>
    '''<remarks></remarks>
    Public Sub saveCfgFile(ByVal f As String)
        Try
            ' An upper bound of Count + 1 gives Count + 2 lines: two header lines plus one line
            ' per point.
            Dim linee(UcPunti1.punti.Count + 1) As String
            'scrittura numero punti
            linee(0) = String.Format("{0}", UcPunti1.punti.Count - 1)
            linee(1) = String.Format("{0}", 1) 'numero componenti (x,y)
            For i As Integer = 0 To UcPunti1.punti.Count - 1
                Dim mioPunto As ucPunto = UcPunti1.punti(i)
                ' Each point line is x;y;seg, the layout loadCfgDaFile splits on ';'.
                Dim s As String = String.Format("{0};{1};{2}", frmMain.fromStrFloat(mioPunto.x, "{0}"), frmMain.fromStrFloat(mioPunto.y, "{0}"), mioPunto.seg)
                linee(2 + i) = s
            Next
            IO.File.WriteAllLines(f, linee)
        Catch ex As Exception
            frmMain.visualizzaMsgErrore(My.Resources.ErrSaveFile)
        End Try

    End Sub

    Private Sub numInizioScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' No tells the caller the user left without accepting; as with OK, the form is hidden and not
    ''' disposed.
    ''' </summary>
    Private Sub btnErr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErr.Click
        DialogResult = Windows.Forms.DialogResult.No
        Hide()

    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        pBar.Value = 10
        pBar.Visible = True
        ' polys is rebuilt on each run, so a failed run leaves no earlier coefficients behind.
        polys = New ArrayList(1)
        Try
            Dim pp As ArrayList = UcPunti1.puntiDelSeg(1)
            ' Between 2 and 12 points are accepted. The degree is always count - 1, so with
            ' distinct x values the polynomial passes through every point, e.g. 4 points give a
            ' cubic.
            If (pp.Count < 2 Or pp.Count > 12) Then
                frmMain.visualizzaMsgErrore(My.Resources.errPolyCJC)
                pBar.Visible = False
                oked = False
                checkOked()
                Exit Sub
            End If
            polys.Add(New ArrayList())

            ' Passing count - 1 also meets calcPoly's need that g + 1 equal the number of points.
            polys(0) = calcPoly(pp, pp.Count - 1)
            pBar.Value = pBar.Value + 20

            pBar.Value = 100
            pBar.Visible = False
            oked = True
            checkOked()
            ridisegnaGrafico()
        Catch ex As Exception
            frmMain.visualizzaMsgErrore(My.Resources.errPolyCJC)
            pBar.Value = 100
            pBar.Visible = False
            oked = False
            checkOked()
            ridisegnaGrafico()
            Exit Sub
        End Try
    End Sub

    Public Sub checkOked()
        If oked Then
            btnOK.Enabled = True
            btnReport.Enabled = True
        Else
            btnOK.Enabled = False
            btnReport.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Least-squares normal equations in matrix form: SX(r, c) is the sum of (x*256)^(r+c) and
    ''' SY(r) is the sum of y·(x*256)^r, solved for g + 1 coefficients.
    ''' </summary>
    Private Function calcPoly(ByRef punti As ArrayList, ByVal g As Integer) As ArrayList
        'calcolo coefficienti polinomio
        'restituisce un'arraylist con i coefficienti
        Dim res As New ArrayList

        Dim SX As New Matrix(g + 1, g + 1)
        Dim SY As New Matrix(g + 1, 1)
        'colonna matrice tutti 1
        SX(0, 0) = g + 1
        For c As Integer = 1 To g
            SX(0, c) = sum_x(punti, c)
        Next
        'l'altra colonna S(y).
        SY(0, 0) = sum_y(punti, 0)

        'riempimento della diagonale e delle colonne
        For r As Integer = 1 To g

            ' Each row is the previous row shifted left by one, plus a new last element. For g = 2
            ' this gives rows [3, Σx, Σx²], [Σx, Σx², Σx³] and [Σx², Σx³, Σx⁴], with x scaled by
            ' 256.
            For c As Integer = 1 To g
                SX(r, c - 1) = SX(r - 1, c)
            Next
            SX(r, g) = sum_x(punti, g + r)
            SY(r, 0) = sum_y(punti, r)
        Next

        'risoluzione del sistema
        Dim result As New Matrix(g + 1, 1)
        ' Solves SX·c = SY by inverting SX; result(i, 0) is the coefficient of (x*256)^i and is
        ' stored as Single.
        result = Matrix.Inverse(SX)
        result = Matrix.Multiply(result, SY)

        For i As Integer = 0 To g
            res.Add(CSng(result(i, 0)))
        Next
        Return res
    End Function

    ''' <summary>
    ''' Sum over the points of (x*256)^n; with n = 0 it gives the point count.
    ''' </summary>
    Private Function sum_x(ByRef punti As ArrayList, ByVal n As Integer) As Double
        Dim r As Double = 0
        Dim p As ucPunto
        For j = 0 To punti.Count - 1
            p = punti(j)
            r = r + Math.Pow((p.x * 256), n)
        Next
        Return r
    End Function

    ''' <summary>
    ''' Sum over the points of y·(x*256)^n, the right-hand side of the normal equations.
    ''' </summary>
    Private Function sum_y(ByRef punti As ArrayList, ByVal n As Integer) As Double
        Dim r As Double = 0
        Dim p As ucPunto
        For j = 0 To punti.Count - 1
            p = punti(j)
            r = r + (p.y / 1) * Math.Pow((p.x * 256), n)
        Next
        Return r
    End Function

    ''' <summary>
    ''' x must already be scaled by 256; s selects the entry of polys, and coefficient i multiplies
    ''' x^i.
    ''' </summary>
    Private Function polyValue(ByVal s As Integer, ByVal x As Single) As Single
        'calcolo della y dai coefficienti
        Dim r As Double = 0
        Dim pp As ArrayList = CType(Me.polys.Item(s), ArrayList)
        For i As Integer = 0 To pp.Count - 1
            r = r + (pp(i) * (Math.Pow(x, CDbl(i))))
        Next

        Return CSng(r)
    End Function

    ''' <summary>
    ''' Largest coefficient count among polys plus 2, e.g. one fit of 4 points gives 6; with polys
    ''' empty it returns 1, and before any fit polys is Nothing.
    ''' </summary>
    Public Function grado() As Integer
        Dim r As Integer = -1
        For i As Integer = 0 To Me.polys.Count - 1
            Dim pp As ArrayList = CType(Me.polys(i), ArrayList)
            If pp.Count > r Then r = pp.Count
        Next
        Return r + 2
    End Function

    ''' <summary>
    ''' x of the first stored point, which is the smallest x only if UcPunti1 keeps its points
    ''' ordered by x; an empty list makes the Item call throw.
    ''' </summary>
    Public Function scalaxmin() As Single
        Return DirectCast((Me.UcPunti1.punti.Item(0)), ucPunto).x
    End Function

    ''' <summary>
    ''' x of the last stored point, with the same ordering and non-empty conditions as scalaxmin.
    ''' </summary>
    Public Function scalaxmax() As Single
        Return DirectCast((Me.UcPunti1.punti.Item(Me.UcPunti1.punti.Count - 1)), ucPunto).x
    End Function
    ''' <summary>
    ''' Linear scan for the smallest y, starting from the first point, so at least one point is
    ''' required.
    ''' </summary>
    Public Function scalaymin() As Single
        Dim punto As ucPunto = CType(Me.UcPunti1.punti.Item(0), ucPunto)
        Dim min As Single = punto.y
        For i As Integer = 1 To Me.UcPunti1.punti.Count - 1
            punto = CType(Me.UcPunti1.punti.Item(i), ucPunto)
            If (min > punto.y) Then min = punto.y
        Next
        Return min
    End Function
    ''' <summary>
    ''' Linear scan for the largest y, under the same conditions as scalaymin.
    ''' </summary>
    Public Function scalaymax() As Single
        Dim punto As ucPunto = CType(Me.UcPunti1.punti.Item(0), ucPunto)
        Dim max As Single = punto.y
        For i As Integer = 1 To Me.UcPunti1.punti.Count - 1
            punto = CType(Me.UcPunti1.punti.Item(i), ucPunto)
            If (max < punto.y) Then max = punto.y
        Next
        Return max
    End Function
    ''' <summary>
    ''' True when polys has an entry i and j is below that entry's coefficient count minus one; with
    ''' 4 coefficients, j from 0 to 2 gives True and 3 gives False.
    ''' </summary>
    Public Function existDato(ByVal i As Integer, ByVal j As Integer) As Boolean
        If (i >= polys.Count) Then Return False
        Dim pp As ArrayList = CType(Me.polys.Item(i), ArrayList)
        If (j >= pp.Count - 1) Then Return False

        Return True
    End Function

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click

        'creo immagine
        Dim img As Image
        ' The report receives a snapshot image of the current plot; both the dialog and the image
        ' are disposed once the modal dialog closes.
        img = Me.zgc.GetImage
        Dim f As New frmReportSensor(img, Me.UcPunti1.punti, Me.UcPunti1.lblX.Text, Me.UcPunti1.lblY.Text, "S")
        f.ShowDialog()
        f.Dispose()
        img.Dispose()


    End Sub



End Class

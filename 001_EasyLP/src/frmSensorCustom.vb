''' <summary>
''' Edits a custom sensor's calibration points, split into numbered segments, fits one polynomial
''' per segment and plots the points with the fitted curves. The constructor loads the points into
''' UcPunti1 and sets up the ZedGraph pane. Most edits (add, delete, load, segment count, degree)
''' clear oked, which keeps OK and Report disabled until btnAggiorna_Click refits polys and
''' max_segs. Fitting uses calcPoly (normal equations solved by matrix inverse, with degree equal to
''' point count minus one) or calcPoly2 (regression of a chosen degree). When ind is 107 or 108, the
''' points and axes are held at ten times the values that fitting and the public getters use, and
''' every path divides or multiplies by 10 to match.
''' </summary>
Public Class frmSensorCustom
    ''' <summary>
    ''' Decimal digits used for the axis label format "f{n}" and for every point added to UcPunti1.
    ''' </summary>
    Public _ncifrex, _ncifrey As Integer
    ''' <summary>
    ''' Axis limits as passed in, except when ind is 107 or 108, where the constructor multiplies
    ''' them by 10 to match the stored points.
    ''' </summary>
    Public _scalaMinX As Single
    Public _scalaMaxX As Single
    Public _scalaMinY As Single
    Public _scalaMaxY As Single
    Public _unitx, _unity As String
    Public titolo As String
    Public cjcOn As Boolean
    ''' <summary>
    ''' Used for error and confirmation messages and for converting numbers to and from text.
    ''' </summary>
    Public frmMain As FormProceduraGuidata
    ''' <summary>
    ''' True only after a successful fit with no invalidating edit since; checkOked mirrors it onto
    ''' OK and Report, and ridisegnaGrafico draws curves only when it is set.
    ''' </summary>
    Public oked As Boolean
    ''' <summary>
    ''' One ArrayList of Single coefficients per segment, where entry i multiplies x^i; it stays
    ''' Nothing until btnAggiorna_Click runs.
    ''' </summary>
    Public polys As ArrayList
    ''' <summary>
    ''' Coefficients copied from the first polynomial of the CJC dialog when that dialog returns OK.
    ''' </summary>
    Public pcjc As ArrayList
    ''' <summary>
    ''' CJC points, filled only when cjcOn; btnCJC_Click reads its first four entries.
    ''' </summary>
    Public cjc_punti As ArrayList
    ''' <summary>
    ''' Holds the sv argument; the values 107 and 108 switch every calculation to divide-by-ten
    ''' mode.
    ''' </summary>
    Public ind As Integer
    ''' <summary>
    ''' X of the last point of each segment, in fit units (already divided by 10 in scaled mode).
    ''' </summary>
    Public max_segs As ArrayList

    ''' <summary>
    ''' px, py and pseg are parallel arrays read by the same index, so py and pseg must be at least
    ''' as long as px; the segment count comes from the last entry of pseg, so an empty pseg throws.
    ''' </summary>
    Public Sub New(ByRef f As FormProceduraGuidata, ByVal tit As String, ByVal ncifrex As Integer, ByVal ncifrey As Integer, ByVal scalaMinX As Single, ByVal scalaMaxX As Single, ByVal scalaMinY As Single, ByVal scalaMaxY As Single, ByVal unitx As String, ByVal unity As String, ByRef px() As Single, ByRef py() As Single, ByRef pseg() As Integer, ByVal pgrado As Integer, ByVal cjc As Boolean, ByRef cjc_px() As Single, ByRef cjc_py() As Single, ByVal sv As Integer, ByVal interpType As Integer)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        '
        frmMain = f
        ind = sv

        _ncifrex = ncifrex
        _ncifrey = ncifrey
        _scalaMinX = scalaMinX
        _scalaMaxX = scalaMaxX
        _scalaMinY = scalaMinY
        _scalaMaxY = scalaMaxY
        ' Example: a passed range of 0 to 50 becomes 0 to 500 for axes and point entry.
        If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
            _scalaMinY = _scalaMinY * 10.0
            _scalaMaxY = _scalaMaxY * 10.0
            _scalaMinX = _scalaMinX * 10.0
            _scalaMaxX = _scalaMaxX * 10.0
        End If

        _unitx = unitx
        _unity = unity
        cjcOn = cjc
        ' In CJC mode refitting stays disabled until btnCJC_Click gets OK from the CJC dialog.
        If cjcOn Then
            btnCJC.Visible = True
            btnAggiorna.Enabled = False
        Else
            btnCJC.Visible = False
            btnAggiorna.Enabled = True
        End If

        titolo = tit
        Dim myPane As ZedGraph.GraphPane = zgc.GraphPane
        myPane.Title.FontSpec.Size = 12.0F
        myPane.IsFontsScaled = False
        myPane.Legend.IsVisible = False                'legenda non visibile
        myPane.Title.Text = titolo
        myPane.Title.IsVisible = True
        myPane.IsFontsScaled = False

        ' X-scala...
        myPane.XAxis.Title.Text = unitx
        myPane.XAxis.Title.FontSpec.Size = 10
        myPane.XAxis.Title.FontSpec.IsBold = True
        myPane.XAxis.Type = ZedGraph.AxisType.Linear
        myPane.XAxis.MajorGrid.IsVisible = True                          'griglia principale visibile
        myPane.XAxis.MinorGrid.IsVisible = False
        ' Two digits gives "f2", so labels such as 12.50.
        Dim xformat As String = String.Format("f{0}", _ncifrex)            'numero di cifre decimali
        myPane.XAxis.Scale.Format = xformat
        myPane.XAxis.Scale.MajorStepAuto = True
        myPane.XAxis.Scale.FontSpec.Size = 9
        myPane.XAxis.IsAxisSegmentVisible = True
        myPane.XAxis.Scale.MaxAuto = False
        myPane.XAxis.Scale.MinAuto = False
        myPane.XAxis.Scale.Min = _scalaMinX
        myPane.XAxis.Scale.Max = _scalaMaxX

        ' Y-scala...
        myPane.YAxis.Title.Text = _unity
        myPane.YAxis.Title.FontSpec.Size = 10
        myPane.YAxis.Title.FontSpec.IsBold = True
        myPane.YAxis.Type = ZedGraph.AxisType.Linear
        Dim yformat As String = String.Format("f{0}", _ncifrey)            'numero di cifre decimali
        myPane.YAxis.Scale.Format = yformat
        myPane.YAxis.MajorGrid.IsVisible = True                 'griglia principale visibile
        myPane.YAxis.MinorGrid.IsVisible = False                'griglia secondaria non visibile
        myPane.YAxis.MinorTic.IsInside = True                   'mini tacche verso l'interno
        myPane.YAxis.MajorTic.IsInside = True                   'maxi-tacche verso l'interno
        myPane.YAxis.Scale.MajorStepAuto = True
        myPane.YAxis.Scale.MinorStepAuto = True
        myPane.YAxis.Scale.FontSpec.Size = 9
        myPane.YAxis.MajorGrid.IsZeroLine = False               'niente linea zero speciale
        myPane.YAxis.MajorTic.IsOpposite = False                'tacche verso l' esterno
        myPane.YAxis.MinorTic.IsOpposite = False
        myPane.YAxis.Scale.MaxAuto = False
        myPane.YAxis.Scale.MinAuto = False
        myPane.YAxis.Scale.Min = _scalaMinY
        myPane.YAxis.Scale.Max = _scalaMaxY

        UcPunti1.lblX.Text = _unitx
        UcPunti1.lblY.Text = _unity
        For i As Integer = 0 To px.Length - 1
            UcPunti1.addPunto(px(i), py(i), _ncifrex, _ncifrey, pseg(i))
        Next

        If cjcOn Then
            cjc_punti = New ArrayList(cjc_px.Length)
            For i As Integer = 0 To cjc_px.Length - 1
                Dim p As New ucPunto(cjc_px(i), cjc_py(i), 3, 1, 1)
                cjc_punti.Add(p)
            Next
        End If

        numSeg.Visible = True
        lblSeg.Visible = True
        ' Setting this raises numSeg_ValueChanged, which also clears oked.
        numSeg.Value = pseg(pseg.Length - 1)

        ' Starting unfitted keeps OK and Report disabled and makes the first redraw show only the
        ' points.
        oked = False
        checkOked()

        UcPunti1.mostra()
        ridisegnaGrafico()
        btnDel.Enabled = False

        zgc.AxisChange()
        zgc.Refresh()

        ' Setting the box true then false makes CheckedChanged run its hiding branch even if the
        ' box was already unchecked, since assigning an unchanged value raises no event; that
        ' branch also resets cmbInterp to 0.
        CheckBoxCustomSensoreAdvanced.Checked = True
        CheckBoxCustomSensoreAdvanced.Checked = False
        ' After the box, whose unchecking resets the interpolation: the curve's own, as a loaded file's.
        cmbInterp.SelectedIndex = interpType
        ' Its ValueChanged handler clears oked again, which is already false here.
        numGrado.Value = pgrado

    End Sub

    ''' <summary>
    ''' Rebuilds the whole graph from UcPunti1.punti, adding the fitted curves only when oked,
    ''' because polys may be missing or stale otherwise.
    ''' </summary>
    Private Sub ridisegnaGrafico()

        ' inizializza oggetti ed assegna dati...
        Dim myPane As ZedGraph.GraphPane = zgc.GraphPane
        ' Clearing first keeps repeated redraws from stacking curves.
        myPane.CurveList.Clear()

        Dim lineData As New ZedGraph.PointPairList()
        For i As Integer = 0 To UcPunti1.punti.Count - 1
            Dim p As ucPunto = UcPunti1.punti(i)
            lineData.Add(p.x, p.y)
        Next
        ' aggiunge al grafico...
        Dim myCurve1 As ZedGraph.LineItem = myPane.AddCurve("", lineData, Color.Blue, ZedGraph.SymbolType.Circle)
        ' limita i dati nell' asse Y dalla curva maggiore !
        myCurve1.IsY2Axis = False
        myCurve1.YAxisIndex = 0
        myCurve1.Line.IsSmooth = False
        myCurve1.Line.Width = 1.0F
        ' Points appear as circle markers only; the lines come from the fitted segments.
        myCurve1.Line.IsVisible = False  'linea della curva non visibile

        ' interpolazione...
        If oked Then
            ' Segments are numbered from 1 in UcPunti1 but polys is indexed from 0, hence i + 1
            ' here and i below.
            For i As Integer = 0 To numSeg.Value - 1
                Dim ps As ArrayList = UcPunti1.puntiDelSeg(i + 1)
                Dim x1 As Single = CType(ps(0), ucPunto).x                                'minimo segmento...
                ' Each segment is drawn as 11 samples between the first and last point that
                ' puntiDelSeg returns, e.g. from 0 to 100 gives a step of 10 and x = 0, 10, ...,
                ' 100.
                Dim salto As Single = (CType(ps(ps.Count - 1), ucPunto).x - x1) / 10.0      'salto fra i segmenti...

                Dim linePoly_X As New ZedGraph.PointPairList()
                Dim x As Single
                For j As Integer = 0 To 10
                    x = x1 + salto * j                                'nuovo punto x per grafico...
                    ' Fits were made on x/10 and y/10, so a displayed x of 250 is evaluated at 25
                    ' and the result scaled back up by 10.
                    If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                        linePoly_X.Add(x, 10.0 * polyValue(i, x / 10.0))
                    Else
                        linePoly_X.Add(x, polyValue(i, x))
                    End If
                Next
                ' aggiunge al grafico...
                Dim myCurve2 As ZedGraph.LineItem = myPane.AddCurve("", linePoly_X, Color.Blue, ZedGraph.SymbolType.None)
                ' limita i dati nell' asse Y dalla curva maggiore !
                myCurve2.IsY2Axis = False
                myCurve2.YAxisIndex = 0

                myCurve2.Line.IsSmooth = False
                myCurve2.Line.Width = 1.0F
                myCurve2.Line.IsVisible = True           ' mostra linea curva...
            Next
        End If

        ' limiti della scala...
        myPane.YAxis.Scale.MaxAuto = True
        myPane.YAxis.Scale.MinAuto = True
        myPane.XAxis.Scale.MaxAuto = True
        myPane.XAxis.Scale.MinAuto = True

        ' ricalcola con gli assi...
        zgc.AxisChange()
        zgc.Refresh()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult ends a modal ShowDialog; the form object stays alive, so the caller
        ' can still read the fit through the public functions.
        DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub UcPunti1_selezionato(ByVal b As Boolean) Handles UcPunti1.selezionato
        ' Delete is usable only while UcPunti1 reports a selected point.
        btnDel.Enabled = b
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frm As New frmPuntoXY(_ncifrex, _ncifrey, _scalaMinX, _scalaMaxX, _scalaMinY, _scalaMaxY, _unitx, _unity, numSeg.Value)
        If frm.ShowDialog() = DialogResult.OK Then
            ' A point that verificaSegmento rejects is not added, and the fit and graph stay as
            ' they were.
            If UcPunti1.verificaSegmento(frm.x, frm.seg) Then
                UcPunti1.addPunto(frm.x, frm.y, _ncifrex, _ncifrey, frm.seg)
                oked = False
                checkOked()
                UcPunti1.mostra()
                ridisegnaGrafico()
            Else
                frmMain.visualizzaMsgErrore(My.Resources.errSegmento)
            End If
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' Any removal invalidates the fit, so OK and Report are disabled and the redraw drops the
        ' curves.
        UcPunti1.del_selezionato()
        oked = False
        checkOked()
        ridisegnaGrafico()
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Dim ls As New OpenFileDialog()
        ls.CheckFileExists = True
        ls.Multiselect = False
        ls.Title = My.Resources.SelLoadFile
        ls.Filter = "txt (*.txt) |*.txt"
        If ls.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim f As String = ls.FileName
            ' Cleared before loading, so the redraw inside loadCfgDaFile shows only the points.
            oked = False
            loadCfgDaFile(f)
            checkOked()
            ' Called directly so a loaded file is fitted at once, unless btnAggiorna is disabled
            ' until the CJC curve is confirmed.
            If btnAggiorna.Enabled Then btnAggiorna_Click(Nothing, Nothing) 'interpolazione...
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim ls As New SaveFileDialog()
        ls.Title = My.Resources.SelSaveFile
        ls.Filter = "txt (*.txt)|*.txt"
        If ls.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim f As String = ls.FileName
            If IO.File.Exists(f) Then IO.File.Delete(f)
            saveCfgFile(f)
        End If

    End Sub

    Private Sub loadCfgDaFile(ByVal f As String)
        Try
            Dim lines() As String = IO.File.ReadAllLines(f)

            Dim px, py As Single
            Dim seg As Integer

            UcPunti1.delAll()
            ' Runs once per line after the two header lines; a one-line file runs no iterations
            ' and then fails on lines(1), landing in the Catch.
            For i As Integer = 0 To lines.Length - 3
                Dim s() As String = lines(2 + i).Split(";")
                px = frmMain.toStrFloat(s(0))
                py = frmMain.toStrFloat(s(1))
                ' Implicit string-to-Integer conversion; any malformed line lands in the Catch,
                ' which clears every point and says so.
                seg = s(2)
                UcPunti1.addPunto(px, py, _ncifrex, _ncifrey, seg)
            Next

            ' Points are already loaded here, so numSeg_ValueChanged may offer to delete points
            ' lying in segments above the new count.
            numSeg.Value = CInt(lines(1))
            ' A header without commas, as saveCfgFileCJC writes, keeps the current interpolation
            ' and degree; the count field is never read.
            If lines(0).Contains(",") Then
                Dim lv() As String = lines(0).Split(",")
                ' The text converts implicitly to an index, and a value outside the list throws
                ' into the Catch.
                cmbInterp.SelectedIndex = lv(2)
                numGrado.Value = CInt(lv(1))
            End If

        Catch ex As Exception
            ' Points added before the failing line are cleared too, while numSeg and the
            ' interpolation controls may keep values already set.
            UcPunti1.delAll()
            frmMain.visualizzaMsgErrore(My.Resources.ErrLoadFile)
        End Try

        ' Runs on success and on failure, so the list and graph always match UcPunti1 afterwards.
        UcPunti1.mostra()
        ridisegnaGrafico()
    End Sub

    Public Sub saveCfgFile(ByVal f As String)
        Try
            ' Upper bound Count + 1 gives Count + 2 lines: two header lines plus one per point,
            ' e.g. 3 points fill lines(0) to lines(4).
            Dim lines(UcPunti1.punti.Count + 1) As String
            ' The first field is the point count minus one.
            lines(0) = String.Format("{0},{1},{2}", UcPunti1.punti.Count - 1, numGrado.Value, cmbInterp.SelectedIndex)
            lines(1) = String.Format("{0}", numSeg.Value)
            For i As Integer = 0 To UcPunti1.punti.Count - 1
                Dim p As ucPunto = UcPunti1.punti(i)
                ' Each coordinate is written with that point's own format through
                ' frmMain.fromStrFloat.
                Dim s As String = String.Format("{0};{1};{2}", frmMain.fromStrFloat(p.x, p.getFormatX), frmMain.fromStrFloat(p.y, p.getFormatY), p.seg)
                lines(2 + i) = s
            Next
            IO.File.WriteAllLines(f, lines)

        Catch ex As Exception
            ' Failures are reported here and not rethrown, so callers of this public method see no
            ' exception.
            frmMain.visualizzaMsgErrore(My.Resources.ErrSaveFile)
        End Try
    End Sub


    ''' <summary>
    ''' Writes CJC points in the same layout, but with a single header field and a fixed segment
    ''' count of 1; if cjc_punti was never filled, the failure lands in the Catch.
    ''' </summary>
    Public Sub saveCfgFileCJC(ByVal f As String)
        Try
            Dim lines(cjc_punti.Count + 1) As String
            lines(0) = String.Format("{0}", cjc_punti.Count - 1)
            lines(1) = String.Format("{0}", 1)
            For i As Integer = 0 To cjc_punti.Count - 1
                Dim p As ucPunto = cjc_punti(i)
                Dim s As String = String.Format("{0};{1};{2}", frmMain.fromStrFloat(p.x, p.getFormatX), frmMain.fromStrFloat(p.y, p.getFormatY), p.seg)
                lines(2 + i) = s
            Next
            IO.File.WriteAllLines(f, lines)

        Catch ex As Exception
            frmMain.visualizzaMsgErrore(My.Resources.ErrSaveFile)
        End Try
    End Sub

    Private Sub numInizioScala_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub numSeg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSeg.ValueChanged
        ' Declining the confirmation keeps the out-of-range points; either way the fit is
        ' invalidated below.
        If UcPunti1.esisteSegmentoMaggiore(numSeg.Value) Then
            If frmMain.visualizzaConfermaMsg(My.Resources.delPuntiSegmentiOut) Then
                Me.UcPunti1.del_segmento(numSeg.Value)
                oked = False
                checkOked()
            End If
        End If
        oked = False
        checkOked()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnErr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErr.Click
        ' No, instead of OK, lets the caller tell this exit apart from a confirmed fit.
        DialogResult = DialogResult.No
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Fits each segment in turn and sets oked only if all of them succeed; on an early return or
    ''' exception polys may hold only some segments.
    ''' </summary>
    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click

        pBar.Value = 10
        pBar.Visible = True

        ' The argument is only a capacity; both lists start empty and get one entry per segment
        ' below.
        polys = New ArrayList(numSeg.Value - 1) 'polynomi dei segmenti...
        max_segs = New ArrayList(numSeg.Value - 1) 'valore in corrispondenza del quale finisce il dato utile...

        Try
            For i As Integer = 0 To numSeg.Value - 1
                Dim punti As ArrayList = UcPunti1.puntiDelSeg(i + 1)

                If cmbInterp.SelectedIndex = 0 Then                   'polinomiale...
                    ' In this mode the degree is the point count minus one, so 2 points give a
                    ' line and 11 points give degree 10; anything outside 2 to 11 stops the fit.
                    If punti.Count < 2 Or punti.Count > 11 Then       'se 1 solo punto o piu' di 11 punti in un segmento: grado superiore di 10
                        frmMain.visualizzaMsgErrore(My.Resources.errPoly)
                        pBar.Visible = False
                        oked = False
                        checkOked()
                        Return
                    End If
                    ' The placeholder makes index i exist before polys(i) is assigned below.
                    polys.Add(New ArrayList)
                    'scalaxmaxseg...
                    Dim pt As ucPunto = punti(punti.Count - 1)
                    If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                        max_segs.Add(pt.x / 10.0)
                    Else
                        max_segs.Add(pt.x)
                    End If

                    polys(i) = calcPoly(punti, punti.Count - 1)       'numpunti-1 = grado poly...

                Else                                                  'interpolazione con RegrPoly...

                    polys.Add(New ArrayList)

                    'scalaxmaxseg...
                    Dim pt As ucPunto = punti(punti.Count - 1)
                    If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                        max_segs.Add(pt.x / 10.0)
                    Else
                        max_segs.Add(pt.x)
                    End If

                    ' The user's degree is used as is; a point count that cannot support it is
                    ' left to the regression, and any exception lands in the Catch below.
                    polys(i) = calcPoly2(punti, numGrado.Value)
                End If
                pBar.Value = pBar.Value + 20
            Next
            pBar.Value = 100
            pBar.Visible = False
            oked = True
            checkOked()
            ridisegnaGrafico()
        Catch ex As Exception
            ' Any failure leaves oked false, so the redraw shows only the points.
            frmMain.visualizzaMsgErrore(My.Resources.errPoly)
            pBar.Value = 100
            pBar.Visible = False
            oked = False
            checkOked()
            ridisegnaGrafico()
        End Try

    End Sub

    ''' <summary>
    ''' OK and Report are enabled only while a valid fit exists.
    ''' </summary>
    Public Sub checkOked()
        If oked Then
            btnOK.Enabled = True
            btnReport.Enabled = True
        Else
            btnOK.Enabled = False
            btnReport.Enabled = False
        End If
    End Sub

    Private Sub numGrado_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numGrado.ValueChanged
        ' A new degree makes the current regression stale.
        oked = False
        checkOked()
    End Sub

    ''' <summary>
    ''' Builds the least-squares normal equations ll·c = lr, with ll(i,j) = Σx^(i+j) and lr(i) =
    ''' Σy·x^i, and solves c = ll⁻¹·lr; with g equal to point count minus one, this passes exactly
    ''' through every point.
    ''' </summary>
    Private Function calcPoly(ByRef punti As ArrayList, ByVal g As Integer) As ArrayList

        'll=x^T, x, max space (g+1)X(g+1)...
        'lr=x^T*y, max trasposta del vettore y...

        Dim res As New ArrayList

        Dim ll As New MatrixLibrary.Matrix(g + 1, g + 1)
        Dim lr As New MatrixLibrary.Matrix(g + 1, 1)
        Dim r As MatrixLibrary.Matrix

        Dim i, j As Integer

        ' Σx^0 equals the point count, which is g + 1 only because callers pass g = count - 1.
        ll(0, 0) = g + 1
        For i = 1 To g
            ll(0, i) = sum_x(punti, i)
        Next
        lr(0, 0) = sum_y(punti, 0)

        ' Each row is the previous one shifted left plus a new last sum; for g = 2 the rows are
        ' [3, Σx, Σx²], [Σx, Σx², Σx³], [Σx², Σx³, Σx⁴].
        For i = 1 To g
            For j = 1 To g
                ll(i, j - 1) = ll(i - 1, j)
            Next
            ll(i, g) = sum_x(punti, g + i)
            lr(i, 0) = sum_y(punti, i)
        Next

        r = New MatrixLibrary.Matrix(g + 1, 1)

        ' Two points with the same x make ll singular, so no unique solution exists.
        r = MatrixLibrary.Matrix.Inverse(ll)
        r = MatrixLibrary.Matrix.Multiply(r, lr)

        For i = 0 To g
            ' res(i) becomes the coefficient of x^i, the order polyValue expects.
            res.Add(CSng(r(i, 0)))
        Next

        Return res

    End Function

    ''' <summary>
    ''' Returns Σx^n over the points, using x/10 in scaled mode so the sums match the fit units.
    ''' </summary>
    Private Function sum_x(ByRef punti As ArrayList, ByVal n As Integer) As Double
        Dim res As Double = 0.0
        For i As Integer = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                res += (p.x / 10.0) ^ n
            Else
                res += (p.x ^ n)
            End If
        Next
        Return res
    End Function

    ''' <summary>
    ''' Returns Σy·x^n, scaling both y and x by 1/10 in scaled mode.
    ''' </summary>
    Private Function sum_y(ByRef punti As ArrayList, ByVal n As Integer) As Double
        Dim res As Double = 0.0
        For i As Integer = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                res += (p.y / 10.0) * ((p.x / 10.0) ^ n)
            Else
                res += p.y * (p.x ^ n)
            End If
        Next
        Return res
    End Function

    ' s=indice segmento, x=valore dell' asse X...
    Private Function polyValue(ByVal s As Integer, ByVal x As Single) As Single
        ' Sums c_i·x^i in Double and returns a Single; e.g. coefficients [1, 2] at x = 3 give 7.
        Dim res As Double = 0
        Dim poly As ArrayList = polys(s)
        For i As Integer = 0 To poly.Count - 1
            res += poly(i) * (x ^ i)
        Next
        Return res
    End Function

    ' grado +1: larghezza tabella rip-valori da stampare!
    Public Function grado() As Integer
        ' Takes the longest coefficient list and adds one, e.g. segments with 3 and 4 coefficients
        ' return 5; an empty polys returns 0.
        Dim res As Integer = -1
        For i As Integer = 0 To polys.Count - 1
            Dim a As ArrayList = polys(i)
            If a.Count > res Then res = a.Count
        Next
        Return res + 1
    End Function

    ' restituisce scalaxmin...
    Public Function scalaxmin() As Single
        ' Uses the first entry of the list rather than searching for the smallest x, unlike
        ' scalaymin; an empty list throws.
        Dim pt As ucPunto = UcPunti1.punti(0)
        If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
            Return pt.x / 10.0
        Else
            Return pt.x
        End If
    End Function

    ' restituisce scalaxmax...
    Public Function scalaxmax() As Single
        Dim pt As ucPunto = UcPunti1.punti(UcPunti1.punti.Count - 1)
        If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
            Return pt.x / 10.0
        Else
            Return pt.x
        End If
    End Function

    ' restituisce scalaymin...
    Public Function scalaymin() As Single
        ' Scans every point for the smallest y, then converts it to fit units in scaled mode.
        Dim y As Single
        Dim pt As ucPunto = UcPunti1.punti(0)
        y = pt.y
        For i As Integer = 1 To UcPunti1.punti.Count - 1
            pt = UcPunti1.punti(i)
            If pt.y < y Then y = pt.y
        Next
        If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
            Return y / 10.0
        Else
            Return y
        End If
    End Function

    ' restituisce scalaymax...
    Public Function scalaymax() As Single
        ' Scans every point for the largest y, then converts it to fit units in scaled mode.
        Dim y As Single
        Dim pt As ucPunto = UcPunti1.punti(0)
        y = pt.y
        For i As Integer = 1 To UcPunti1.punti.Count - 1
            pt = UcPunti1.punti(i)
            If pt.y > y Then y = pt.y
        Next
        If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
            Return y / 10.0
        Else
            Return y
        End If
    End Function

    ''' <summary>
    ''' Lets a caller walk a segment-by-coefficient table without indexing past polys or one
    ''' segment's list.
    ''' </summary>
    Public Function existDato(ByVal i As Integer, ByVal j As Integer) As Boolean
        If i >= polys.Count Then Return False
        Dim a As ArrayList = polys(i)              'media x-derivata dei segmenti del sensore...
        If j >= a.Count Then Return False          'media x-derivata del segmento...
        Return True
    End Function

    ' restituisce valore cjc...
    Public Function existDatoCJC(ByVal j As Integer) As Boolean
        ' Reads polys(0), not pcjc, and reports true only for j below the last index, e.g. 4
        ' coefficients give true for j = 0 to 2.
        Dim a As ArrayList = polys(0)          'sempre solo un segmento quando cjcOn !
        If Not cjcOn Or j >= (a.Count - 1) Then Return False
        Return True
    End Function

    Private Sub btnCJC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCJC.Click

        ' Only the first four CJC points are passed, so cjc_punti must hold at least four.
        Dim px(3), py(3) As Single
        For i As Integer = 0 To 3
            Dim p As ucPunto = cjc_punti(i)
            px(i) = p.x
            py(i) = p.y
        Next

        Dim frm As New frmCustomCJC(frmMain, Me, px, py)
        If frm.ShowDialog = DialogResult.OK Then
            Dim a As ArrayList = frm.polys(0)
            pcjc = New ArrayList(a.Count)
            ' On OK the dialog's first polynomial and points replace the stored CJC data, and
            ' refitting becomes possible.
            pcjc = a.Clone
            cjc_punti = frm.UcPunti1.punti.Clone()
            btnAggiorna.Enabled = True
        End If

    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Dim bm As Image
        ' The graph snapshot is disposed once the report dialog has closed.
        bm = zgc.GetImage
        Dim frm As New frmReportSensor(bm, UcPunti1.punti, UcPunti1.lblX.Text, UcPunti1.lblY.Text, "S")
        frm.ShowDialog()
        frm.Dispose()
        bm.Dispose()
    End Sub

    ''' <summary>
    ''' Loads PolyRegression's vectors from index 1 upward, runs the regression and copies bVec(1)
    ''' to bVec(g + 1) into res in that order, which polyValue treats as the coefficients of x^0
    ''' upward.
    ''' </summary>
    Private Function calcPoly2(ByRef punti As ArrayList, ByVal g As Integer) As ArrayList

        Dim res As New ArrayList
        Dim r As New Module1.PolyRegression

        For i As Integer = 0 To punti.Count - 1
            Dim p As ucPunto = punti(i)
            If ind = 107 Or ind = 108 Then ' sensoriMIo-OHM2
                r.xVec(1 + i) = p.x / 10.0
                r.yVec(1 + i) = p.y / 10.0
            Else
                r.xVec(1 + i) = p.x
                r.yVec(1 + i) = p.y
            End If
        Next
        ' The count tells the regression how many of the filled entries to use.
        r.NumData = punti.Count

        r.DegreePoly = g

        r.Regr()

        For i As Integer = 1 To g + 1
            res.Add(CSng(r.bVec(i)))
        Next

        Return res

    End Function

    Private Sub visualizzaGrado(ByVal b As Boolean)
        lblGrado.Visible = b
        numGrado.Visible = b
    End Sub

    Private Sub cmbInterp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInterp.SelectedIndexChanged

        ' The degree controls show only for regression, since polynomial mode takes its degree
        ' from the point count.
        If cmbInterp.SelectedIndex = 0 Then
            visualizzaGrado(False)
        Else
            visualizzaGrado(True)
        End If

    End Sub

    Private Sub CheckBoxCustomSensoreAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCustomSensoreAdvanced.CheckedChanged


        ' Checking shows the editing controls, including the degree ones, whatever the
        ' interpolation mode is.
        If (CheckBoxCustomSensoreAdvanced.Checked) = True Then


            btnAdd.Visible = True
            btnDel.Visible = True
            btnSave.Visible = True
            cmbInterp.Visible = True
            lblGrado.Visible = True
            lblSeg.Visible = True
            numGrado.Visible = True
            numSeg.Visible = True

            UcPunti1.Visible = True


        Else


            btnAdd.Visible = False
            btnDel.Visible = False
            btnSave.Visible = False
            ' Resetting to index 0 also hides the degree controls through cmbInterp's handler.
            cmbInterp.SelectedIndex = 0
            cmbInterp.Visible = False
            lblGrado.Visible = False
            lblSeg.Visible = False
            numGrado.Visible = False
            numSeg.Visible = False

            UcPunti1.Visible = False

        End If


    End Sub

    ''' <summary>
    ''' Starts a program from the application folder with no arguments and blocks the UI thread,
    ''' polling every 400 ms until it exits, so this form does not repaint meanwhile.
    ''' </summary>
    Private Sub ButtonToolCreaCurva_Click(sender As Object, e As EventArgs) Handles ButtonToolCreaCurva.Click

        ' Any exception, such as the program file not being found, is swallowed with no message.
        Try

            Dim S As String
            S = Application.StartupPath() + "\Linearizzatore KT121.exe"
            Dim Par As String
            Par = ""
            Dim ostartinfo As New ProcessStartInfo()
            Dim OProcess As New Process()
            OProcess = Process.Start(New ProcessStartInfo(S, Par))
            Do While True

                If OProcess.HasExited Then Exit Do
                System.Threading.Thread.Sleep(400)

            Loop


        Catch ex As Exception


        End Try


    End Sub

    ''' <summary>
    ''' Same start-and-wait pattern as ButtonToolCreaCurva_Click, for a different program in the
    ''' application folder.
    ''' </summary>
    Private Sub ButtonToolS311A_Click(sender As Object, e As EventArgs) Handles ButtonToolS311A.Click

        Try

            Dim S As String
            S = Application.StartupPath() + "\Linearizzatore K121-S311A.exe"
            Dim Par As String
            Par = ""
            Dim ostartinfo As New ProcessStartInfo()
            Dim OProcess As New Process()
            OProcess = Process.Start(New ProcessStartInfo(S, Par))
            Do While True

                If OProcess.HasExited Then Exit Do
                System.Threading.Thread.Sleep(400)

            Loop


        Catch ex As Exception


        End Try

    End Sub

End Class

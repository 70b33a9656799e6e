''' <summary>
''' Configuration report of the module: shown on screen, printed and saved as PDF. One drawing
''' routine serves all three, on an A4 page measured in hundredths of an inch.
''' </summary>
Public Class frmReport

    ''' <summary>
    ''' Supplies every title, caption and value that disegnaReport writes.
    ''' </summary>
    Private ds As clsReportT121
    Private wkdir As String
    Private logo As Image

    ''' <summary>
    ''' 827 by 1169 hundredths of an inch is the A4 sheet, 8.27 by 11.69 inches; all drawing
    ''' coordinates use this unit.
    ''' </summary>
    Private Const larghezzaPagina As Integer = 827
    Private Const altezzaPagina As Integer = 1169

    Public Sub New(ByVal ds As clsReportT121, ByVal wkdir As String, ByVal logo As Image)

        ' Chiamata richiesta da Progettazione Windows Form.
        Me.InitializeComponent()

        Me.ds = ds
        Me.wkdir = wkdir
        Me.logo = logo
        Me.Text = ds.dsTitolo
        ' At scale 1 the bitmap is 827 by 1169 pixels, one pixel per hundredth of an inch.
        Me.picReport.Image = creaImmagine(1)

    End Sub

    ''' <summary>
    ''' The page as a bitmap, scala pixels per hundredth of an inch.
    ''' </summary>
    Private Function creaImmagine(ByVal scala As Single) As Bitmap
        ' With scala 2 the bitmap is 1654 by 2338 pixels at 200 dpi, so it still measures an A4
        ' page; ScaleTransform lets disegnaReport keep drawing in hundredths of an inch at any
        ' scale.
        Dim bm As New Bitmap(CInt(larghezzaPagina * scala), CInt(altezzaPagina * scala))
        bm.SetResolution(100 * scala, 100 * scala)
        Using g As Graphics = Graphics.FromImage(bm)
            g.Clear(Color.White)
            g.ScaleTransform(scala, scala)
            disegnaReport(g)
        End Using
        Return bm
    End Function

    Private Sub disegnaReport(ByVal g As Graphics)
        Dim fTitolo As New Font("Arial", 16, FontStyle.Bold)
        Dim fSezione As New Font("Arial", 12, FontStyle.Bold)
        Dim fTesto As New Font("Arial", 10)
        Dim x As Single = 60
        ' Logos take y 50 to 140, the title goes at 170, version and date at 210, and the first
        ' section starts at 250.
        Dim y As Single = 50

        disegnaLogo(g, logo, New RectangleF(x, y, 240, 90))
        disegnaLogo(g, My.Resources.Resources.LogoReport, New RectangleF(larghezzaPagina - 300, y, 240, 90))
        y += 120

        g.DrawString(ds.dsTitolo, fTitolo, Brushes.Black, x, y)
        y += 40
        g.DrawString(ds.dsVersione, fTesto, Brushes.Black, x, y)
        g.DrawString(ds.dsData, fTesto, Brushes.Black, larghezzaPagina - 300, y)
        y += 40

        ' Each call returns the y below its section, which becomes the start of the next section.
        y = disegnaSezione(g, fSezione, fTesto, x, y, ds.dsInfoSezione, New String() { _
            ds.dsInfoTipoModuloTxt, ds.dsInfoTipoModulo, ds.dsInfoFWSNTxt, ds.dsInfoFWSN, ds.dsInfoTagTxt, ds.dsInfoTag})
        y = disegnaSezione(g, fSezione, fTesto, x, y, ds.dsInputSezione, New String() { _
            ds.dsInputSensoreTxt, ds.dsInputSensore, ds.dsInputNfiliTxt, ds.dsInputNfili, ds.dsInputOffsetTxt, ds.dsInputOffset, _
            ds.dsInputInizioScalaTxt, ds.dsInputInizioScala, ds.dsInputFineScalaTxt, ds.dsInputFineScala, _
            ds.dsInputCompensazioneTxt, ds.dsInputCompensazione, ds.dsInputTestSensoreApertoTxt, ds.dsInputTestSensoreAperto})
        y = disegnaSezione(g, fSezione, fTesto, x, y, ds.dsOutputSezione, New String() { _
            ds.dsOutputModeTxt, ds.dsOutputMode, ds.dsOutputFuoriScalaTxt, ds.dsOutputFuoriScala, _
            ds.dsOutputErroreTxt, ds.dsOutputErrore, ds.dsOutputFiltroTxt, ds.dsOutputFiltro})

        fTitolo.Dispose()
        fSezione.Dispose()
        fTesto.Dispose()
    End Sub

    ''' <summary>
    ''' A section title with a rule under it, then one line per caption/value pair; pairs with no
    ''' caption are left out.
    ''' </summary>
    Private Function disegnaSezione(ByVal g As Graphics, ByVal fSezione As Font, ByVal fTesto As Font, ByVal x As Single, ByVal y As Single, ByVal titolo As String, ByVal righe() As String) As Single
        g.DrawString(titolo, fSezione, Brushes.Black, x, y)
        ' A section with three captioned pairs that starts at y 250 draws its rule at 276 and its
        ' lines at 286, 310 and 334, then returns 378.
        y += 26
        g.DrawLine(Pens.Black, x, y, larghezzaPagina - x, y)
        y += 10
        ' The arrays come in caption/value pairs, so i + 1 stays in range; an empty caption skips
        ' the whole line without moving y.
        For i As Integer = 0 To righe.Length - 1 Step 2
            If righe(i) <> "" Then
                g.DrawString(righe(i), fTesto, Brushes.Black, x + 20, y)
                g.DrawString(righe(i + 1), fTesto, Brushes.Black, x + 320, y)
                y += 24
            End If
        Next
        Return y + 20
    End Function

    Private Sub disegnaLogo(ByVal g As Graphics, ByVal img As Image, ByVal r As RectangleF)
        ' With no image the box stays empty, and the layout does not change.
        If img Is Nothing Then Return
        ' The logo keeps its proportions inside the box.
        Dim k As Single = Math.Min(r.Width / img.Width, r.Height / img.Height)
        g.DrawImage(img, r.X, r.Y, img.Width * k, img.Height * k)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim pd As New Printing.PrintDocument
        pd.DocumentName = ds.dsTitolo
        ' The preview and the printout both raise PrintPage, so both go through stampaPagina and
        ' the same drawing code as the screen.
        AddHandler pd.PrintPage, AddressOf stampaPagina
        Dim ppd As New PrintPreviewDialog
        ppd.Document = pd
        ppd.Size = Me.Size
        ppd.ShowDialog(Me)
        pd.Dispose()
    End Sub

    Private Sub stampaPagina(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        disegnaReport(e.Graphics)
        ' The report always fits on one page.
        e.HasMorePages = False
    End Sub

    Private Sub btnPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDF.Click
        Dim sfd As New SaveFileDialog
        sfd.Title = My.Resources.SelPDFSaveFile
        sfd.InitialDirectory = wkdir
        sfd.Filter = "PDF (*.pdf)|*.pdf"
        ' On Cancel nothing is written.
        If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            salvaPDF(sfd.FileName)
        End If
    End Sub

    ''' <summary>
    ''' The page is drawn at 200 dpi and placed on an A4 page of the PDF.
    ''' </summary>
    Public Sub salvaPDF(ByVal f As String)
        Dim doc As New PdfSharp.Pdf.PdfDocument
        doc.Info.Title = ds.dsTitolo
        Dim pg As PdfSharp.Pdf.PdfPage = doc.AddPage()
        pg.Size = PdfSharp.PageSize.A4
        Using ms As New IO.MemoryStream
            ' The page is rendered at scale 2, which gives 200 dpi, and is encoded as PNG in
            ' memory.
            Using bm As Bitmap = creaImmagine(2)
                bm.Save(ms, Imaging.ImageFormat.Png)
            End Using
            ' The stream is rewound after the save so that XImage reads the PNG from its start.
            ms.Position = 0
            Using xg As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(pg)
                ' The image is stretched across the whole page in points, so the A4 proportions of
                ' the bitmap match the page.
                xg.DrawImage(PdfSharp.Drawing.XImage.FromStream(ms), 0, 0, pg.Width.Point, pg.Height.Point)
            End Using
        End Using
        doc.Save(f)
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

End Class

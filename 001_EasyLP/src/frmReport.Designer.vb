<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Me.pnlReport = New System.Windows.Forms.Panel()
        Me.picReport = New System.Windows.Forms.PictureBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnPDF = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.pnlReport.SuspendLayout()
        CType(Me.picReport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlReport
        '
        Me.pnlReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlReport.AutoScroll = True
        Me.pnlReport.BackColor = System.Drawing.Color.Gray
        Me.pnlReport.Controls.Add(Me.picReport)
        Me.pnlReport.Location = New System.Drawing.Point(12, 12)
        Me.pnlReport.Name = "pnlReport"
        Me.pnlReport.Size = New System.Drawing.Size(860, 560)
        Me.pnlReport.TabIndex = 0
        '
        'picReport
        '
        Me.picReport.Location = New System.Drawing.Point(10, 10)
        Me.picReport.Name = "picReport"
        Me.picReport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReport.TabStop = False
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.Location = New System.Drawing.Point(648, 582)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(70, 50)
        resources.ApplyResources(Me.btnPrint, "btnPrint")
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnPDF
        '
        Me.btnPDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPDF.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnPDF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPDF.Image = My.Resources.Resources.report_pdf_trasp
        Me.btnPDF.Location = New System.Drawing.Point(725, 582)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(70, 50)
        Me.btnPDF.Text = "PDF"
        Me.btnPDF.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPDF.TabIndex = 2
        Me.btnPDF.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.Image = My.Resources.Resources.annulla_trasp
        Me.btnChiudi.Location = New System.Drawing.Point(802, 582)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(70, 50)
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmReport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Sfondo_Easy_New2
        Me.ClientSize = New System.Drawing.Size(884, 644)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.pnlReport)
        Me.MinimizeBox = False
        Me.Name = "frmReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        resources.ApplyResources(Me, "$this")
        Me.pnlReport.ResumeLayout(False)
        Me.pnlReport.PerformLayout()
        CType(Me.picReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlReport As System.Windows.Forms.Panel
    Friend WithEvents picReport As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class

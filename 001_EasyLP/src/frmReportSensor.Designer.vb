<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportSensor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReportSensor))
        Me.lblTitolo = New System.Windows.Forms.Label()
        Me.lblData = New System.Windows.Forms.Label()
        Me.picCurva = New System.Windows.Forms.PictureBox()
        Me.lvPunti = New System.Windows.Forms.ListView()
        Me.colX = New System.Windows.Forms.ColumnHeader()
        Me.colY = New System.Windows.Forms.ColumnHeader()
        Me.colSeg = New System.Windows.Forms.ColumnHeader()
        Me.btnChiudi = New System.Windows.Forms.Button()
        CType(Me.picCurva, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitolo
        '
        Me.lblTitolo.AutoSize = True
        Me.lblTitolo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitolo.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitolo.ForeColor = System.Drawing.Color.White
        Me.lblTitolo.Location = New System.Drawing.Point(12, 12)
        Me.lblTitolo.Name = "lblTitolo"
        Me.lblTitolo.TabIndex = 0
        resources.ApplyResources(Me.lblTitolo, "lblTitolo")
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.BackColor = System.Drawing.Color.Transparent
        Me.lblData.ForeColor = System.Drawing.Color.White
        Me.lblData.Location = New System.Drawing.Point(600, 18)
        Me.lblData.Name = "lblData"
        Me.lblData.TabIndex = 1
        '
        'picCurva
        '
        Me.picCurva.BackColor = System.Drawing.Color.White
        Me.picCurva.Location = New System.Drawing.Point(12, 48)
        Me.picCurva.Name = "picCurva"
        Me.picCurva.Size = New System.Drawing.Size(560, 420)
        Me.picCurva.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCurva.TabStop = False
        '
        'lvPunti
        '
        Me.lvPunti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colX, Me.colY, Me.colSeg})
        Me.lvPunti.FullRowSelect = True
        Me.lvPunti.GridLines = True
        Me.lvPunti.Location = New System.Drawing.Point(584, 48)
        Me.lvPunti.Name = "lvPunti"
        Me.lvPunti.Size = New System.Drawing.Size(216, 420)
        Me.lvPunti.TabIndex = 2
        Me.lvPunti.View = System.Windows.Forms.View.Details
        '
        'colX
        '
        Me.colX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colX.Width = 85
        '
        'colY
        '
        Me.colY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colY.Width = 85
        '
        'colSeg
        '
        Me.colSeg.Width = 30
        '
        'btnChiudi
        '
        Me.btnChiudi.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnChiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Image = My.Resources.Resources.ok_trasp
        Me.btnChiudi.Location = New System.Drawing.Point(730, 480)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(70, 50)
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'frmReportSensor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Sfondo_Easy_New2
        Me.CancelButton = Me.btnChiudi
        Me.ClientSize = New System.Drawing.Size(812, 542)
        Me.Controls.Add(Me.btnChiudi)
        Me.Controls.Add(Me.lvPunti)
        Me.Controls.Add(Me.picCurva)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.lblTitolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportSensor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        resources.ApplyResources(Me, "$this")
        CType(Me.picCurva, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitolo As System.Windows.Forms.Label
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents picCurva As System.Windows.Forms.PictureBox
    Friend WithEvents lvPunti As System.Windows.Forms.ListView
    Friend WithEvents colX As System.Windows.Forms.ColumnHeader
    Friend WithEvents colY As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSeg As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
End Class

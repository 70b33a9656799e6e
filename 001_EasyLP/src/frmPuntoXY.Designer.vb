<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPuntoXY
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPuntoXY))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numSeg = New System.Windows.Forms.NumericUpDown()
        Me.lblUnitX = New System.Windows.Forms.Label()
        Me.lblUnitY = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(20, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Y"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(20, 90)
        Me.Label3.Name = "Label3"
        resources.ApplyResources(Me.Label3, "Label3")
        '
        'numX
        '
        Me.numX.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numX.Location = New System.Drawing.Point(90, 20)
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(110, 20)
        Me.numX.TabIndex = 0
        '
        'numY
        '
        Me.numY.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numY.Location = New System.Drawing.Point(90, 54)
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(110, 20)
        Me.numY.TabIndex = 1
        '
        'numSeg
        '
        Me.numSeg.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numSeg.Location = New System.Drawing.Point(90, 88)
        Me.numSeg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSeg.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numSeg.Name = "numSeg"
        Me.numSeg.Size = New System.Drawing.Size(50, 20)
        Me.numSeg.TabIndex = 2
        Me.numSeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblUnitX
        '
        Me.lblUnitX.AutoSize = True
        Me.lblUnitX.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitX.ForeColor = System.Drawing.Color.White
        Me.lblUnitX.Location = New System.Drawing.Point(206, 22)
        Me.lblUnitX.Name = "lblUnitX"
        '
        'lblUnitY
        '
        Me.lblUnitY.AutoSize = True
        Me.lblUnitY.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitY.ForeColor = System.Drawing.Color.White
        Me.lblUnitY.Location = New System.Drawing.Point(206, 56)
        Me.lblUnitY.Name = "lblUnitY"
        '
        'btnOK
        '
        Me.btnOK.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Image = My.Resources.Resources.ok_trasp
        Me.btnOK.Location = New System.Drawing.Point(60, 124)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(70, 50)
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnOK.TabIndex = 3
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAnnulla
        '
        Me.btnAnnulla.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnAnnulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Image = My.Resources.Resources.annulla_trasp
        Me.btnAnnulla.Location = New System.Drawing.Point(150, 124)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(70, 50)
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'frmPuntoXY
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Sfondo_Easy_New2
        Me.ClientSize = New System.Drawing.Size(280, 190)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUnitY)
        Me.Controls.Add(Me.lblUnitX)
        Me.Controls.Add(Me.numSeg)
        Me.Controls.Add(Me.numY)
        Me.Controls.Add(Me.numX)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPuntoXY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "X / Y"
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents numX As System.Windows.Forms.NumericUpDown
    Public WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUnitX As System.Windows.Forms.Label
    Friend WithEvents lblUnitY As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomCJC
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomCJC))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.btnErr = New System.Windows.Forms.Button()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.UcPunti1 = New EasyLP.ucPunti()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = Nothing
        Me.btnOK.AccessibleName = Nothing
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Image = My.Resources.Resources.ok_trasp
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'zgc
        '
        Me.zgc.AccessibleDescription = Nothing
        Me.zgc.AccessibleName = Nothing
        resources.ApplyResources(Me.zgc, "zgc")
        Me.zgc.BackgroundImage = Nothing
        Me.zgc.Font = Nothing
        Me.zgc.Name = "zgc"
        Me.zgc.ScrollGrace = 0R
        Me.zgc.ScrollMaxX = 0R
        Me.zgc.ScrollMaxY = 0R
        Me.zgc.ScrollMaxY2 = 0R
        Me.zgc.ScrollMinX = 0R
        Me.zgc.ScrollMinY = 0R
        Me.zgc.ScrollMinY2 = 0R
        '
        'btnDel
        '
        Me.btnDel.AccessibleDescription = Nothing
        Me.btnDel.AccessibleName = Nothing
        resources.ApplyResources(Me.btnDel, "btnDel")
        Me.btnDel.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Name = "btnDel"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.AccessibleDescription = Nothing
        Me.btnSave.AccessibleName = Nothing
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Name = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.AccessibleDescription = Nothing
        Me.btnLoad.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLoad, "btnLoad")
        Me.btnLoad.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'btnErr
        '
        Me.btnErr.AccessibleDescription = Nothing
        Me.btnErr.AccessibleName = Nothing
        resources.ApplyResources(Me.btnErr, "btnErr")
        Me.btnErr.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnErr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnErr.Image = My.Resources.Resources.annulla_trasp
        Me.btnErr.Name = "btnErr"
        Me.btnErr.UseVisualStyleBackColor = True
        '
        'pBar
        '
        Me.pBar.AccessibleDescription = Nothing
        Me.pBar.AccessibleName = Nothing
        resources.ApplyResources(Me.pBar, "pBar")
        Me.pBar.BackgroundImage = Nothing
        Me.pBar.Font = Nothing
        Me.pBar.Name = "pBar"
        Me.pBar.Value = 35
        '
        'btnAggiorna
        '
        Me.btnAggiorna.AccessibleDescription = Nothing
        Me.btnAggiorna.AccessibleName = Nothing
        resources.ApplyResources(Me.btnAggiorna, "btnAggiorna")
        Me.btnAggiorna.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnAggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'UcPunti1
        '
        Me.UcPunti1.AccessibleDescription = Nothing
        Me.UcPunti1.AccessibleName = Nothing
        resources.ApplyResources(Me.UcPunti1, "UcPunti1")
        Me.UcPunti1.BackColor = System.Drawing.Color.White
        Me.UcPunti1.BackgroundImage = Nothing
        Me.UcPunti1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcPunti1.Font = Nothing
        Me.UcPunti1.ForeColor = System.Drawing.Color.Black
        Me.UcPunti1.Name = "UcPunti1"
        '
        'Label45
        '
        Me.Label45.AccessibleDescription = Nothing
        Me.Label45.AccessibleName = Nothing
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        '
        'btnReport
        '
        Me.btnReport.AccessibleDescription = Nothing
        Me.btnReport.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReport, "btnReport")
        Me.btnReport.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnReport.BackgroundImage = Nothing
        Me.btnReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReport.Font = Nothing
        Me.btnReport.Image = My.Resources.Resources.report_trasp1
        Me.btnReport.Name = "btnReport"
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'frmCustomCJC
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.[Font]
        Me.BackgroundImage = My.Resources.Resources.Sfondo_Easy_New2
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.btnErr)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.UcPunti1)
        Me.Controls.Add(Me.zgc)
        Me.Controls.Add(Me.btnOK)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomCJC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents zgc As ZedGraph.ZedGraphControl
    Friend WithEvents UcPunti1 As ucPunti
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnErr As System.Windows.Forms.Button
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnReport As System.Windows.Forms.Button
End Class

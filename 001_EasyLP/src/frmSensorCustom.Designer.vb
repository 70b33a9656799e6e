<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSensorCustom
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSensorCustom))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.zgc = New ZedGraph.ZedGraphControl()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numGrado = New System.Windows.Forms.NumericUpDown()
        Me.lblSeg = New System.Windows.Forms.Label()
        Me.numSeg = New System.Windows.Forms.NumericUpDown()
        Me.btnErr = New System.Windows.Forms.Button()
        Me.pBar = New System.Windows.Forms.ProgressBar()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnCJC = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.btnReport = New System.Windows.Forms.Button()
        Me.cmbInterp = New System.Windows.Forms.ComboBox()
        Me.lblGrado = New System.Windows.Forms.Label()
        Me.CheckBoxCustomSensoreAdvanced = New System.Windows.Forms.CheckBox()
        Me.ButtonToolS311A = New System.Windows.Forms.Button()
        Me.ButtonToolCreaCurva = New System.Windows.Forms.Button()
        Me.UcPunti1 = New EasyLP.ucPunti()
        CType(Me.numGrado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSeg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Image = My.Resources.Resources.ok_trasp
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'zgc
        '
        resources.ApplyResources(Me.zgc, "zgc")
        Me.zgc.Name = "zgc"
        Me.zgc.ScrollGrace = 0R
        Me.zgc.ScrollMaxX = 0R
        Me.zgc.ScrollMaxY = 0R
        Me.zgc.ScrollMaxY2 = 0R
        Me.zgc.ScrollMinX = 0R
        Me.zgc.ScrollMinY = 0R
        Me.zgc.ScrollMinY2 = 0R
        '
        'btnAdd
        '
        resources.ApplyResources(Me.btnAdd, "btnAdd")
        Me.btnAdd.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        resources.ApplyResources(Me.btnDel, "btnDel")
        Me.btnDel.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDel.Name = "btnDel"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        resources.ApplyResources(Me.btnSave, "btnSave")
        Me.btnSave.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Name = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        resources.ApplyResources(Me.btnLoad, "btnLoad")
        Me.btnLoad.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnLoad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'numGrado
        '
        resources.ApplyResources(Me.numGrado, "numGrado")
        Me.numGrado.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numGrado.ForeColor = System.Drawing.Color.Black
        Me.numGrado.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.numGrado.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGrado.Name = "numGrado"
        Me.numGrado.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblSeg
        '
        resources.ApplyResources(Me.lblSeg, "lblSeg")
        Me.lblSeg.BackColor = System.Drawing.Color.Transparent
        Me.lblSeg.ForeColor = System.Drawing.Color.White
        Me.lblSeg.Name = "lblSeg"
        '
        'numSeg
        '
        resources.ApplyResources(Me.numSeg, "numSeg")
        Me.numSeg.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numSeg.ForeColor = System.Drawing.Color.Black
        Me.numSeg.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numSeg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSeg.Name = "numSeg"
        Me.numSeg.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnErr
        '
        resources.ApplyResources(Me.btnErr, "btnErr")
        Me.btnErr.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnErr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnErr.Image = My.Resources.Resources.annulla_trasp
        Me.btnErr.Name = "btnErr"
        Me.btnErr.UseVisualStyleBackColor = True
        '
        'pBar
        '
        resources.ApplyResources(Me.pBar, "pBar")
        Me.pBar.Name = "pBar"
        Me.pBar.Value = 35
        '
        'btnAggiorna
        '
        resources.ApplyResources(Me.btnAggiorna, "btnAggiorna")
        Me.btnAggiorna.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnAggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.btnAggiorna.UseVisualStyleBackColor = True
        '
        'btnCJC
        '
        resources.ApplyResources(Me.btnCJC, "btnCJC")
        Me.btnCJC.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.btnCJC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCJC.Name = "btnCJC"
        Me.btnCJC.UseVisualStyleBackColor = True
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Name = "Label45"
        '
        'btnReport
        '
        resources.ApplyResources(Me.btnReport, "btnReport")
        Me.btnReport.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReport.Image = My.Resources.Resources.report_trasp1
        Me.btnReport.Name = "btnReport"
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'cmbInterp
        '
        resources.ApplyResources(Me.cmbInterp, "cmbInterp")
        Me.cmbInterp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cmbInterp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInterp.ForeColor = System.Drawing.Color.Black
        Me.cmbInterp.FormattingEnabled = True
        Me.cmbInterp.Items.AddRange(New Object() {resources.GetString("cmbInterp.Items"), resources.GetString("cmbInterp.Items1")})
        Me.cmbInterp.Name = "cmbInterp"
        '
        'lblGrado
        '
        resources.ApplyResources(Me.lblGrado, "lblGrado")
        Me.lblGrado.BackColor = System.Drawing.Color.Transparent
        Me.lblGrado.ForeColor = System.Drawing.Color.White
        Me.lblGrado.Name = "lblGrado"
        '
        'CheckBoxCustomSensoreAdvanced
        '
        resources.ApplyResources(Me.CheckBoxCustomSensoreAdvanced, "CheckBoxCustomSensoreAdvanced")
        Me.CheckBoxCustomSensoreAdvanced.Name = "CheckBoxCustomSensoreAdvanced"
        Me.CheckBoxCustomSensoreAdvanced.UseVisualStyleBackColor = True
        '
        'ButtonToolS311A
        '
        resources.ApplyResources(Me.ButtonToolS311A, "ButtonToolS311A")
        Me.ButtonToolS311A.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.ButtonToolS311A.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonToolS311A.Name = "ButtonToolS311A"
        Me.ButtonToolS311A.UseVisualStyleBackColor = True
        '
        'ButtonToolCreaCurva
        '
        resources.ApplyResources(Me.ButtonToolCreaCurva, "ButtonToolCreaCurva")
        Me.ButtonToolCreaCurva.BackgroundImage = My.Resources.Resources.sfondo_pulsanti
        Me.ButtonToolCreaCurva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonToolCreaCurva.Name = "ButtonToolCreaCurva"
        Me.ButtonToolCreaCurva.UseVisualStyleBackColor = True
        '
        'UcPunti1
        '
        resources.ApplyResources(Me.UcPunti1, "UcPunti1")
        Me.UcPunti1.BackColor = System.Drawing.Color.White
        Me.UcPunti1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcPunti1.ForeColor = System.Drawing.Color.Black
        Me.UcPunti1.Name = "UcPunti1"
        '
        'frmSensorCustom
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Sfondo_Easy_New2
        Me.Controls.Add(Me.ButtonToolCreaCurva)
        Me.Controls.Add(Me.ButtonToolS311A)
        Me.Controls.Add(Me.CheckBoxCustomSensoreAdvanced)
        Me.Controls.Add(Me.lblGrado)
        Me.Controls.Add(Me.cmbInterp)
        Me.Controls.Add(Me.Label45)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.btnCJC)
        Me.Controls.Add(Me.btnAggiorna)
        Me.Controls.Add(Me.pBar)
        Me.Controls.Add(Me.btnErr)
        Me.Controls.Add(Me.lblSeg)
        Me.Controls.Add(Me.numSeg)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numGrado)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.UcPunti1)
        Me.Controls.Add(Me.zgc)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSensorCustom"
        CType(Me.numGrado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSeg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents zgc As ZedGraph.ZedGraphControl
    Friend WithEvents UcPunti1 As EasyLP.ucPunti
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numGrado As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSeg As System.Windows.Forms.Label
    Friend WithEvents numSeg As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnErr As System.Windows.Forms.Button
    Friend WithEvents pBar As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnCJC As System.Windows.Forms.Button
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents cmbInterp As System.Windows.Forms.ComboBox
    Friend WithEvents lblGrado As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCustomSensoreAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonToolS311A As System.Windows.Forms.Button
    Friend WithEvents ButtonToolCreaCurva As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOffset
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOffset))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnOutScale = New System.Windows.Forms.Button()
        Me.lblUnitOffset = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numOffset = New System.Windows.Forms.NumericUpDown()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnReadT121 = New System.Windows.Forms.Button()
        CType(Me.numOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.sfondo_pulsanti
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Image = My.Resources.annulla_trasp
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnOutScale
        '
        Me.btnOutScale.BackgroundImage = My.Resources.sfondo_pulsanti
        Me.btnOutScale.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnOutScale, "btnOutScale")
        Me.btnOutScale.Image = My.Resources.ok_trasp
        Me.btnOutScale.Name = "btnOutScale"
        Me.btnOutScale.UseVisualStyleBackColor = True
        '
        'lblUnitOffset
        '
        resources.ApplyResources(Me.lblUnitOffset, "lblUnitOffset")
        Me.lblUnitOffset.BackColor = System.Drawing.Color.Transparent
        Me.lblUnitOffset.ForeColor = System.Drawing.Color.White
        Me.lblUnitOffset.Name = "lblUnitOffset"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Name = "Label11"
        '
        'numOffset
        '
        Me.numOffset.BackColor = System.Drawing.Color.LightSkyBlue
        Me.numOffset.DecimalPlaces = 2
        resources.ApplyResources(Me.numOffset, "numOffset")
        Me.numOffset.ForeColor = System.Drawing.Color.Black
        Me.numOffset.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numOffset.Maximum = New Decimal(New Integer() {1000000000, 0, 0, 0})
        Me.numOffset.Minimum = New Decimal(New Integer() {1000000000, 0, 0, -2147483648})
        Me.numOffset.Name = "numOffset"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'btnReadT121
        '
        Me.btnReadT121.BackgroundImage = My.Resources.sfondo_pulsanti
        Me.btnReadT121.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnReadT121, "btnReadT121")
        Me.btnReadT121.Name = "btnReadT121"
        Me.btnReadT121.UseVisualStyleBackColor = True
        '
        'frmOffset
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Sfondo_Easy_New2
        Me.Controls.Add(Me.btnReadT121)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnOutScale)
        Me.Controls.Add(Me.lblUnitOffset)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.numOffset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOffset"
        CType(Me.numOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnOutScale As System.Windows.Forms.Button
    Friend WithEvents lblUnitOffset As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnReadT121 As System.Windows.Forms.Button
End Class

Partial Class FormProceduraGuidata
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label239 As System.Windows.Forms.Label
    Friend WithEvents Label240 As System.Windows.Forms.Label
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents LabeltITOLO As System.Windows.Forms.Label
    Friend WithEvents Label_version As System.Windows.Forms.Label
    Friend WithEvents btnLinK121 As System.Windows.Forms.Button
    Friend WithEvents btnLinT121 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents LabelFailFlag As System.Windows.Forms.Label
    Friend WithEvents lblUnitOffset As System.Windows.Forms.Label
    Friend WithEvents Labelfail As System.Windows.Forms.Label
    Friend WithEvents mAOut_on_fail As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelVersioneFW As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVersioneFW As System.Windows.Forms.ComboBox
End Class

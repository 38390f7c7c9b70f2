Partial Class frmKeiri
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents dtDisplayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSelectDateDisplay As System.Windows.Forms.Button

End Class

Partial Class clsDatabase_Utility
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(292, 0)
        Me.Name = "clsDatabase_Utility"

    End Sub

End Class

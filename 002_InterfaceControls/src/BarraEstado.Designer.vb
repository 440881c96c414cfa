Partial Class BarraEstado

    Private Sub InitializeComponent()
        SuspendLayout()
        ' 
        ' BarraEstado
        ' 
        ResumeLayout(False)
    End Sub

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PIMLogoFabricantes
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso reloj IsNot Nothing Then
                reloj.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Fondo = New System.Windows.Forms.PictureBox()
        CType(Me.Fondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Fondo
        '
        Me.Fondo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fondo.Image = My.Resources.Resources.LogoMillas
        Me.Fondo.Location = New System.Drawing.Point(0, 0)
        Me.Fondo.Name = "Fondo"
        Me.Fondo.Size = New System.Drawing.Size(136, 70)
        Me.Fondo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Fondo.TabIndex = 0
        Me.Fondo.TabStop = False
        '
        'PIMLogoFabricantes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Controls.Add(Me.Fondo)
        Me.Name = "PIMLogoFabricantes"
        Me.Size = New System.Drawing.Size(136, 70)
        CType(Me.Fondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Fondo As System.Windows.Forms.PictureBox

End Class

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintScreen
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' Releases the image file that the preview holds open.
            If disposing AndAlso PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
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
        Me.components = New System.ComponentModel.Container
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.guardar = New RalreroButton(Me.components)
        Me.Imprimir = New RalreroButton(Me.components)
        Me.BarraEstado1 = New BarraEstado
        Me.BarraSup1 = New BarraSup(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(15, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(15)
        Me.PictureBox1.Size = New System.Drawing.Size(521, 314)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'guardar
        '
        Me.guardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.guardar.AutoEllipsis = True
        Me.guardar.BackColor = System.Drawing.Color.Transparent
        Me.guardar.Color = System.Drawing.Color.Transparent
        Me.guardar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.guardar.enabled = True
        Me.guardar.FlatAppearance.BorderSize = 0
        Me.guardar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.guardar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.guardar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.guardar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.guardar.ForeColor = System.Drawing.Color.White
        Me.guardar.Location = New System.Drawing.Point(284, 359)
        Me.guardar.Name = "guardar"
        Me.guardar.PredefinedColor = RalreroButton.PredefinedColors.Talbeto
        Me.guardar.Size = New System.Drawing.Size(252, 27)
        Me.guardar.TabIndex = 20
        Me.guardar.Text = "Guardar como imagen"
        Me.guardar.UseVisualStyleBackColor = False
        '
        'Imprimir
        '
        Me.Imprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Imprimir.AutoEllipsis = True
        Me.Imprimir.BackColor = System.Drawing.Color.Transparent
        Me.Imprimir.Color = System.Drawing.Color.Transparent
        Me.Imprimir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Imprimir.enabled = True
        Me.Imprimir.FlatAppearance.BorderSize = 0
        Me.Imprimir.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Imprimir.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Imprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Imprimir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Imprimir.ForeColor = System.Drawing.Color.White
        Me.Imprimir.Location = New System.Drawing.Point(15, 359)
        Me.Imprimir.Name = "Imprimir"
        Me.Imprimir.PredefinedColor = RalreroButton.PredefinedColors.Talbeto
        Me.Imprimir.Size = New System.Drawing.Size(152, 27)
        Me.Imprimir.TabIndex = 17
        Me.Imprimir.Text = "Imprimir"
        Me.Imprimir.UseVisualStyleBackColor = False
        '
        'BarraEstado1
        '
        Me.BarraEstado1._ARK_ShowBotonAceptar = False
        Me.BarraEstado1._ARK_ShowBotoncancelar = False
        Me.BarraEstado1._ARK_ShowBotonGuardar = False
        Me.BarraEstado1._ARK_ShowNameProgram = True
        Me.BarraEstado1._ARK_ShowPaginaweb = True
        Me.BarraEstado1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BarraEstado1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BarraEstado1.BackColorOnPanel = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BarraEstado1.BackColorPanel = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BarraEstado1.CopyRight = "GarvoZa"
        Me.BarraEstado1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarraEstado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BarraEstado1.ForeColor = System.Drawing.Color.White
        Me.BarraEstado1.Location = New System.Drawing.Point(0, 401)
        Me.BarraEstado1.MaximumSize = New System.Drawing.Size(0, 25)
        Me.BarraEstado1.Name = "BarraEstado1"
        Me.BarraEstado1.Size = New System.Drawing.Size(550, 25)
        Me.BarraEstado1.SizingGrip = True
        Me.BarraEstado1.TabIndex = 14
        '
        'BarraSup1
        '
        Me.BarraSup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarraSup1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BarraSup1.Icono = Nothing
        Me.BarraSup1.Location = New System.Drawing.Point(0, 0)
        Me.BarraSup1.Margin = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BarraSup1.Name = "BarraSup1"
        Me.BarraSup1.ShowBotonAlmacen = False
        Me.BarraSup1.ShowBotonImprimir = False
        Me.BarraSup1.ShowBotonMax = False
        Me.BarraSup1.ShowBotonMin = False
        Me.BarraSup1.Size = New System.Drawing.Size(550, 28)
        Me.BarraSup1.TabIndex = 0
        Me.BarraSup1.Titulo = "Imprimir ventana de diálogo."
        Me.BarraSup1.TituloAuto = True
        '
        'PrintScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(550, 426)
        Me.Controls.Add(Me.guardar)
        Me.Controls.Add(Me.Imprimir)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BarraEstado1)
        Me.Controls.Add(Me.BarraSup1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(550, 426)
        Me.Name = "PrintScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PrintScreen"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraSup1 As BarraSup
    Friend WithEvents BarraEstado1 As BarraEstado
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Imprimir As RalreroButton
    Friend WithEvents guardar As RalreroButton
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class

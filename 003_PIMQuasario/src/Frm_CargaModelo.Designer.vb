<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_CargaModelo
    Inherits InterfaceControls.MyForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_CargaModelo))
        Me.PimGrupo1 = New BIMControles.PIMGrupo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Descripcion = New System.Windows.Forms.Label()
        Me.PimGrupo1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Size = New System.Drawing.Size(498, 28)
        Me.BarraSupForm.Titulo = "CARGANDO MODELO BIM"
        Me.BarraSupForm.TituloAuto = False
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Controls.Add(Me.Label1)
        Me.PimGrupo1.Controls.Add(Me.PictureBox1)
        Me.PimGrupo1.Controls.Add(Me.Descripcion)
        Me.PimGrupo1.Location = New System.Drawing.Point(10, 38)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Size = New System.Drawing.Size(479, 479)
        Me.PimGrupo1.TabIndex = 17
        Me.PimGrupo1.Title = "MODELO BIM DE QUASARIO"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(81, 445)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 22)
        Me.Label1.TabIndex = 103
        Me.Label1.Text = "Por favor, espere mientras se realiza la carga del modelo."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(456, 319)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'Descripcion
        '
        Me.Descripcion.AutoEllipsis = True
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Descripcion.Location = New System.Drawing.Point(10, 365)
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Size = New System.Drawing.Size(460, 59)
        Me.Descripcion.TabIndex = 47
        Me.Descripcion.Text = "Este edificio BIM ha sido creado para que usted pueda comprobar, sobre un ejemplo" &
    " real, las posibilidades de aplicación de las soluciones constructivas de QUASARIO" &
    "."
        Me.Descripcion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frm_CargaModelo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(498, 529)
        Me.Controls.Add(Me.PimGrupo1)
        Me.MinimumSize = New System.Drawing.Size(498, 529)
        Me.Name = "Frm_CargaModelo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Frm_CargaModelo"
        Me.Controls.SetChildIndex(Me.BarraSupForm, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo1, 0)
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PimGrupo1 As BIMControles.PIMGrupo
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Descripcion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

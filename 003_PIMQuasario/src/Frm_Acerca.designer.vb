<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Acerca
    Inherits InterfaceControls.MyForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Acerca))
        Me.PimGrupo2 = New BIMControles.PIMGrupo()
        Me.paginaweb = New System.Windows.Forms.LinkLabel()
        Me.PimLogotipo1 = New BIMControles.PIMLogotipo()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.descripcion = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PimGrupo1 = New BIMControles.PIMGrupo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PimGrupo2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PimGrupo1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Size = New System.Drawing.Size(535, 28)
        Me.BarraSupForm.Titulo = "ACERCA DE QUASARIO"
        Me.BarraSupForm.TituloAuto = False
        '
        'PimGrupo2
        '
        Me.PimGrupo2.Checked = False
        Me.PimGrupo2.Collapsable = False
        Me.PimGrupo2.Collapsed = False
        Me.PimGrupo2.Controls.Add(Me.paginaweb)
        Me.PimGrupo2.Controls.Add(Me.PimLogotipo1)
        Me.PimGrupo2.Controls.Add(Me.PictureBox2)
        Me.PimGrupo2.Controls.Add(Me.Label1)
        Me.PimGrupo2.Controls.Add(Me.descripcion)
        Me.PimGrupo2.Controls.Add(Me.PictureBox1)
        Me.PimGrupo2.Icon = Nothing
        Me.PimGrupo2.Location = New System.Drawing.Point(10, 129)
        Me.PimGrupo2.Name = "PimGrupo2"
        Me.PimGrupo2.Selectable = False
        Me.PimGrupo2.Size = New System.Drawing.Size(517, 374)
        Me.PimGrupo2.SubTitle = ""
        Me.PimGrupo2.TabIndex = 62
        Me.PimGrupo2.TipoCheck = BIMControles.PIMGrupo.typeCheck.Aspa
        Me.PimGrupo2.Title = "DISEÑADA Y DESARROLLADA POR:"
        '
        'paginaweb
        '
        Me.paginaweb.AutoSize = True
        Me.paginaweb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.paginaweb.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.paginaweb.LinkColor = System.Drawing.Color.Black
        Me.paginaweb.Location = New System.Drawing.Point(402, 348)
        Me.paginaweb.Name = "paginaweb"
        Me.paginaweb.Size = New System.Drawing.Size(103, 17)
        Me.paginaweb.TabIndex = 59
        Me.paginaweb.TabStop = True
        Me.paginaweb.Text = "www.ladrillos.example"
        '
        'PimLogotipo1
        '
        Me.PimLogotipo1.BackColor = System.Drawing.Color.Transparent
        Me.PimLogotipo1.Empresa = BIMControles.PIMLogotipo.Marca.Quasario
        Me.PimLogotipo1.Location = New System.Drawing.Point(20, 36)
        Me.PimLogotipo1.Name = "PimLogotipo1"
        Me.PimLogotipo1.Size = New System.Drawing.Size(483, 46)
        Me.PimLogotipo1.TabIndex = 58
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(38, 207)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(446, 68)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 53
        Me.PictureBox2.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(22, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(483, 57)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Los fabricantes más importantes de ladrillo de gran formato en España, se unen pa" &
    "ra crear un sistema constructivo que aúna las ventajas del ladrillo cerámico con" &
    " las de la placa de yeso laminado."
        '
        'descripcion
        '
        Me.descripcion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descripcion.ForeColor = System.Drawing.Color.Black
        Me.descripcion.Location = New System.Drawing.Point(22, 92)
        Me.descripcion.Name = "descripcion"
        Me.descripcion.Size = New System.Drawing.Size(483, 40)
        Me.descripcion.TabIndex = 56
        Me.descripcion.Text = "QUASARIO nace ante la necesidad del mercado de tener sistema constructivo de parti" &
    "ciones verticales con altas prestaciones."
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(38, 281)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(446, 56)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 52
        Me.PictureBox1.TabStop = False
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Checked = False
        Me.PimGrupo1.Collapsable = False
        Me.PimGrupo1.Collapsed = False
        Me.PimGrupo1.Controls.Add(Me.Label2)
        Me.PimGrupo1.Icon = Nothing
        Me.PimGrupo1.Location = New System.Drawing.Point(10, 38)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Selectable = False
        Me.PimGrupo1.Size = New System.Drawing.Size(517, 79)
        Me.PimGrupo1.SubTitle = ""
        Me.PimGrupo1.TabIndex = 61
        Me.PimGrupo1.TipoCheck = BIMControles.PIMGrupo.typeCheck.Aspa
        Me.PimGrupo1.Title = "APLICACIÓN QUASARIO PARA REVIT"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(22, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(481, 39)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Esta aplicación para REVIT permite asignar facil y rapidamente las soluciones con" &
    "structivas de QUASARIO en sus proyectos de arquitectura."
        '
        'Frm_Acerca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(535, 513)
        Me.Controls.Add(Me.PimGrupo2)
        Me.Controls.Add(Me.PimGrupo1)
        Me.MaximumSize = New System.Drawing.Size(535, 513)
        Me.MinimumSize = New System.Drawing.Size(535, 513)
        Me.Name = "Frm_Acerca"
        Me.Text = "example"
        Me.Controls.SetChildIndex(Me.BarraSupForm, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo1, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo2, 0)
        Me.PimGrupo2.ResumeLayout(False)
        Me.PimGrupo2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents descripcion As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PimGrupo1 As BIMControles.PIMGrupo
    Friend WithEvents PimGrupo2 As BIMControles.PIMGrupo
    Friend WithEvents PimLogotipo1 As BIMControles.PIMLogotipo
    Friend WithEvents paginaweb As LinkLabel
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_AsignarFamilia
    Inherits InterfaceControls.MyForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_AsignarFamilia))
        Me.BarraEstado1 = New InterfaceControls.BarraEstado()
        Me.BandaSuperior1 = New InterfaceControls.BandaSuperior()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnFicha = New BIMControles.PIMButton()
        Me.BtnPropiedades = New BIMControles.PIMButton()
        Me.RecintoB = New BIMControles.PIMRecintos()
        Me.RecintoA = New BIMControles.PIMRecintos()
        Me.MismoUso = New BIMControles.PIMCheckBox()
        Me.PimGrupo2 = New BIMControles.PIMGrupo()
        Me.PimGrupo1 = New BIMControles.PIMGrupo()
        Me.PanelDatosMuro = New System.Windows.Forms.SplitContainer()
        Me.ImagenWall = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Descripcion = New System.Windows.Forms.Label()
        Me.Composicion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TipoTitulo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PimLogoFabricantes1 = New BIMControles.PIMLogoFabricantes()
        Me.PimLogotipo1 = New BIMControles.PIMLogotipo()
        Me.BtnAceptar = New BIMControles.PIMButton()
        Me.PimGrupo2.SuspendLayout()
        Me.PimGrupo1.SuspendLayout()
        CType(Me.PanelDatosMuro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDatosMuro.Panel1.SuspendLayout()
        Me.PanelDatosMuro.Panel2.SuspendLayout()
        Me.PanelDatosMuro.SuspendLayout()
        CType(Me.ImagenWall, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Location = New System.Drawing.Point(120, 0)
        Me.BarraSupForm.Size = New System.Drawing.Size(587, 28)
        Me.BarraSupForm.Titulo = "ASIGNAR FAMILIAS QUASARIO"
        Me.BarraSupForm.TituloAuto = False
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
        Me.BarraEstado1.BackColorOnPanel = System.Drawing.Color.Empty
        Me.BarraEstado1.BackColorPanel = System.Drawing.Color.Empty
        Me.BarraEstado1.CopyRight = "Dalvifen"
        Me.BarraEstado1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarraEstado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BarraEstado1.ForeColor = System.Drawing.Color.White
        Me.BarraEstado1.Location = New System.Drawing.Point(120, 797)
        Me.BarraEstado1.Name = "BarraEstado1"
        Me.BarraEstado1.PaginaWeb = "www.quasario.example"
        Me.BarraEstado1.Size = New System.Drawing.Size(587, 28)
        Me.BarraEstado1.SizingGrip = True
        Me.BarraEstado1.TabIndex = 38
        '
        'BandaSuperior1
        '
        Me.BandaSuperior1._ARK_LogoAuto = True
        Me.BandaSuperior1._ARK_Logotipo = InterfaceControls.BandaSuperior.Logotipo.Quasario
        Me.BandaSuperior1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.BandaSuperior1.BorderWidth = 1
        Me.BandaSuperior1.ColorSubTitulo = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BandaSuperior1.ColorTitulo = System.Drawing.Color.White
        Me.BandaSuperior1.Curvature = 0
        Me.BandaSuperior1.CurveMode = InterfaceControls.BandaSuperior.CornerCurveMode.None
        Me.BandaSuperior1.Descripcion = "Asignar productos de Quasario en el Proyecto"
        Me.BandaSuperior1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BandaSuperior1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteSubTitulo = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteTitulo = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.GradientMode = InterfaceControls.BandaSuperior.LinearGradientMode.ForwardDiagonal
        Me.BandaSuperior1.ImagenesCentrales = Nothing
        Me.BandaSuperior1.ImagenLateral = Nothing
        Me.BandaSuperior1.ImagenLateralOn = Nothing
        Me.BandaSuperior1.Location = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.MargenX = 20.0!
        Me.BandaSuperior1.Name = "BandaSuperior1"
        Me.BandaSuperior1.Orientacion = InterfaceControls.BandaSuperior.Orientado.Vertical
        Me.BandaSuperior1.SituacionImagenes = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.Size = New System.Drawing.Size(120, 825)
        Me.BandaSuperior1.TabIndex = 37
        Me.BandaSuperior1.Titulo = "ASIGNAR FAMILIAS QUASARIO"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Soluciones QUASARIO"
        '
        'BtnFicha
        '
        Me.BtnFicha.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.BtnFicha.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnFicha.Location = New System.Drawing.Point(375, 235)
        Me.BtnFicha.Name = "BtnFicha"
        Me.BtnFicha.Size = New System.Drawing.Size(168, 24)
        Me.BtnFicha.TabIndex = 52
        Me.BtnFicha.Title = "FICHA TÉCNICA"
        Me.ToolTip1.SetToolTip(Me.BtnFicha, "Haga clic para ver la ficha técnica de la solución elegida.")
        '
        'BtnPropiedades
        '
        Me.BtnPropiedades.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.BtnPropiedades.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnPropiedades.Location = New System.Drawing.Point(10, 233)
        Me.BtnPropiedades.Name = "BtnPropiedades"
        Me.BtnPropiedades.Size = New System.Drawing.Size(168, 24)
        Me.BtnPropiedades.TabIndex = 51
        Me.BtnPropiedades.Title = "PROPIEDADES"
        Me.ToolTip1.SetToolTip(Me.BtnPropiedades, "Haga clic para ver las propiedades de la solución elegida.")
        '
        'RecintoB
        '
        Me.RecintoB.current = ""
        Me.RecintoB.isAuto = False
        Me.RecintoB.Location = New System.Drawing.Point(419, 153)
        Me.RecintoB.Margin = New System.Windows.Forms.Padding(0)
        Me.RecintoB.MinimumSize = New System.Drawing.Size(277, 353)
        Me.RecintoB.Name = "RecintoB"
        Me.RecintoB.nameAuto = ""
        Me.RecintoB.Size = New System.Drawing.Size(277, 353)
        Me.RecintoB.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.RecintoB, "Seleccione el tipo de recinto para localizar la solución de QUASARIO ideal.")
        Me.RecintoB.userNames = Nothing
        '
        'RecintoA
        '
        Me.RecintoA.current = ""
        Me.RecintoA.isAuto = False
        Me.RecintoA.Location = New System.Drawing.Point(130, 153)
        Me.RecintoA.Margin = New System.Windows.Forms.Padding(0)
        Me.RecintoA.MinimumSize = New System.Drawing.Size(277, 353)
        Me.RecintoA.Name = "RecintoA"
        Me.RecintoA.nameAuto = ""
        Me.RecintoA.Size = New System.Drawing.Size(277, 353)
        Me.RecintoA.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.RecintoA, "Seleccione el tipo de recinto para localizar la solución de QUASARIO ideal.")
        Me.RecintoA.userNames = Nothing
        '
        'MismoUso
        '
        Me.MismoUso.Appearance = System.Windows.Forms.Appearance.Button
        Me.MismoUso.AutoSize = True
        Me.MismoUso.BackColor = System.Drawing.Color.Transparent
        Me.MismoUso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MismoUso.FlatAppearance.BorderSize = 0
        Me.MismoUso.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.MismoUso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.MismoUso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.MismoUso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.MismoUso.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.MismoUso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.MismoUso.Image = CType(resources.GetObject("MismoUso.Image"), System.Drawing.Image)
        Me.MismoUso.Location = New System.Drawing.Point(11, 3)
        Me.MismoUso.Margin = New System.Windows.Forms.Padding(0)
        Me.MismoUso.Name = "MismoUso"
        Me.MismoUso.Size = New System.Drawing.Size(453, 31)
        Me.MismoUso.Small = False
        Me.MismoUso.TabIndex = 43
        Me.MismoUso.Text = "Los dos recintos pertenecen a la misma unidad de uso."
        Me.MismoUso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.MismoUso, "Marque cuando los dos recintos marcados pertenezcan a la misma unidad de uso.")
        Me.MismoUso.UseVisualStyleBackColor = False
        '
        'PimGrupo2
        '
        Me.PimGrupo2.Controls.Add(Me.MismoUso)
        Me.PimGrupo2.Location = New System.Drawing.Point(130, 107)
        Me.PimGrupo2.MinimumSize = New System.Drawing.Size(566, 0)
        Me.PimGrupo2.Name = "PimGrupo2"
        Me.PimGrupo2.Size = New System.Drawing.Size(566, 38)
        Me.PimGrupo2.TabIndex = 53
        Me.PimGrupo2.Title = ""
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Controls.Add(Me.PanelDatosMuro)
        Me.PimGrupo1.Location = New System.Drawing.Point(130, 513)
        Me.PimGrupo1.MinimumSize = New System.Drawing.Size(565, 269)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Size = New System.Drawing.Size(565, 269)
        Me.PimGrupo1.TabIndex = 51
        Me.PimGrupo1.Title = "PARTICIÓN IDEAL"
        '
        'PanelDatosMuro
        '
        Me.PanelDatosMuro.Location = New System.Drawing.Point(5, 4)
        Me.PanelDatosMuro.Name = "PanelDatosMuro"
        '
        'PanelDatosMuro.Panel1
        '
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.BtnFicha)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.BtnPropiedades)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.ImagenWall)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.Label3)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.Descripcion)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.Composicion)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.Label7)
        Me.PanelDatosMuro.Panel1.Controls.Add(Me.TipoTitulo)
        '
        'PanelDatosMuro.Panel2
        '
        Me.PanelDatosMuro.Panel2.Controls.Add(Me.Label2)
        Me.PanelDatosMuro.Panel2.Controls.Add(Me.Label1)
        Me.PanelDatosMuro.Panel2Collapsed = True
        Me.PanelDatosMuro.Size = New System.Drawing.Size(557, 262)
        Me.PanelDatosMuro.SplitterDistance = 165
        Me.PanelDatosMuro.TabIndex = 51
        '
        'ImagenWall
        '
        Me.ImagenWall.Image = CType(resources.GetObject("ImagenWall.Image"), System.Drawing.Image)
        Me.ImagenWall.Location = New System.Drawing.Point(301, 3)
        Me.ImagenWall.Name = "ImagenWall"
        Me.ImagenWall.Size = New System.Drawing.Size(252, 231)
        Me.ImagenWall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImagenWall.TabIndex = 47
        Me.ImagenWall.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 17)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "DESCRIPCIÓN"
        '
        'Descripcion
        '
        Me.Descripcion.AutoEllipsis = True
        Me.Descripcion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Descripcion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Descripcion.Location = New System.Drawing.Point(7, 129)
        Me.Descripcion.Name = "Descripcion"
        Me.Descripcion.Size = New System.Drawing.Size(288, 105)
        Me.Descripcion.TabIndex = 46
        Me.Descripcion.Text = "Doble tabique de ladrilo hueco doble de gran formato y ladrillo hueco triple de gr" &
    "an formato con aislamiento entre ambas caras trasdosado directo con playa de yes" &
    "o laminado en ambas caras"
        '
        'Composicion
        '
        Me.Composicion.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Composicion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Composicion.Location = New System.Drawing.Point(6, 79)
        Me.Composicion.Name = "Composicion"
        Me.Composicion.Size = New System.Drawing.Size(289, 21)
        Me.Composicion.TabIndex = 44
        Me.Composicion.Text = "PYL+LHGF7-t+bp+AP+LHGF7+bp+PYL"
        Me.Composicion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(7, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 17)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "COMPOSICIÓN PARTICIÓN"
        '
        'TipoTitulo
        '
        Me.TipoTitulo.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TipoTitulo.ForeColor = System.Drawing.Color.Black
        Me.TipoTitulo.Location = New System.Drawing.Point(3, 23)
        Me.TipoTitulo.Name = "TipoTitulo"
        Me.TipoTitulo.Size = New System.Drawing.Size(292, 35)
        Me.TipoTitulo.TabIndex = 42
        Me.TipoTitulo.Text = "M_2A+"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(10, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(480, 50)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Por favor, seleccione en las listas los tipos de recinto que son divididos por el" &
    " muro seleccionado."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(486, 35)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "No se ha podido encontrar."
        '
        'PimLogoFabricantes1
        '
        Me.PimLogoFabricantes1.BackColor = System.Drawing.Color.White
        Me.PimLogoFabricantes1.BackgroundImage = CType(resources.GetObject("PimLogoFabricantes1.BackgroundImage"), System.Drawing.Image)
        Me.PimLogoFabricantes1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PimLogoFabricantes1.Location = New System.Drawing.Point(550, 32)
        Me.PimLogoFabricantes1.Name = "PimLogoFabricantes1"
        Me.PimLogoFabricantes1.Size = New System.Drawing.Size(145, 70)
        Me.PimLogoFabricantes1.TabIndex = 52
        '
        'PimLogotipo1
        '
        Me.PimLogotipo1.BackColor = System.Drawing.Color.Transparent
        Me.PimLogotipo1.Empresa = BIMControles.PIMLogotipo.Marca.PIM_grey
        Me.PimLogotipo1.Location = New System.Drawing.Point(17, 47)
        Me.PimLogotipo1.Name = "PimLogotipo1"
        Me.PimLogotipo1.Size = New System.Drawing.Size(482, 43)
        Me.PimLogotipo1.TabIndex = 39
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAceptar.BackColor = System.Drawing.Color.White
        Me.BtnAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.BtnAceptar.Location = New System.Drawing.Point(591, 791)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 30)
        Me.BtnAceptar.TabIndex = 60
        Me.BtnAceptar.Title = "Aceptar"
        '
        'Frm_AsignarFamilia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(707, 825)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.PimGrupo2)
        Me.Controls.Add(Me.PimLogoFabricantes1)
        Me.Controls.Add(Me.PimGrupo1)
        Me.Controls.Add(Me.RecintoB)
        Me.Controls.Add(Me.RecintoA)
        Me.Controls.Add(Me.PimLogotipo1)
        Me.Controls.Add(Me.BarraEstado1)
        Me.Controls.Add(Me.BandaSuperior1)
        Me.MaximumSize = New System.Drawing.Size(707, 825)
        Me.MinimumSize = New System.Drawing.Size(707, 825)
        Me.Name = "Frm_AsignarFamilia"
        Me.Text = "Frm_AsignarFamilia"
        Me.Controls.SetChildIndex(Me.BandaSuperior1, 0)
        Me.Controls.SetChildIndex(Me.BarraEstado1, 0)
        Me.Controls.SetChildIndex(Me.BarraSupForm, 0)
        Me.Controls.SetChildIndex(Me.PimLogotipo1, 0)
        Me.Controls.SetChildIndex(Me.RecintoA, 0)
        Me.Controls.SetChildIndex(Me.RecintoB, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo1, 0)
        Me.Controls.SetChildIndex(Me.PimLogoFabricantes1, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo2, 0)
        Me.Controls.SetChildIndex(Me.BtnAceptar, 0)
        Me.PimGrupo2.ResumeLayout(False)
        Me.PimGrupo2.PerformLayout()
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        Me.PanelDatosMuro.Panel1.ResumeLayout(False)
        Me.PanelDatosMuro.Panel1.PerformLayout()
        Me.PanelDatosMuro.Panel2.ResumeLayout(False)
        CType(Me.PanelDatosMuro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDatosMuro.ResumeLayout(False)
        CType(Me.ImagenWall, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraEstado1 As InterfaceControls.BarraEstado
    Friend WithEvents BandaSuperior1 As InterfaceControls.BandaSuperior
    Friend WithEvents PimLogotipo1 As BIMControles.PIMLogotipo
    Friend WithEvents RecintoA As BIMControles.PIMRecintos
    Friend WithEvents RecintoB As BIMControles.PIMRecintos
    Friend WithEvents MismoUso As BIMControles.PIMCheckBox
    Friend WithEvents ImagenWall As System.Windows.Forms.PictureBox
    Friend WithEvents Descripcion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Composicion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TipoTitulo As System.Windows.Forms.Label
    Friend WithEvents PimGrupo1 As BIMControles.PIMGrupo
    Friend WithEvents PanelDatosMuro As System.Windows.Forms.SplitContainer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnFicha As BIMControles.PIMButton
    Friend WithEvents BtnPropiedades As BIMControles.PIMButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PimLogoFabricantes1 As BIMControles.PIMLogoFabricantes

    Friend WithEvents PimGrupo2 As BIMControles.PIMGrupo
    Friend WithEvents BtnAceptar As BIMControles.PIMButton
End Class

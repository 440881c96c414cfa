<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Buscador
    Inherits InterfaceControls.MyForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New Global.System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Buscador))
        Me.BarraEstado1 = New InterfaceControls.BarraEstado()
        Me.BandaSuperior1 = New InterfaceControls.BandaSuperior()
        Me.FamiliaUsuario = New BIMControles.PIMFamilies()
        Me.PimGrupo3 = New BIMControles.PIMGrupo()
        Me.PanelAplicar = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.CrearNuevoMuro = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.sustituirAutomatico = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.sustituirManual = New System.Windows.Forms.Label()
        Me.Beneficios = New BIMControles.PRIMProfits()
        Me.PimGrupo2 = New BIMControles.PIMGrupo()
        Me.ListadoMuros = New BIMControles.PIMListaMuros()
        Me.PanelFiltros = New BIMControles.PIMGrupo()
        Me.PanelEspesor = New System.Windows.Forms.Panel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ValorEspesor = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.sliderEspesor = New System.Windows.Forms.TrackBar()
        Me.PanelPrecio = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ValorPrecio = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.sliderPrecio = New System.Windows.Forms.TrackBar()
        Me.PanelRuido = New System.Windows.Forms.Panel()
        Me.ValorRuido = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sliderRuido = New System.Windows.Forms.TrackBar()
        Me.PanelUso = New System.Windows.Forms.Panel()
        Me.DownUsos = New System.Windows.Forms.PictureBox()
        Me.ValorUso = New System.Windows.Forms.Label()
        Me.FiltroEspesor = New BIMControles.PIMCheckBox()
        Me.FiltroPrecio = New BIMControles.PIMCheckBox()
        Me.FiltroRuido = New BIMControles.PIMCheckBox()
        Me.FiltroUso = New BIMControles.PIMCheckBox()
        Me.PimLogotipo1 = New BIMControles.PIMLogotipo()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PimCheckBox4 = New BIMControles.PIMCheckBox()
        Me.PimCheckBox3 = New BIMControles.PIMCheckBox()
        Me.PimCheckBox2 = New BIMControles.PIMCheckBox()
        Me.PimCheckBox1 = New BIMControles.PIMCheckBox()
        Me.PimLogoFabricantes1 = New BIMControles.PIMLogoFabricantes()
        Me.BtnAceptar = New BIMControles.PIMButton()
        Me.PimGrupo3.SuspendLayout()
        Me.PanelAplicar.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.PimGrupo2.SuspendLayout()
        Me.PanelFiltros.SuspendLayout()
        Me.PanelEspesor.SuspendLayout()
        CType(Me.sliderEspesor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPrecio.SuspendLayout()
        CType(Me.sliderPrecio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRuido.SuspendLayout()
        CType(Me.sliderRuido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUso.SuspendLayout()
        CType(Me.DownUsos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Location = New System.Drawing.Point(120, 0)
        Me.BarraSupForm.Size = New System.Drawing.Size(620, 28)
        Me.BarraSupForm.Titulo = "BUSCADOR DE SOLUCIONES QUASARIO"
        Me.BarraSupForm.TituloAuto = False
        '
        'BarraEstado1
        '
        Me.BarraEstado1._ARK_ShowBotonAceptar = True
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
        Me.BarraEstado1.PaginaWeb = "www.quasario.es"
        Me.BarraEstado1.Size = New System.Drawing.Size(620, 28)
        Me.BarraEstado1.SizingGrip = True
        Me.BarraEstado1.TabIndex = 40
        '
        'BandaSuperior1
        '
        Me.BandaSuperior1._ARK_LogoAuto = True
        Me.BandaSuperior1._ARK_Logotipo = InterfaceControls.BandaSuperior.Logotipo.PIM
        Me.BandaSuperior1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.BandaSuperior1.BorderWidth = 1
        Me.BandaSuperior1.ColorSubTitulo = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BandaSuperior1.ColorTitulo = System.Drawing.Color.White
        Me.BandaSuperior1.Curvature = 0
        Me.BandaSuperior1.CurveMode = CType(15, InterfaceControls.BandaSuperior.CornerCurveMode)
        Me.BandaSuperior1.Descripcion = "Busca soluciones Quasario para su proyecto"
        Me.BandaSuperior1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BandaSuperior1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteSubTitulo = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteTitulo = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.GradientMode = CType(4, InterfaceControls.BandaSuperior.LinearGradientMode)
        Me.BandaSuperior1.ImagenesCentrales = Nothing
        Me.BandaSuperior1.ImagenLateral = Nothing
        Me.BandaSuperior1.ImagenLateralOn = Nothing
        Me.BandaSuperior1.Location = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.MargenX = 20.0!
        Me.BandaSuperior1.Name = "BandaSuperior1"
        Me.BandaSuperior1.Orientacion = InterfaceControls.BandaSuperior.Orientado.Vertical
        Me.BandaSuperior1.SituacionImagenes = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.Size = New System.Drawing.Size(120, 825)
        Me.BandaSuperior1.TabIndex = 39
        Me.BandaSuperior1.Titulo = "BUSCADOR DE SOLUCIONES QUASARIO"
        '
        'FamiliaUsuario
        '
        Me.FamiliaUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FamiliaUsuario.Location = New System.Drawing.Point(126, 586)
        Me.FamiliaUsuario.Name = "FamiliaUsuario"
        Me.FamiliaUsuario.Size = New System.Drawing.Size(606, 83)
        Me.FamiliaUsuario.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.FamiliaUsuario, "Seleccione la familia de su modelo que desea sustituir por QUASARIO.")
        '
        'PimGrupo3
        '
        Me.PimGrupo3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PimGrupo3.Controls.Add(Me.PanelAplicar)
        Me.PimGrupo3.Location = New System.Drawing.Point(127, 676)
        Me.PimGrupo3.Name = "PimGrupo3"
        Me.PimGrupo3.Size = New System.Drawing.Size(605, 106)
        Me.PimGrupo3.TabIndex = 49
        Me.PimGrupo3.Title = "APLIQUE QUASARIO EN EL PROYECTO"
        '
        'PanelAplicar
        '
        Me.PanelAplicar.Controls.Add(Me.Panel1)
        Me.PanelAplicar.Controls.Add(Me.Panel14)
        Me.PanelAplicar.Controls.Add(Me.Panel8)
        Me.PanelAplicar.Location = New System.Drawing.Point(12, 30)
        Me.PanelAplicar.Name = "PanelAplicar"
        Me.PanelAplicar.Size = New System.Drawing.Size(578, 71)
        Me.PanelAplicar.TabIndex = 56
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel1.Location = New System.Drawing.Point(394, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel1.Size = New System.Drawing.Size(175, 67)
        Me.Panel1.TabIndex = 54
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.CrearNuevoMuro)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(173, 65)
        Me.Panel2.TabIndex = 41
        '
        'CrearNuevoMuro
        '
        Me.CrearNuevoMuro.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.CrearNuevoMuro.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrearNuevoMuro.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CrearNuevoMuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.CrearNuevoMuro.Image = CType(resources.GetObject("CrearNuevoMuro.Image"), System.Drawing.Image)
        Me.CrearNuevoMuro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.CrearNuevoMuro.Location = New System.Drawing.Point(0, 0)
        Me.CrearNuevoMuro.Name = "CrearNuevoMuro"
        Me.CrearNuevoMuro.Padding = New System.Windows.Forms.Padding(6)
        Me.CrearNuevoMuro.Size = New System.Drawing.Size(173, 65)
        Me.CrearNuevoMuro.TabIndex = 37
        Me.CrearNuevoMuro.Text = "CREAR NUEVO MURO"
        Me.CrearNuevoMuro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.CrearNuevoMuro, "Permite crear nuevos muros usando la solución de QUASARIO.")
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.Controls.Add(Me.Panel15)
        Me.Panel14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel14.Location = New System.Drawing.Point(203, 2)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel14.Size = New System.Drawing.Size(175, 67)
        Me.Panel14.TabIndex = 53
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.White
        Me.Panel15.Controls.Add(Me.sustituirAutomatico)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(1, 1)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(173, 65)
        Me.Panel15.TabIndex = 41
        '
        'sustituirAutomatico
        '
        Me.sustituirAutomatico.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.sustituirAutomatico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sustituirAutomatico.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sustituirAutomatico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.sustituirAutomatico.Image = CType(resources.GetObject("sustituirAutomatico.Image"), System.Drawing.Image)
        Me.sustituirAutomatico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sustituirAutomatico.Location = New System.Drawing.Point(0, 0)
        Me.sustituirAutomatico.Name = "sustituirAutomatico"
        Me.sustituirAutomatico.Padding = New System.Windows.Forms.Padding(6)
        Me.sustituirAutomatico.Size = New System.Drawing.Size(173, 65)
        Me.sustituirAutomatico.TabIndex = 37
        Me.sustituirAutomatico.Text = "SUSTITUIR AUTOMÁTICO"
        Me.sustituirAutomatico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.sustituirAutomatico, "Cambia de forma automática todos los muros de la familia elegida.")
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel8.Location = New System.Drawing.Point(12, 2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel8.Size = New System.Drawing.Size(175, 67)
        Me.Panel8.TabIndex = 50
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.sustituirManual)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(1, 1)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(173, 65)
        Me.Panel9.TabIndex = 41
        '
        'sustituirManual
        '
        Me.sustituirManual.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.sustituirManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sustituirManual.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sustituirManual.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.sustituirManual.Image = CType(resources.GetObject("sustituirManual.Image"), System.Drawing.Image)
        Me.sustituirManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.sustituirManual.Location = New System.Drawing.Point(0, 0)
        Me.sustituirManual.Name = "sustituirManual"
        Me.sustituirManual.Padding = New System.Windows.Forms.Padding(6)
        Me.sustituirManual.Size = New System.Drawing.Size(173, 65)
        Me.sustituirManual.TabIndex = 37
        Me.sustituirManual.Text = "SUSTITUIR MANUAL"
        Me.sustituirManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.sustituirManual, "Permite seleccionar los muros a cambiar manualmente en el modelo.")
        '
        'Beneficios
        '
        Me.Beneficios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Beneficios.Location = New System.Drawing.Point(126, 449)
        Me.Beneficios.Name = "Beneficios"
        Me.Beneficios.Size = New System.Drawing.Size(606, 132)
        Me.Beneficios.TabIndex = 47
        '
        'PimGrupo2
        '
        Me.PimGrupo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PimGrupo2.Controls.Add(Me.ListadoMuros)
        Me.PimGrupo2.Location = New System.Drawing.Point(126, 263)
        Me.PimGrupo2.Name = "PimGrupo2"
        Me.PimGrupo2.Size = New System.Drawing.Size(606, 181)
        Me.PimGrupo2.TabIndex = 46
        Me.PimGrupo2.Title = "LOS MUROS QUE CUMPLEN SUS REQUISITOS SON:"
        '
        'ListadoMuros
        '
        Me.ListadoMuros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListadoMuros.Location = New System.Drawing.Point(9, 30)
        Me.ListadoMuros.Name = "ListadoMuros"
        Me.ListadoMuros.ShowTodosMuros = False
        Me.ListadoMuros.Size = New System.Drawing.Size(591, 143)
        Me.ListadoMuros.TabIndex = 1
        '
        'PanelFiltros
        '
        Me.PanelFiltros.Controls.Add(Me.PanelEspesor)
        Me.PanelFiltros.Controls.Add(Me.PanelPrecio)
        Me.PanelFiltros.Controls.Add(Me.PanelRuido)
        Me.PanelFiltros.Controls.Add(Me.PanelUso)
        Me.PanelFiltros.Controls.Add(Me.FiltroEspesor)
        Me.PanelFiltros.Controls.Add(Me.FiltroPrecio)
        Me.PanelFiltros.Controls.Add(Me.FiltroRuido)
        Me.PanelFiltros.Controls.Add(Me.FiltroUso)
        Me.PanelFiltros.Location = New System.Drawing.Point(126, 101)
        Me.PanelFiltros.Name = "PanelFiltros"
        Me.PanelFiltros.Size = New System.Drawing.Size(606, 155)
        Me.PanelFiltros.TabIndex = 45
        Me.PanelFiltros.Title = "BUSCAR UN MURO TENIENDO EN CUENTA..."
        '
        'PanelEspesor
        '
        Me.PanelEspesor.Controls.Add(Me.Label21)
        Me.PanelEspesor.Controls.Add(Me.ValorEspesor)
        Me.PanelEspesor.Controls.Add(Me.Label22)
        Me.PanelEspesor.Controls.Add(Me.Label23)
        Me.PanelEspesor.Controls.Add(Me.sliderEspesor)
        Me.PanelEspesor.Enabled = False
        Me.PanelEspesor.Location = New System.Drawing.Point(196, 123)
        Me.PanelEspesor.Name = "PanelEspesor"
        Me.PanelEspesor.Size = New System.Drawing.Size(404, 31)
        Me.PanelEspesor.TabIndex = 71
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(358, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(30, 17)
        Me.Label21.TabIndex = 56
        Me.Label21.Text = "cm."
        '
        'ValorEspesor
        '
        Me.ValorEspesor.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValorEspesor.Location = New System.Drawing.Point(314, 2)
        Me.ValorEspesor.Name = "ValorEspesor"
        Me.ValorEspesor.Size = New System.Drawing.Size(36, 25)
        Me.ValorEspesor.TabIndex = 54
        Me.ValorEspesor.Text = "30"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(328, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(0, 17)
        Me.Label22.TabIndex = 55
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(6, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(124, 17)
        Me.Label23.TabIndex = 52
        Me.Label23.Text = "Menor o igual que: "
        '
        'sliderEspesor
        '
        Me.sliderEspesor.Location = New System.Drawing.Point(127, 2)
        Me.sliderEspesor.Name = "sliderEspesor"
        Me.sliderEspesor.Size = New System.Drawing.Size(181, 45)
        Me.sliderEspesor.TabIndex = 53
        Me.sliderEspesor.TickStyle = System.Windows.Forms.TickStyle.None
        Me.sliderEspesor.Value = 5
        '
        'PanelPrecio
        '
        Me.PanelPrecio.Controls.Add(Me.Label20)
        Me.PanelPrecio.Controls.Add(Me.ValorPrecio)
        Me.PanelPrecio.Controls.Add(Me.Label17)
        Me.PanelPrecio.Controls.Add(Me.Label18)
        Me.PanelPrecio.Controls.Add(Me.sliderPrecio)
        Me.PanelPrecio.Enabled = False
        Me.PanelPrecio.Location = New System.Drawing.Point(196, 91)
        Me.PanelPrecio.Name = "PanelPrecio"
        Me.PanelPrecio.Size = New System.Drawing.Size(404, 31)
        Me.PanelPrecio.TabIndex = 70
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(357, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 17)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "€/m²"
        '
        'ValorPrecio
        '
        Me.ValorPrecio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValorPrecio.Location = New System.Drawing.Point(314, 2)
        Me.ValorPrecio.Name = "ValorPrecio"
        Me.ValorPrecio.Size = New System.Drawing.Size(36, 25)
        Me.ValorPrecio.TabIndex = 54
        Me.ValorPrecio.Text = "30"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(328, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(0, 17)
        Me.Label17.TabIndex = 55
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(6, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(124, 17)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Menor o igual que: "
        '
        'sliderPrecio
        '
        Me.sliderPrecio.Location = New System.Drawing.Point(127, 2)
        Me.sliderPrecio.Name = "sliderPrecio"
        Me.sliderPrecio.Size = New System.Drawing.Size(181, 45)
        Me.sliderPrecio.TabIndex = 53
        Me.sliderPrecio.TickStyle = System.Windows.Forms.TickStyle.None
        Me.sliderPrecio.Value = 5
        '
        'PanelRuido
        '
        Me.PanelRuido.Controls.Add(Me.ValorRuido)
        Me.PanelRuido.Controls.Add(Me.Label16)
        Me.PanelRuido.Controls.Add(Me.Label1)
        Me.PanelRuido.Controls.Add(Me.sliderRuido)
        Me.PanelRuido.Enabled = False
        Me.PanelRuido.Location = New System.Drawing.Point(196, 59)
        Me.PanelRuido.Name = "PanelRuido"
        Me.PanelRuido.Size = New System.Drawing.Size(404, 31)
        Me.PanelRuido.TabIndex = 69
        '
        'ValorRuido
        '
        Me.ValorRuido.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValorRuido.Location = New System.Drawing.Point(314, 2)
        Me.ValorRuido.Name = "ValorRuido"
        Me.ValorRuido.Size = New System.Drawing.Size(36, 25)
        Me.ValorRuido.TabIndex = 54
        Me.ValorRuido.Text = "56"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(356, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 17)
        Me.Label16.TabIndex = 55
        Me.Label16.Text = "dB"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 17)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Mayor o igual que: "
        '
        'sliderRuido
        '
        Me.sliderRuido.Location = New System.Drawing.Point(127, 2)
        Me.sliderRuido.Name = "sliderRuido"
        Me.sliderRuido.Size = New System.Drawing.Size(181, 45)
        Me.sliderRuido.TabIndex = 53
        Me.sliderRuido.TickStyle = System.Windows.Forms.TickStyle.None
        Me.sliderRuido.Value = 5
        '
        'PanelUso
        '
        Me.PanelUso.Controls.Add(Me.DownUsos)
        Me.PanelUso.Controls.Add(Me.ValorUso)
        Me.PanelUso.Enabled = False
        Me.PanelUso.Location = New System.Drawing.Point(196, 27)
        Me.PanelUso.Name = "PanelUso"
        Me.PanelUso.Size = New System.Drawing.Size(404, 27)
        Me.PanelUso.TabIndex = 68
        '
        'DownUsos
        '
        Me.DownUsos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownUsos.Image = CType(resources.GetObject("DownUsos.Image"), System.Drawing.Image)
        Me.DownUsos.Location = New System.Drawing.Point(358, 5)
        Me.DownUsos.Name = "DownUsos"
        Me.DownUsos.Size = New System.Drawing.Size(20, 20)
        Me.DownUsos.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.DownUsos.TabIndex = 55
        Me.DownUsos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.DownUsos, "Haga clic para cambiar el uso por el que se filtra.")
        '
        'ValorUso
        '
        Me.ValorUso.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ValorUso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ValorUso.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValorUso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.ValorUso.Location = New System.Drawing.Point(6, 4)
        Me.ValorUso.Name = "ValorUso"
        Me.ValorUso.Size = New System.Drawing.Size(344, 22)
        Me.ValorUso.TabIndex = 53
        Me.ValorUso.Text = "Tabiquería"
        '
        'FiltroEspesor
        '
        Me.FiltroEspesor.Appearance = System.Windows.Forms.Appearance.Button
        Me.FiltroEspesor.AutoSize = True
        Me.FiltroEspesor.BackColor = System.Drawing.Color.Transparent
        Me.FiltroEspesor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FiltroEspesor.FlatAppearance.BorderSize = 0
        Me.FiltroEspesor.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.FiltroEspesor.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FiltroEspesor.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FiltroEspesor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiltroEspesor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FiltroEspesor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.FiltroEspesor.Image = CType(resources.GetObject("FiltroEspesor.Image"), System.Drawing.Image)
        Me.FiltroEspesor.Location = New System.Drawing.Point(13, 122)
        Me.FiltroEspesor.Margin = New System.Windows.Forms.Padding(0)
        Me.FiltroEspesor.Name = "FiltroEspesor"
        Me.FiltroEspesor.Size = New System.Drawing.Size(130, 27)
        Me.FiltroEspesor.Small = True
        Me.FiltroEspesor.TabIndex = 67
        Me.FiltroEspesor.Text = "ESPESOR TOTAL"
        Me.FiltroEspesor.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.FiltroEspesor, "Marque para filtrar los muros por el espesor.")
        Me.FiltroEspesor.UseVisualStyleBackColor = False
        '
        'FiltroPrecio
        '
        Me.FiltroPrecio.Appearance = System.Windows.Forms.Appearance.Button
        Me.FiltroPrecio.AutoSize = True
        Me.FiltroPrecio.BackColor = System.Drawing.Color.Transparent
        Me.FiltroPrecio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FiltroPrecio.FlatAppearance.BorderSize = 0
        Me.FiltroPrecio.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.FiltroPrecio.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FiltroPrecio.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FiltroPrecio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiltroPrecio.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FiltroPrecio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.FiltroPrecio.Image = CType(resources.GetObject("FiltroPrecio.Image"), System.Drawing.Image)
        Me.FiltroPrecio.Location = New System.Drawing.Point(13, 89)
        Me.FiltroPrecio.Margin = New System.Windows.Forms.Padding(0)
        Me.FiltroPrecio.Name = "FiltroPrecio"
        Me.FiltroPrecio.Size = New System.Drawing.Size(158, 27)
        Me.FiltroPrecio.Small = True
        Me.FiltroPrecio.TabIndex = 66
        Me.FiltroPrecio.Text = "PRECIO POR METRO"
        Me.FiltroPrecio.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.FiltroPrecio, "Marque para filtrar los muros por el precio.")
        Me.FiltroPrecio.UseVisualStyleBackColor = False
        '
        'FiltroRuido
        '
        Me.FiltroRuido.Appearance = System.Windows.Forms.Appearance.Button
        Me.FiltroRuido.AutoSize = True
        Me.FiltroRuido.BackColor = System.Drawing.Color.Transparent
        Me.FiltroRuido.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FiltroRuido.FlatAppearance.BorderSize = 0
        Me.FiltroRuido.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.FiltroRuido.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FiltroRuido.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FiltroRuido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiltroRuido.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FiltroRuido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.FiltroRuido.Image = CType(resources.GetObject("FiltroRuido.Image"), System.Drawing.Image)
        Me.FiltroRuido.Location = New System.Drawing.Point(13, 58)
        Me.FiltroRuido.Margin = New System.Windows.Forms.Padding(0)
        Me.FiltroRuido.Name = "FiltroRuido"
        Me.FiltroRuido.Size = New System.Drawing.Size(163, 27)
        Me.FiltroRuido.Small = True
        Me.FiltroRuido.TabIndex = 65
        Me.FiltroRuido.Text = "P. CONTRA EL RUIDO"
        Me.FiltroRuido.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.FiltroRuido, "Marque para filtrar los muros por el nivel de protección contra el ruido.")
        Me.FiltroRuido.UseVisualStyleBackColor = False
        '
        'FiltroUso
        '
        Me.FiltroUso.Appearance = System.Windows.Forms.Appearance.Button
        Me.FiltroUso.AutoSize = True
        Me.FiltroUso.BackColor = System.Drawing.Color.Transparent
        Me.FiltroUso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FiltroUso.FlatAppearance.BorderSize = 0
        Me.FiltroUso.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.FiltroUso.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FiltroUso.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FiltroUso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FiltroUso.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.FiltroUso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.FiltroUso.Image = CType(resources.GetObject("FiltroUso.Image"), System.Drawing.Image)
        Me.FiltroUso.Location = New System.Drawing.Point(13, 27)
        Me.FiltroUso.Margin = New System.Windows.Forms.Padding(0)
        Me.FiltroUso.Name = "FiltroUso"
        Me.FiltroUso.Size = New System.Drawing.Size(153, 27)
        Me.FiltroUso.Small = True
        Me.FiltroUso.TabIndex = 64
        Me.FiltroUso.Text = "USO O APLICACIÓN"
        Me.FiltroUso.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.FiltroUso, "Marque para filtrar los muros por su uso.")
        Me.FiltroUso.UseVisualStyleBackColor = False
        '
        'PimLogotipo1
        '
        Me.PimLogotipo1.BackColor = System.Drawing.Color.Transparent
        Me.PimLogotipo1.Empresa = BIMControles.PIMLogotipo.Marca.Ninguna
        Me.PimLogotipo1.Location = New System.Drawing.Point(20, 40)
        Me.PimLogotipo1.Name = "PimLogotipo1"
        Me.PimLogotipo1.Size = New System.Drawing.Size(482, 43)
        Me.PimLogotipo1.TabIndex = 43
        Me.ToolTip1.ToolTipTitle = "Soluciones QUASARIO"
        '
        'PimCheckBox4
        '
        Me.PimCheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimCheckBox4.AutoSize = True
        Me.PimCheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.PimCheckBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimCheckBox4.FlatAppearance.BorderSize = 0
        Me.PimCheckBox4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimCheckBox4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimCheckBox4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimCheckBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimCheckBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimCheckBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimCheckBox4.Image = CType(resources.GetObject("PimCheckBox4.Image"), System.Drawing.Image)
        Me.PimCheckBox4.Location = New System.Drawing.Point(14, 124)
        Me.PimCheckBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.PimCheckBox4.Name = "PimCheckBox4"
        Me.PimCheckBox4.Size = New System.Drawing.Size(130, 27)
        Me.PimCheckBox4.Small = True
        Me.PimCheckBox4.TabIndex = 67
        Me.PimCheckBox4.Text = "ESPESOR TOTAL"
        Me.PimCheckBox4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimCheckBox4.UseVisualStyleBackColor = False
        '
        'PimCheckBox3
        '
        Me.PimCheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimCheckBox3.AutoSize = True
        Me.PimCheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.PimCheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimCheckBox3.FlatAppearance.BorderSize = 0
        Me.PimCheckBox3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimCheckBox3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimCheckBox3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimCheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimCheckBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimCheckBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimCheckBox3.Image = CType(resources.GetObject("PimCheckBox3.Image"), System.Drawing.Image)
        Me.PimCheckBox3.Location = New System.Drawing.Point(14, 91)
        Me.PimCheckBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PimCheckBox3.Name = "PimCheckBox3"
        Me.PimCheckBox3.Size = New System.Drawing.Size(158, 27)
        Me.PimCheckBox3.Small = True
        Me.PimCheckBox3.TabIndex = 66
        Me.PimCheckBox3.Text = "PRECIO POR METRO"
        Me.PimCheckBox3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimCheckBox3.UseVisualStyleBackColor = False
        '
        'PimCheckBox2
        '
        Me.PimCheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimCheckBox2.AutoSize = True
        Me.PimCheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.PimCheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimCheckBox2.FlatAppearance.BorderSize = 0
        Me.PimCheckBox2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimCheckBox2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimCheckBox2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimCheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimCheckBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimCheckBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimCheckBox2.Image = CType(resources.GetObject("PimCheckBox2.Image"), System.Drawing.Image)
        Me.PimCheckBox2.Location = New System.Drawing.Point(14, 60)
        Me.PimCheckBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PimCheckBox2.Name = "PimCheckBox2"
        Me.PimCheckBox2.Size = New System.Drawing.Size(163, 27)
        Me.PimCheckBox2.Small = True
        Me.PimCheckBox2.TabIndex = 65
        Me.PimCheckBox2.Text = "P. CONTRA EL RUIDO"
        Me.PimCheckBox2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimCheckBox2.UseVisualStyleBackColor = False
        '
        'PimCheckBox1
        '
        Me.PimCheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimCheckBox1.AutoSize = True
        Me.PimCheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.PimCheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimCheckBox1.FlatAppearance.BorderSize = 0
        Me.PimCheckBox1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimCheckBox1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimCheckBox1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimCheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimCheckBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimCheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimCheckBox1.Image = CType(resources.GetObject("PimCheckBox1.Image"), System.Drawing.Image)
        Me.PimCheckBox1.Location = New System.Drawing.Point(14, 29)
        Me.PimCheckBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PimCheckBox1.Name = "PimCheckBox1"
        Me.PimCheckBox1.Size = New System.Drawing.Size(153, 27)
        Me.PimCheckBox1.Small = True
        Me.PimCheckBox1.TabIndex = 64
        Me.PimCheckBox1.Text = "USO O APLICACIÓN"
        Me.PimCheckBox1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimCheckBox1.UseVisualStyleBackColor = False
        '
        'PimLogoFabricantes1
        '
        Me.PimLogoFabricantes1.BackColor = System.Drawing.Color.White
        Me.PimLogoFabricantes1.BackgroundImage = CType(resources.GetObject("PimLogoFabricantes1.BackgroundImage"), System.Drawing.Image)
        Me.PimLogoFabricantes1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PimLogoFabricantes1.Location = New System.Drawing.Point(587, 28)
        Me.PimLogoFabricantes1.Name = "PimLogoFabricantes1"
        Me.PimLogoFabricantes1.Size = New System.Drawing.Size(145, 70)
        Me.PimLogoFabricantes1.TabIndex = 53
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAceptar.BackColor = System.Drawing.Color.White
        Me.BtnAceptar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnAceptar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.BtnAceptar.Location = New System.Drawing.Point(626, 790)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(89, 30)
        Me.BtnAceptar.TabIndex = 62
        Me.BtnAceptar.Title = "Aceptar"
        '
        'Frm_Buscador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(740, 825)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.PimLogoFabricantes1)
        Me.Controls.Add(Me.FamiliaUsuario)
        Me.Controls.Add(Me.PimGrupo3)
        Me.Controls.Add(Me.Beneficios)
        Me.Controls.Add(Me.PimGrupo2)
        Me.Controls.Add(Me.PanelFiltros)
        Me.Controls.Add(Me.PimLogotipo1)
        Me.Controls.Add(Me.BarraEstado1)
        Me.Controls.Add(Me.BandaSuperior1)
        Me.MaximumSize = New System.Drawing.Size(740, 825)
        Me.MinimumSize = New System.Drawing.Size(740, 825)
        Me.Name = "Frm_Buscador"
        Me.Text = "Frm_Buscador"
        Me.Controls.SetChildIndex(Me.BandaSuperior1, 0)
        Me.Controls.SetChildIndex(Me.BarraEstado1, 0)
        Me.Controls.SetChildIndex(Me.PimLogotipo1, 0)
        Me.Controls.SetChildIndex(Me.PanelFiltros, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo2, 0)
        Me.Controls.SetChildIndex(Me.Beneficios, 0)
        Me.Controls.SetChildIndex(Me.PimGrupo3, 0)
        Me.Controls.SetChildIndex(Me.BarraSupForm, 0)
        Me.Controls.SetChildIndex(Me.FamiliaUsuario, 0)
        Me.Controls.SetChildIndex(Me.PimLogoFabricantes1, 0)
        Me.Controls.SetChildIndex(Me.BtnAceptar, 0)
        Me.PimGrupo3.ResumeLayout(False)
        Me.PimGrupo3.PerformLayout()
        Me.PanelAplicar.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.PimGrupo2.ResumeLayout(False)
        Me.PimGrupo2.PerformLayout()
        Me.PanelFiltros.ResumeLayout(False)
        Me.PanelFiltros.PerformLayout()
        Me.PanelEspesor.ResumeLayout(False)
        Me.PanelEspesor.PerformLayout()
        CType(Me.sliderEspesor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPrecio.ResumeLayout(False)
        Me.PanelPrecio.PerformLayout()
        CType(Me.sliderPrecio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelRuido.ResumeLayout(False)
        Me.PanelRuido.PerformLayout()
        CType(Me.sliderRuido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUso.ResumeLayout(False)
        Me.PanelUso.PerformLayout()
        CType(Me.DownUsos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraEstado1 As InterfaceControls.BarraEstado
    Friend WithEvents BandaSuperior1 As InterfaceControls.BandaSuperior
    Friend WithEvents PimLogotipo1 As BIMControles.PIMLogotipo
    Friend WithEvents PanelFiltros As BIMControles.PIMGrupo
    Friend WithEvents PimGrupo2 As BIMControles.PIMGrupo
    Friend WithEvents Beneficios As BIMControles.PRIMProfits
    Friend WithEvents PimGrupo3 As BIMControles.PIMGrupo
    Friend WithEvents FamiliaUsuario As BIMControles.PIMFamilies
    Friend WithEvents PimCheckBox4 As BIMControles.PIMCheckBox
    Friend WithEvents PimCheckBox3 As BIMControles.PIMCheckBox
    Friend WithEvents PimCheckBox2 As BIMControles.PIMCheckBox
    Friend WithEvents PimCheckBox1 As BIMControles.PIMCheckBox
    Friend WithEvents PanelEspesor As Panel
    Friend WithEvents Label21 As Label
    Friend WithEvents ValorEspesor As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents sliderEspesor As TrackBar
    Friend WithEvents PanelPrecio As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents ValorPrecio As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents sliderPrecio As TrackBar
    Friend WithEvents PanelRuido As Panel
    Friend WithEvents ValorRuido As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents sliderRuido As TrackBar
    Friend WithEvents PanelUso As Panel
    Friend WithEvents DownUsos As PictureBox
    Friend WithEvents ValorUso As Label
    Friend WithEvents FiltroEspesor As BIMControles.PIMCheckBox
    Friend WithEvents FiltroPrecio As BIMControles.PIMCheckBox
    Friend WithEvents FiltroRuido As BIMControles.PIMCheckBox
    Friend WithEvents FiltroUso As BIMControles.PIMCheckBox
    Friend WithEvents ListadoMuros As BIMControles.PIMListaMuros
    Friend WithEvents PanelAplicar As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Panel15 As Panel
    Friend WithEvents sustituirAutomatico As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents sustituirManual As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CrearNuevoMuro As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PimLogoFabricantes1 As BIMControles.PIMLogoFabricantes
    Friend WithEvents BtnAceptar As BIMControles.PIMButton
End Class

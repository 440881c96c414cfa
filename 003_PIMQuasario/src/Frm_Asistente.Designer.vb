<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Asistente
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Asistente))
        Me.BandaSuperior1 = New InterfaceControls.BandaSuperior()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ModoBaseDatos = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Anterior = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Siguiente = New System.Windows.Forms.Label()
        Me.LineaTiempo = New System.Windows.Forms.PictureBox()
        Me.Resultados = New System.Windows.Forms.SplitContainer()
        Me.GrupoImagen = New BIMControles.PIMGrupo()
        Me.PanelCTE = New System.Windows.Forms.SplitContainer()
        Me.Novalido = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Valido = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ImagenCTE = New System.Windows.Forms.PictureBox()
        Me.PimGrupo2 = New BIMControles.PIMGrupo()
        Me.ListadoMuros = New BIMControles.PIMListaMuros()
        Me.Beneficios = New BIMControles.PRIMProfits()
        Me.FamiliaUsuario = New BIMControles.PIMFamilies()
        Me.PimGrupo3 = New BIMControles.PIMGrupo()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.BtnMemoriaCTE = New BIMControles.PIMButton()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PimGrupo1 = New BIMControles.PIMGrupo()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cant_Total = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Mur_Tabiqueria = New System.Windows.Forms.Label()
        Me.Mur_Separacion = New System.Windows.Forms.Label()
        Me.Mur_ZonaComun = New System.Windows.Forms.Label()
        Me.Fam_ZonaComun = New System.Windows.Forms.Label()
        Me.Fam_Separacion = New System.Windows.Forms.Label()
        Me.Fam_Tabiqueria = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Super_Tabiqueria = New System.Windows.Forms.Label()
        Me.Super_Separacion = New System.Windows.Forms.Label()
        Me.Super_ZonaComun = New System.Windows.Forms.Label()
        Me.Super_Total = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Ahorro_Tabiqueria = New System.Windows.Forms.Label()
        Me.Ahorro_Separacion = New System.Windows.Forms.Label()
        Me.Ahorro_ZonaComun = New System.Windows.Forms.Label()
        Me.Ahorro_total = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Cant_Tabiqueria = New System.Windows.Forms.Label()
        Me.Cant_Separacion = New System.Windows.Forms.Label()
        Me.Cant_zonaComun = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        CType(Me.LineaTiempo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Resultados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Resultados.Panel1.SuspendLayout()
        Me.Resultados.Panel2.SuspendLayout()
        Me.Resultados.SuspendLayout()
        Me.GrupoImagen.SuspendLayout()
        CType(Me.PanelCTE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCTE.Panel1.SuspendLayout()
        Me.PanelCTE.Panel2.SuspendLayout()
        Me.PanelCTE.SuspendLayout()
        Me.Novalido.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Valido.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImagenCTE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PimGrupo2.SuspendLayout()
        Me.PimGrupo3.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PimGrupo1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Location = New System.Drawing.Point(120, 0)
        Me.BarraSupForm.Size = New System.Drawing.Size(1012, 28)
        Me.BarraSupForm.Titulo = "ASISTENTE DE SOLUCIONES QUASARIO"
        Me.BarraSupForm.TituloAuto = False
        '
        'BandaSuperior1
        '
        Me.BandaSuperior1._ARK_LogoAuto = True
        Me.BandaSuperior1._ARK_Logotipo = InterfaceControls.BandaSuperior.Logotipo.None
        Me.BandaSuperior1.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(39, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.BandaSuperior1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.BandaSuperior1.BorderWidth = 1
        Me.BandaSuperior1.ColorSubTitulo = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.BandaSuperior1.ColorTitulo = System.Drawing.Color.White
        Me.BandaSuperior1.Curvature = 0
        Me.BandaSuperior1.CurveMode = InterfaceControls.BandaSuperior.CornerCurveMode.All
        Me.BandaSuperior1.Descripcion = "Asistente de los productos QUASARIO"
        Me.BandaSuperior1.Dock = System.Windows.Forms.DockStyle.Left
        Me.BandaSuperior1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteSubTitulo = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.FuenteTitulo = New System.Drawing.Font("Segoe UI Semibold", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandaSuperior1.GradientMode = InterfaceControls.BandaSuperior.LinearGradientMode.None
        Me.BandaSuperior1.ImagenesCentrales = Nothing
        Me.BandaSuperior1.ImagenLateral = Nothing
        Me.BandaSuperior1.ImagenLateralOn = Nothing
        Me.BandaSuperior1.Location = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.MargenX = 20.0!
        Me.BandaSuperior1.Name = "BandaSuperior1"
        Me.BandaSuperior1.Orientacion = InterfaceControls.BandaSuperior.Orientado.Vertical
        Me.BandaSuperior1.SituacionImagenes = New System.Drawing.Point(0, 0)
        Me.BandaSuperior1.Size = New System.Drawing.Size(120, 627)
        Me.BandaSuperior1.TabIndex = 65
        Me.BandaSuperior1.Titulo = "ASISTENTE QUASARIO"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(27, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel4.Size = New System.Drawing.Size(480, 52)
        Me.Panel4.TabIndex = 66
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.ModoBaseDatos)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(478, 50)
        Me.Panel5.TabIndex = 41
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(15, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(181, 13)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(277, 21)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "SOLIDEZ CERÁMICA, ACABADO PYL"
        '
        'ModoBaseDatos
        '
        Me.ModoBaseDatos.BackColor = System.Drawing.Color.White
        Me.ModoBaseDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModoBaseDatos.ForeColor = System.Drawing.Color.White
        Me.ModoBaseDatos.Image = CType(resources.GetObject("ModoBaseDatos.Image"), System.Drawing.Image)
        Me.ModoBaseDatos.Location = New System.Drawing.Point(1, 2)
        Me.ModoBaseDatos.Name = "ModoBaseDatos"
        Me.ModoBaseDatos.Size = New System.Drawing.Size(169, 47)
        Me.ModoBaseDatos.TabIndex = 37
        Me.ModoBaseDatos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Controls.Add(Me.Panel12)
        Me.Panel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel9.Location = New System.Drawing.Point(880, 582)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel9.Size = New System.Drawing.Size(118, 32)
        Me.Panel9.TabIndex = 69
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.White
        Me.Panel12.Controls.Add(Me.Anterior)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(1, 1)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(116, 30)
        Me.Panel12.TabIndex = 41
        '
        'Anterior
        '
        Me.Anterior.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Anterior.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Anterior.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anterior.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Anterior.Image = CType(resources.GetObject("Anterior.Image"), System.Drawing.Image)
        Me.Anterior.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Anterior.Location = New System.Drawing.Point(0, 0)
        Me.Anterior.Name = "Anterior"
        Me.Anterior.Size = New System.Drawing.Size(116, 30)
        Me.Anterior.TabIndex = 37
        Me.Anterior.Text = "ANTERIOR"
        Me.Anterior.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel10.Location = New System.Drawing.Point(1003, 582)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel10.Size = New System.Drawing.Size(118, 32)
        Me.Panel10.TabIndex = 70
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.Siguiente)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(1, 1)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(116, 30)
        Me.Panel11.TabIndex = 41
        '
        'Siguiente
        '
        Me.Siguiente.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.Siguiente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Siguiente.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Siguiente.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Siguiente.Image = CType(resources.GetObject("Siguiente.Image"), System.Drawing.Image)
        Me.Siguiente.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Siguiente.Location = New System.Drawing.Point(0, 0)
        Me.Siguiente.Name = "Siguiente"
        Me.Siguiente.Size = New System.Drawing.Size(116, 30)
        Me.Siguiente.TabIndex = 37
        Me.Siguiente.Text = "SIGUIENTE"
        Me.Siguiente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LineaTiempo
        '
        Me.LineaTiempo.Image = CType(resources.GetObject("LineaTiempo.Image"), System.Drawing.Image)
        Me.LineaTiempo.Location = New System.Drawing.Point(515, 38)
        Me.LineaTiempo.Name = "LineaTiempo"
        Me.LineaTiempo.Size = New System.Drawing.Size(605, 58)
        Me.LineaTiempo.TabIndex = 60
        Me.LineaTiempo.TabStop = False
        '
        'Resultados
        '
        Me.Resultados.Location = New System.Drawing.Point(126, 102)
        Me.Resultados.Name = "Resultados"
        '
        'Resultados.Panel1
        '
        Me.Resultados.Panel1.Controls.Add(Me.GrupoImagen)
        Me.Resultados.Panel1.Controls.Add(Me.PimGrupo2)
        Me.Resultados.Panel1.Controls.Add(Me.Beneficios)
        Me.Resultados.Panel1.Controls.Add(Me.FamiliaUsuario)
        '
        'Resultados.Panel2
        '
        Me.Resultados.Panel2.Controls.Add(Me.PimGrupo3)
        Me.Resultados.Panel2.Controls.Add(Me.PimGrupo1)
        Me.Resultados.Panel2Collapsed = True
        Me.Resultados.Size = New System.Drawing.Size(1003, 475)
        Me.Resultados.SplitterDistance = 347
        Me.Resultados.TabIndex = 71
        '
        'GrupoImagen
        '
        Me.GrupoImagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrupoImagen.Controls.Add(Me.PanelCTE)
        Me.GrupoImagen.Controls.Add(Me.ImagenCTE)
        Me.GrupoImagen.Location = New System.Drawing.Point(3, 1)
        Me.GrupoImagen.Name = "GrupoImagen"
        Me.GrupoImagen.Size = New System.Drawing.Size(379, 472)
        Me.GrupoImagen.TabIndex = 61
        Me.GrupoImagen.Title = "SEPARACIÓN VIVIENDA-ZONA COMÚN"
        '
        'PanelCTE
        '
        Me.PanelCTE.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PanelCTE.Location = New System.Drawing.Point(16, 355)
        Me.PanelCTE.Name = "PanelCTE"
        '
        'PanelCTE.Panel1
        '
        Me.PanelCTE.Panel1.Controls.Add(Me.Novalido)
        Me.PanelCTE.Panel1Collapsed = True
        '
        'PanelCTE.Panel2
        '
        Me.PanelCTE.Panel2.Controls.Add(Me.Panel1)
        Me.PanelCTE.Size = New System.Drawing.Size(351, 110)
        Me.PanelCTE.SplitterDistance = 117
        Me.PanelCTE.TabIndex = 71
        '
        'Novalido
        '
        Me.Novalido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Novalido.Controls.Add(Me.Panel14)
        Me.Novalido.Location = New System.Drawing.Point(9, 4)
        Me.Novalido.Name = "Novalido"
        Me.Novalido.Padding = New System.Windows.Forms.Padding(1)
        Me.Novalido.Size = New System.Drawing.Size(331, 103)
        Me.Novalido.TabIndex = 53
        Me.Novalido.Visible = False
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Panel14.Controls.Add(Me.PictureBox1)
        Me.Panel14.Controls.Add(Me.Label4)
        Me.Panel14.Controls.Add(Me.Label1)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(1, 1)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(329, 101)
        Me.Panel14.TabIndex = 41
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(31, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 56
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(7, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(321, 66)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "El muro seleccionado no es válido para esta tipología porque no cumple la normativa contra el ruido del CTE."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 20)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "MURO NO CUMPLE CON EL CTE"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Valido)
        Me.Panel1.Location = New System.Drawing.Point(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(1)
        Me.Panel1.Size = New System.Drawing.Size(331, 103)
        Me.Panel1.TabIndex = 54
        '
        'Valido
        '
        Me.Valido.BackColor = System.Drawing.Color.DarkGreen
        Me.Valido.Controls.Add(Me.PictureBox2)
        Me.Valido.Controls.Add(Me.Label2)
        Me.Valido.Controls.Add(Me.Label3)
        Me.Valido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Valido.Location = New System.Drawing.Point(1, 1)
        Me.Valido.Name = "Valido"
        Me.Valido.Size = New System.Drawing.Size(329, 101)
        Me.Valido.TabIndex = 41
        Me.Valido.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(43, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(7, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(312, 67)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "El muro seleccionado es válido para esta tipología porque cumple perfectamente con la normativa contra el ruido del CTE."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(18, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(305, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "MURO CUMPLE CON EL CTE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImagenCTE
        '
        Me.ImagenCTE.Image = CType(resources.GetObject("ImagenCTE.Image"), System.Drawing.Image)
        Me.ImagenCTE.Location = New System.Drawing.Point(3, 39)
        Me.ImagenCTE.Name = "ImagenCTE"
        Me.ImagenCTE.Size = New System.Drawing.Size(373, 366)
        Me.ImagenCTE.TabIndex = 18
        Me.ImagenCTE.TabStop = False
        '
        'PimGrupo2
        '
        Me.PimGrupo2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PimGrupo2.Controls.Add(Me.ListadoMuros)
        Me.PimGrupo2.Location = New System.Drawing.Point(390, 1)
        Me.PimGrupo2.Name = "PimGrupo2"
        Me.PimGrupo2.Size = New System.Drawing.Size(606, 244)
        Me.PimGrupo2.TabIndex = 62
        Me.PimGrupo2.Title = "LOS MUROS QUE CUMPLEN SUS REQUISITOS SON:"
        '
        'ListadoMuros
        '
        Me.ListadoMuros.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListadoMuros.Location = New System.Drawing.Point(9, 32)
        Me.ListadoMuros.Name = "ListadoMuros"
        Me.ListadoMuros.ShowTodosMuros = True
        Me.ListadoMuros.Size = New System.Drawing.Size(591, 209)
        Me.ListadoMuros.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ListadoMuros, "Seleccione el muro que desea usar para esta tipología.")
        '
        'Beneficios
        '
        Me.Beneficios.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Beneficios.Location = New System.Drawing.Point(390, 251)
        Me.Beneficios.Name = "Beneficios"
        Me.Beneficios.Size = New System.Drawing.Size(606, 132)
        Me.Beneficios.TabIndex = 63
        '
        'FamiliaUsuario
        '
        Me.FamiliaUsuario.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FamiliaUsuario.Location = New System.Drawing.Point(390, 389)
        Me.FamiliaUsuario.Name = "FamiliaUsuario"
        Me.FamiliaUsuario.Size = New System.Drawing.Size(606, 83)
        Me.FamiliaUsuario.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.FamiliaUsuario, "Seleccione la familia de su modelo que desea sustituir por QUASARIO.")
        '
        'PimGrupo3
        '
        Me.PimGrupo3.Controls.Add(Me.PictureBox4)
        Me.PimGrupo3.Controls.Add(Me.BtnMemoriaCTE)
        Me.PimGrupo3.Controls.Add(Me.PictureBox3)
        Me.PimGrupo3.Controls.Add(Me.Label19)
        Me.PimGrupo3.Location = New System.Drawing.Point(3, 334)
        Me.PimGrupo3.Name = "PimGrupo3"
        Me.PimGrupo3.Size = New System.Drawing.Size(990, 137)
        Me.PimGrupo3.TabIndex = 1
        Me.PimGrupo3.Title = "MEMORIA JUSTIFICATIVA PARA EL CTE (DB-HR)"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(760, 17)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(101, 105)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 65
        Me.PictureBox4.TabStop = False
        '
        'BtnMemoriaCTE
        '
        Me.BtnMemoriaCTE.BackColor = System.Drawing.Color.FromArgb(CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.BtnMemoriaCTE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnMemoriaCTE.Location = New System.Drawing.Point(28, 85)
        Me.BtnMemoriaCTE.Name = "BtnMemoriaCTE"
        Me.BtnMemoriaCTE.Size = New System.Drawing.Size(331, 31)
        Me.BtnMemoriaCTE.TabIndex = 64
        Me.BtnMemoriaCTE.Title = "GENERAR LA MEMORIA JUSTIFICATIVA DEL DB-HR"
        Me.ToolTip1.SetToolTip(Me.BtnMemoriaCTE, "Haga clic para ver las propiedades de la solución elegida.")
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(871, 17)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(101, 105)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 63
        Me.PictureBox3.TabStop = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(18, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(720, 41)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "El programa generará una memoria justificativa del cumplimiento de las soluciones QUASARIO con la normativa del ruido. Utilice el siguiente botón para obtener esta memoria."
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Controls.Add(Me.Label18)
        Me.PimGrupo1.Controls.Add(Me.Label17)
        Me.PimGrupo1.Controls.Add(Me.Label14)
        Me.PimGrupo1.Controls.Add(Me.TableLayoutPanel1)
        Me.PimGrupo1.Location = New System.Drawing.Point(3, 3)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Size = New System.Drawing.Size(991, 318)
        Me.PimGrupo1.TabIndex = 0
        Me.PimGrupo1.Title = "CAMBIOS A REALIZAR EN SU PROYECTO"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(487, 286)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(487, 22)
        Me.Label18.TabIndex = 62
        Me.Label18.Text = "Use los botones del asistente si desea volver a revisar los cambios."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(14, 59)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(805, 20)
        Me.Label17.TabIndex = 61
        Me.Label17.Text = "A continuación puede ver los cambios que se van a realizar, así como los beneficios reales obtenidos con estos cambios."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(14, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(642, 20)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "El programa va a realizar ahora el cambio de sus familias de muro por las familias de QUASARIO."
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cant_Total, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label30, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Mur_Tabiqueria, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Mur_Separacion, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Mur_ZonaComun, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Fam_ZonaComun, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Fam_Separacion, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Fam_Tabiqueria, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label20, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label16, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Super_Tabiqueria, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Super_Separacion, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Super_ZonaComun, 5, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Super_Total, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Ahorro_Tabiqueria, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Ahorro_Separacion, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Ahorro_ZonaComun, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Ahorro_total, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cant_Tabiqueria, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Cant_Separacion, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Cant_zonaComun, 3, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(28, 94)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 45.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(946, 186)
        Me.TableLayoutPanel1.TabIndex = 53
        '
        'Cant_Total
        '
        Me.Cant_Total.AutoSize = True
        Me.Cant_Total.BackColor = System.Drawing.Color.Transparent
        Me.Cant_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cant_Total.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cant_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Cant_Total.Location = New System.Drawing.Point(681, 146)
        Me.Cant_Total.Margin = New System.Windows.Forms.Padding(0)
        Me.Cant_Total.Name = "Cant_Total"
        Me.Cant_Total.Size = New System.Drawing.Size(70, 39)
        Me.Cant_Total.TabIndex = 27
        Me.Cant_Total.Text = "FAMILIA "
        Me.Cant_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label30, 3)
        Me.Label30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(1, 146)
        Me.Label30.Margin = New System.Windows.Forms.Padding(0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(679, 39)
        Me.Label30.TabIndex = 20
        Me.Label30.Text = "BENEFICIOS EN TODO EL PROYECTO:  "
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(424, 1)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(256, 45)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "FAMILIA DE QUASARIO"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(167, 1)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(256, 45)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "FAMILIA DE SU PROYECTO"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mur_Tabiqueria
        '
        Me.Mur_Tabiqueria.AutoEllipsis = True
        Me.Mur_Tabiqueria.AutoSize = True
        Me.Mur_Tabiqueria.BackColor = System.Drawing.Color.Transparent
        Me.Mur_Tabiqueria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mur_Tabiqueria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mur_Tabiqueria.ForeColor = System.Drawing.Color.Black
        Me.Mur_Tabiqueria.Location = New System.Drawing.Point(424, 47)
        Me.Mur_Tabiqueria.Margin = New System.Windows.Forms.Padding(0)
        Me.Mur_Tabiqueria.Name = "Mur_Tabiqueria"
        Me.Mur_Tabiqueria.Size = New System.Drawing.Size(256, 32)
        Me.Mur_Tabiqueria.TabIndex = 3
        Me.Mur_Tabiqueria.Text = "FAMILIA DE SU PROYECTO"
        Me.Mur_Tabiqueria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mur_Separacion
        '
        Me.Mur_Separacion.AutoEllipsis = True
        Me.Mur_Separacion.AutoSize = True
        Me.Mur_Separacion.BackColor = System.Drawing.Color.Transparent
        Me.Mur_Separacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mur_Separacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mur_Separacion.ForeColor = System.Drawing.Color.Black
        Me.Mur_Separacion.Location = New System.Drawing.Point(424, 80)
        Me.Mur_Separacion.Margin = New System.Windows.Forms.Padding(0)
        Me.Mur_Separacion.Name = "Mur_Separacion"
        Me.Mur_Separacion.Size = New System.Drawing.Size(256, 32)
        Me.Mur_Separacion.TabIndex = 5
        Me.Mur_Separacion.Text = "FAMILIA DE SU PROYECTO"
        Me.Mur_Separacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Mur_ZonaComun
        '
        Me.Mur_ZonaComun.AutoEllipsis = True
        Me.Mur_ZonaComun.AutoSize = True
        Me.Mur_ZonaComun.BackColor = System.Drawing.Color.Transparent
        Me.Mur_ZonaComun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mur_ZonaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mur_ZonaComun.ForeColor = System.Drawing.Color.Black
        Me.Mur_ZonaComun.Location = New System.Drawing.Point(424, 113)
        Me.Mur_ZonaComun.Margin = New System.Windows.Forms.Padding(0)
        Me.Mur_ZonaComun.Name = "Mur_ZonaComun"
        Me.Mur_ZonaComun.Size = New System.Drawing.Size(256, 32)
        Me.Mur_ZonaComun.TabIndex = 7
        Me.Mur_ZonaComun.Text = "FAMILIA DE SU PROYECTO"
        Me.Mur_ZonaComun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Fam_ZonaComun
        '
        Me.Fam_ZonaComun.AutoEllipsis = True
        Me.Fam_ZonaComun.AutoSize = True
        Me.Fam_ZonaComun.BackColor = System.Drawing.Color.Transparent
        Me.Fam_ZonaComun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fam_ZonaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_ZonaComun.ForeColor = System.Drawing.Color.Black
        Me.Fam_ZonaComun.Location = New System.Drawing.Point(167, 113)
        Me.Fam_ZonaComun.Margin = New System.Windows.Forms.Padding(0)
        Me.Fam_ZonaComun.Name = "Fam_ZonaComun"
        Me.Fam_ZonaComun.Size = New System.Drawing.Size(256, 32)
        Me.Fam_ZonaComun.TabIndex = 6
        Me.Fam_ZonaComun.Text = "FAMILIA DE SU PROYECTO"
        Me.Fam_ZonaComun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Fam_Separacion
        '
        Me.Fam_Separacion.AutoEllipsis = True
        Me.Fam_Separacion.AutoSize = True
        Me.Fam_Separacion.BackColor = System.Drawing.Color.Transparent
        Me.Fam_Separacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fam_Separacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Separacion.ForeColor = System.Drawing.Color.Black
        Me.Fam_Separacion.Location = New System.Drawing.Point(167, 80)
        Me.Fam_Separacion.Margin = New System.Windows.Forms.Padding(0)
        Me.Fam_Separacion.Name = "Fam_Separacion"
        Me.Fam_Separacion.Size = New System.Drawing.Size(256, 32)
        Me.Fam_Separacion.TabIndex = 4
        Me.Fam_Separacion.Text = "FAMILIA DE SU PROYECTO"
        Me.Fam_Separacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Fam_Tabiqueria
        '
        Me.Fam_Tabiqueria.AutoEllipsis = True
        Me.Fam_Tabiqueria.AutoSize = True
        Me.Fam_Tabiqueria.BackColor = System.Drawing.Color.Transparent
        Me.Fam_Tabiqueria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Fam_Tabiqueria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fam_Tabiqueria.ForeColor = System.Drawing.Color.Black
        Me.Fam_Tabiqueria.Location = New System.Drawing.Point(167, 47)
        Me.Fam_Tabiqueria.Margin = New System.Windows.Forms.Padding(0)
        Me.Fam_Tabiqueria.Name = "Fam_Tabiqueria"
        Me.Fam_Tabiqueria.Size = New System.Drawing.Size(256, 32)
        Me.Fam_Tabiqueria.TabIndex = 2
        Me.Fam_Tabiqueria.Text = "FAMILIA DE SU PROYECTO"
        Me.Fam_Tabiqueria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(1, 1)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(165, 45)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "TIPOLOGÍA"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(1, 47)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(165, 32)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "TABIQUERÍA  "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(1, 80)
        Me.Label22.Margin = New System.Windows.Forms.Padding(0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(165, 32)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "SEPARACIÓN VIVIENDA  "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(1, 113)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(165, 32)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "VIVIENDA ZONA COMÚN  "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(848, 1)
        Me.Label16.Margin = New System.Windows.Forms.Padding(0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 45)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "GANANCIA" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SUPERFICIE"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Super_Tabiqueria
        '
        Me.Super_Tabiqueria.AutoSize = True
        Me.Super_Tabiqueria.BackColor = System.Drawing.Color.Transparent
        Me.Super_Tabiqueria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Super_Tabiqueria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Super_Tabiqueria.ForeColor = System.Drawing.Color.Black
        Me.Super_Tabiqueria.Location = New System.Drawing.Point(848, 47)
        Me.Super_Tabiqueria.Margin = New System.Windows.Forms.Padding(0)
        Me.Super_Tabiqueria.Name = "Super_Tabiqueria"
        Me.Super_Tabiqueria.Size = New System.Drawing.Size(97, 32)
        Me.Super_Tabiqueria.TabIndex = 17
        Me.Super_Tabiqueria.Text = "FAMILIA "
        Me.Super_Tabiqueria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Super_Separacion
        '
        Me.Super_Separacion.AutoSize = True
        Me.Super_Separacion.BackColor = System.Drawing.Color.Transparent
        Me.Super_Separacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Super_Separacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Super_Separacion.ForeColor = System.Drawing.Color.Black
        Me.Super_Separacion.Location = New System.Drawing.Point(848, 80)
        Me.Super_Separacion.Margin = New System.Windows.Forms.Padding(0)
        Me.Super_Separacion.Name = "Super_Separacion"
        Me.Super_Separacion.Size = New System.Drawing.Size(97, 32)
        Me.Super_Separacion.TabIndex = 18
        Me.Super_Separacion.Text = "FAMILIA "
        Me.Super_Separacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Super_ZonaComun
        '
        Me.Super_ZonaComun.AutoSize = True
        Me.Super_ZonaComun.BackColor = System.Drawing.Color.Transparent
        Me.Super_ZonaComun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Super_ZonaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Super_ZonaComun.ForeColor = System.Drawing.Color.Black
        Me.Super_ZonaComun.Location = New System.Drawing.Point(848, 113)
        Me.Super_ZonaComun.Margin = New System.Windows.Forms.Padding(0)
        Me.Super_ZonaComun.Name = "Super_ZonaComun"
        Me.Super_ZonaComun.Size = New System.Drawing.Size(97, 32)
        Me.Super_ZonaComun.TabIndex = 19
        Me.Super_ZonaComun.Text = "FAMILIA "
        Me.Super_ZonaComun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Super_Total
        '
        Me.Super_Total.AutoSize = True
        Me.Super_Total.BackColor = System.Drawing.Color.Transparent
        Me.Super_Total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Super_Total.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Super_Total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Super_Total.Location = New System.Drawing.Point(848, 146)
        Me.Super_Total.Margin = New System.Windows.Forms.Padding(0)
        Me.Super_Total.Name = "Super_Total"
        Me.Super_Total.Size = New System.Drawing.Size(97, 39)
        Me.Super_Total.TabIndex = 21
        Me.Super_Total.Text = "FAMILIA "
        Me.Super_Total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(752, 1)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 45)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "AHORRO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ECONÓMICO"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ahorro_Tabiqueria
        '
        Me.Ahorro_Tabiqueria.AutoSize = True
        Me.Ahorro_Tabiqueria.BackColor = System.Drawing.Color.Transparent
        Me.Ahorro_Tabiqueria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ahorro_Tabiqueria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ahorro_Tabiqueria.ForeColor = System.Drawing.Color.Black
        Me.Ahorro_Tabiqueria.Location = New System.Drawing.Point(752, 47)
        Me.Ahorro_Tabiqueria.Margin = New System.Windows.Forms.Padding(0)
        Me.Ahorro_Tabiqueria.Name = "Ahorro_Tabiqueria"
        Me.Ahorro_Tabiqueria.Size = New System.Drawing.Size(95, 32)
        Me.Ahorro_Tabiqueria.TabIndex = 14
        Me.Ahorro_Tabiqueria.Text = "FAMILIA "
        Me.Ahorro_Tabiqueria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ahorro_Separacion
        '
        Me.Ahorro_Separacion.AutoSize = True
        Me.Ahorro_Separacion.BackColor = System.Drawing.Color.Transparent
        Me.Ahorro_Separacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ahorro_Separacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ahorro_Separacion.ForeColor = System.Drawing.Color.Black
        Me.Ahorro_Separacion.Location = New System.Drawing.Point(752, 80)
        Me.Ahorro_Separacion.Margin = New System.Windows.Forms.Padding(0)
        Me.Ahorro_Separacion.Name = "Ahorro_Separacion"
        Me.Ahorro_Separacion.Size = New System.Drawing.Size(95, 32)
        Me.Ahorro_Separacion.TabIndex = 15
        Me.Ahorro_Separacion.Text = "FAMILIA "
        Me.Ahorro_Separacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ahorro_ZonaComun
        '
        Me.Ahorro_ZonaComun.AutoSize = True
        Me.Ahorro_ZonaComun.BackColor = System.Drawing.Color.Transparent
        Me.Ahorro_ZonaComun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ahorro_ZonaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ahorro_ZonaComun.ForeColor = System.Drawing.Color.Black
        Me.Ahorro_ZonaComun.Location = New System.Drawing.Point(752, 113)
        Me.Ahorro_ZonaComun.Margin = New System.Windows.Forms.Padding(0)
        Me.Ahorro_ZonaComun.Name = "Ahorro_ZonaComun"
        Me.Ahorro_ZonaComun.Size = New System.Drawing.Size(95, 32)
        Me.Ahorro_ZonaComun.TabIndex = 16
        Me.Ahorro_ZonaComun.Text = "FAMILIA "
        Me.Ahorro_ZonaComun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Ahorro_total
        '
        Me.Ahorro_total.AutoSize = True
        Me.Ahorro_total.BackColor = System.Drawing.Color.Transparent
        Me.Ahorro_total.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ahorro_total.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ahorro_total.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Ahorro_total.Location = New System.Drawing.Point(752, 146)
        Me.Ahorro_total.Margin = New System.Windows.Forms.Padding(0)
        Me.Ahorro_total.Name = "Ahorro_total"
        Me.Ahorro_total.Size = New System.Drawing.Size(95, 39)
        Me.Ahorro_total.TabIndex = 22
        Me.Ahorro_total.Text = "FAMILIA "
        Me.Ahorro_total.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(681, 1)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 45)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "MUROS A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CAMBIAR"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cant_Tabiqueria
        '
        Me.Cant_Tabiqueria.AutoSize = True
        Me.Cant_Tabiqueria.BackColor = System.Drawing.Color.Transparent
        Me.Cant_Tabiqueria.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cant_Tabiqueria.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cant_Tabiqueria.ForeColor = System.Drawing.Color.Black
        Me.Cant_Tabiqueria.Location = New System.Drawing.Point(681, 47)
        Me.Cant_Tabiqueria.Margin = New System.Windows.Forms.Padding(0)
        Me.Cant_Tabiqueria.Name = "Cant_Tabiqueria"
        Me.Cant_Tabiqueria.Size = New System.Drawing.Size(70, 32)
        Me.Cant_Tabiqueria.TabIndex = 24
        Me.Cant_Tabiqueria.Text = "FAMILIA "
        Me.Cant_Tabiqueria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cant_Separacion
        '
        Me.Cant_Separacion.AutoSize = True
        Me.Cant_Separacion.BackColor = System.Drawing.Color.Transparent
        Me.Cant_Separacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cant_Separacion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cant_Separacion.ForeColor = System.Drawing.Color.Black
        Me.Cant_Separacion.Location = New System.Drawing.Point(681, 80)
        Me.Cant_Separacion.Margin = New System.Windows.Forms.Padding(0)
        Me.Cant_Separacion.Name = "Cant_Separacion"
        Me.Cant_Separacion.Size = New System.Drawing.Size(70, 32)
        Me.Cant_Separacion.TabIndex = 25
        Me.Cant_Separacion.Text = "FAMILIA "
        Me.Cant_Separacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cant_zonaComun
        '
        Me.Cant_zonaComun.AutoSize = True
        Me.Cant_zonaComun.BackColor = System.Drawing.Color.Transparent
        Me.Cant_zonaComun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cant_zonaComun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cant_zonaComun.ForeColor = System.Drawing.Color.Black
        Me.Cant_zonaComun.Location = New System.Drawing.Point(681, 113)
        Me.Cant_zonaComun.Margin = New System.Windows.Forms.Padding(0)
        Me.Cant_zonaComun.Name = "Cant_zonaComun"
        Me.Cant_zonaComun.Size = New System.Drawing.Size(70, 32)
        Me.Cant_zonaComun.TabIndex = 26
        Me.Cant_zonaComun.Text = "FAMILIA "
        Me.Cant_zonaComun.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Soluciones QUASARIO"
        '
        'Frm_Asistente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1132, 627)
        Me.Controls.Add(Me.Resultados)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.LineaTiempo)
        Me.Controls.Add(Me.BandaSuperior1)
        Me.MaximumSize = New System.Drawing.Size(1132, 627)
        Me.MinimumSize = New System.Drawing.Size(1132, 627)
        Me.Name = "Frm_Asistente"
        Me.Text = "Frm_Asistente"
        Me.Controls.SetChildIndex(Me.BandaSuperior1, 0)
        Me.Controls.SetChildIndex(Me.LineaTiempo, 0)
        Me.Controls.SetChildIndex(Me.Panel4, 0)
        Me.Controls.SetChildIndex(Me.BarraSupForm, 0)
        Me.Controls.SetChildIndex(Me.Panel9, 0)
        Me.Controls.SetChildIndex(Me.Panel10, 0)
        Me.Controls.SetChildIndex(Me.Resultados, 0)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        CType(Me.LineaTiempo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Resultados.Panel1.ResumeLayout(False)
        Me.Resultados.Panel2.ResumeLayout(False)
        CType(Me.Resultados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Resultados.ResumeLayout(False)
        Me.GrupoImagen.ResumeLayout(False)
        Me.GrupoImagen.PerformLayout()
        Me.PanelCTE.Panel1.ResumeLayout(False)
        Me.PanelCTE.Panel2.ResumeLayout(False)
        CType(Me.PanelCTE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCTE.ResumeLayout(False)
        Me.Novalido.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Valido.ResumeLayout(False)
        Me.Valido.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImagenCTE, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PimGrupo2.ResumeLayout(False)
        Me.PimGrupo2.PerformLayout()
        Me.PimGrupo3.ResumeLayout(False)
        Me.PimGrupo3.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LineaTiempo As PictureBox
    Friend WithEvents GrupoImagen As BIMControles.PIMGrupo
    Friend WithEvents FamiliaUsuario As BIMControles.PIMFamilies
    Friend WithEvents Beneficios As BIMControles.PRIMProfits
    Friend WithEvents PimGrupo2 As BIMControles.PIMGrupo
    Friend WithEvents ListadoMuros As BIMControles.PIMListaMuros
    Friend WithEvents ImagenCTE As PictureBox
    Friend WithEvents BandaSuperior1 As InterfaceControls.BandaSuperior
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents ModoBaseDatos As Label
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel12 As Panel
    Friend WithEvents Anterior As Label
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel
    Friend WithEvents Siguiente As Label
    Friend WithEvents Novalido As Panel
    Friend WithEvents Panel14 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PanelCTE As SplitContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Valido As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Resultados As SplitContainer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PimGrupo1 As BIMControles.PIMGrupo
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Mur_ZonaComun As Label
    Friend WithEvents Fam_ZonaComun As Label
    Friend WithEvents Mur_Separacion As Label
    Friend WithEvents Fam_Separacion As Label
    Friend WithEvents Mur_Tabiqueria As Label
    Friend WithEvents Fam_Tabiqueria As Label
    Friend WithEvents PimGrupo3 As BIMControles.PIMGrupo
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents BtnMemoriaCTE As BIMControles.PIMButton
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Ahorro_Tabiqueria As Label
    Friend WithEvents Ahorro_Separacion As Label
    Friend WithEvents Ahorro_ZonaComun As Label
    Friend WithEvents Super_Tabiqueria As Label
    Friend WithEvents Super_Separacion As Label
    Friend WithEvents Super_ZonaComun As Label
    Friend WithEvents Ahorro_total As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Super_Total As Label
    Friend WithEvents Cant_Total As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Cant_Tabiqueria As Label
    Friend WithEvents Cant_Separacion As Label
    Friend WithEvents Cant_zonaComun As Label
    Friend WithEvents PictureBox4 As PictureBox
End Class

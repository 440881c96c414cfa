<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ListadoUsos
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_ListadoUsos))
        Me.PanelUsos = New BIMControles.PIMGrupo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PimRadioButton19 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton18 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton17 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton16 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton15 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton14 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton13 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton11 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton10 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton9 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton8 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton7 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton6 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton5 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton4 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton3 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton2 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton1 = New BIMControles.PIMRadioButton()
        Me.PimRadioButton20 = New BIMControles.PIMRadioButton()
        Me.PanelUsos.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelUsos
        '
        Me.PanelUsos.BackColor = System.Drawing.Color.White
        Me.PanelUsos.Controls.Add(Me.Label2)
        Me.PanelUsos.Controls.Add(Me.Label1)
        Me.PanelUsos.Controls.Add(Me.Label4)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton19)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton18)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton17)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton16)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton15)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton14)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton13)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton11)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton10)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton9)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton8)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton7)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton6)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton5)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton4)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton3)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton2)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton1)
        Me.PanelUsos.Controls.Add(Me.PimRadioButton20)
        Me.PanelUsos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelUsos.Location = New System.Drawing.Point(0, 0)
        Me.PanelUsos.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelUsos.Name = "PanelUsos"
        Me.PanelUsos.Size = New System.Drawing.Size(325, 624)
        Me.PanelUsos.TabIndex = 0
        Me.PanelUsos.Title = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(12, 401)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 20)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "SECO / HÚMEDO"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(12, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 20)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "PROTEGIDO / HABITABLE"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(12, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "USO"
        '
        'PimRadioButton19
        '
        Me.PimRadioButton19.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton19.AutoSize = True
        Me.PimRadioButton19.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton19.FlatAppearance.BorderSize = 0
        Me.PimRadioButton19.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton19.Image = CType(resources.GetObject("PimRadioButton19.Image"), System.Drawing.Image)
        Me.PimRadioButton19.Location = New System.Drawing.Point(21, 586)
        Me.PimRadioButton19.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton19.Name = "PimRadioButton19"
        Me.PimRadioButton19.Size = New System.Drawing.Size(194, 27)
        Me.PimRadioButton19.Small = True
        Me.PimRadioButton19.TabIndex = 63
        Me.PimRadioButton19.TabStop = True
        Me.PimRadioButton19.Text = "Zona común - Cuarto Seco"
        Me.PimRadioButton19.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton19.UseVisualStyleBackColor = False
        '
        'PimRadioButton18
        '
        Me.PimRadioButton18.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton18.AutoSize = True
        Me.PimRadioButton18.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton18.FlatAppearance.BorderSize = 0
        Me.PimRadioButton18.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton18.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton18.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton18.Image = CType(resources.GetObject("PimRadioButton18.Image"), System.Drawing.Image)
        Me.PimRadioButton18.Location = New System.Drawing.Point(21, 559)
        Me.PimRadioButton18.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton18.Name = "PimRadioButton18"
        Me.PimRadioButton18.Size = New System.Drawing.Size(218, 27)
        Me.PimRadioButton18.Small = True
        Me.PimRadioButton18.TabIndex = 62
        Me.PimRadioButton18.TabStop = True
        Me.PimRadioButton18.Text = "Zona Común - Cuarto Húmedo"
        Me.PimRadioButton18.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton18.UseVisualStyleBackColor = False
        '
        'PimRadioButton17
        '
        Me.PimRadioButton17.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton17.AutoSize = True
        Me.PimRadioButton17.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton17.FlatAppearance.BorderSize = 0
        Me.PimRadioButton17.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton17.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton17.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton17.Image = CType(resources.GetObject("PimRadioButton17.Image"), System.Drawing.Image)
        Me.PimRadioButton17.Location = New System.Drawing.Point(21, 532)
        Me.PimRadioButton17.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton17.Name = "PimRadioButton17"
        Me.PimRadioButton17.Size = New System.Drawing.Size(147, 27)
        Me.PimRadioButton17.Small = True
        Me.PimRadioButton17.TabIndex = 61
        Me.PimRadioButton17.TabStop = True
        Me.PimRadioButton17.Text = "Trastero - Trastero"
        Me.PimRadioButton17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton17.UseVisualStyleBackColor = False
        '
        'PimRadioButton16
        '
        Me.PimRadioButton16.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton16.AutoSize = True
        Me.PimRadioButton16.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton16.FlatAppearance.BorderSize = 0
        Me.PimRadioButton16.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton16.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton16.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton16.Image = CType(resources.GetObject("PimRadioButton16.Image"), System.Drawing.Image)
        Me.PimRadioButton16.Location = New System.Drawing.Point(21, 505)
        Me.PimRadioButton16.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton16.Name = "PimRadioButton16"
        Me.PimRadioButton16.Size = New System.Drawing.Size(128, 27)
        Me.PimRadioButton16.Small = True
        Me.PimRadioButton16.TabIndex = 60
        Me.PimRadioButton16.TabStop = True
        Me.PimRadioButton16.Text = "Sector incendio"
        Me.PimRadioButton16.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton16.UseVisualStyleBackColor = False
        '
        'PimRadioButton15
        '
        Me.PimRadioButton15.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton15.AutoSize = True
        Me.PimRadioButton15.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton15.FlatAppearance.BorderSize = 0
        Me.PimRadioButton15.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton15.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton15.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton15.Image = CType(resources.GetObject("PimRadioButton15.Image"), System.Drawing.Image)
        Me.PimRadioButton15.Location = New System.Drawing.Point(21, 478)
        Me.PimRadioButton15.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton15.Name = "PimRadioButton15"
        Me.PimRadioButton15.Size = New System.Drawing.Size(193, 27)
        Me.PimRadioButton15.Small = True
        Me.PimRadioButton15.TabIndex = 59
        Me.PimRadioButton15.TabStop = True
        Me.PimRadioButton15.Text = "Cuarto Seco - Cuarto Seco"
        Me.PimRadioButton15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton15.UseVisualStyleBackColor = False
        '
        'PimRadioButton14
        '
        Me.PimRadioButton14.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton14.AutoSize = True
        Me.PimRadioButton14.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton14.FlatAppearance.BorderSize = 0
        Me.PimRadioButton14.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton14.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton14.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton14.Image = CType(resources.GetObject("PimRadioButton14.Image"), System.Drawing.Image)
        Me.PimRadioButton14.Location = New System.Drawing.Point(21, 451)
        Me.PimRadioButton14.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton14.Name = "PimRadioButton14"
        Me.PimRadioButton14.Size = New System.Drawing.Size(215, 27)
        Me.PimRadioButton14.Small = True
        Me.PimRadioButton14.TabIndex = 58
        Me.PimRadioButton14.TabStop = True
        Me.PimRadioButton14.Text = "Cuarto Seco - Cuarto Húmedo"
        Me.PimRadioButton14.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton14.UseVisualStyleBackColor = False
        '
        'PimRadioButton13
        '
        Me.PimRadioButton13.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton13.AutoSize = True
        Me.PimRadioButton13.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton13.FlatAppearance.BorderSize = 0
        Me.PimRadioButton13.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton13.Image = CType(resources.GetObject("PimRadioButton13.Image"), System.Drawing.Image)
        Me.PimRadioButton13.Location = New System.Drawing.Point(21, 424)
        Me.PimRadioButton13.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton13.Name = "PimRadioButton13"
        Me.PimRadioButton13.Size = New System.Drawing.Size(237, 27)
        Me.PimRadioButton13.Small = True
        Me.PimRadioButton13.TabIndex = 57
        Me.PimRadioButton13.TabStop = True
        Me.PimRadioButton13.Text = "Cuarto Húmedo - Cuarto Húmedo"
        Me.PimRadioButton13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton13.UseVisualStyleBackColor = False
        '
        'PimRadioButton11
        '
        Me.PimRadioButton11.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton11.AutoSize = True
        Me.PimRadioButton11.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton11.FlatAppearance.BorderSize = 0
        Me.PimRadioButton11.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton11.Image = CType(resources.GetObject("PimRadioButton11.Image"), System.Drawing.Image)
        Me.PimRadioButton11.Location = New System.Drawing.Point(19, 362)
        Me.PimRadioButton11.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton11.Name = "PimRadioButton11"
        Me.PimRadioButton11.Size = New System.Drawing.Size(167, 27)
        Me.PimRadioButton11.Small = True
        Me.PimRadioButton11.TabIndex = 54
        Me.PimRadioButton11.TabStop = True
        Me.PimRadioButton11.Text = "Protegido - Protegido"
        Me.PimRadioButton11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton11.UseVisualStyleBackColor = False
        '
        'PimRadioButton10
        '
        Me.PimRadioButton10.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton10.AutoSize = True
        Me.PimRadioButton10.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton10.FlatAppearance.BorderSize = 0
        Me.PimRadioButton10.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton10.Image = CType(resources.GetObject("PimRadioButton10.Image"), System.Drawing.Image)
        Me.PimRadioButton10.Location = New System.Drawing.Point(19, 335)
        Me.PimRadioButton10.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton10.Name = "PimRadioButton10"
        Me.PimRadioButton10.Size = New System.Drawing.Size(163, 27)
        Me.PimRadioButton10.Small = True
        Me.PimRadioButton10.TabIndex = 53
        Me.PimRadioButton10.TabStop = True
        Me.PimRadioButton10.Text = "Habitable - Habitable"
        Me.PimRadioButton10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton10.UseVisualStyleBackColor = False
        '
        'PimRadioButton9
        '
        Me.PimRadioButton9.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton9.AutoSize = True
        Me.PimRadioButton9.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton9.FlatAppearance.BorderSize = 0
        Me.PimRadioButton9.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton9.Image = CType(resources.GetObject("PimRadioButton9.Image"), System.Drawing.Image)
        Me.PimRadioButton9.Location = New System.Drawing.Point(19, 280)
        Me.PimRadioButton9.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton9.Name = "PimRadioButton9"
        Me.PimRadioButton9.Size = New System.Drawing.Size(148, 27)
        Me.PimRadioButton9.Small = True
        Me.PimRadioButton9.TabIndex = 52
        Me.PimRadioButton9.TabStop = True
        Me.PimRadioButton9.Text = "Común - Habitable"
        Me.PimRadioButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton9.UseVisualStyleBackColor = False
        '
        'PimRadioButton8
        '
        Me.PimRadioButton8.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton8.AutoSize = True
        Me.PimRadioButton8.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton8.FlatAppearance.BorderSize = 0
        Me.PimRadioButton8.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton8.Image = CType(resources.GetObject("PimRadioButton8.Image"), System.Drawing.Image)
        Me.PimRadioButton8.Location = New System.Drawing.Point(19, 253)
        Me.PimRadioButton8.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton8.Name = "PimRadioButton8"
        Me.PimRadioButton8.Size = New System.Drawing.Size(239, 27)
        Me.PimRadioButton8.Small = True
        Me.PimRadioButton8.TabIndex = 51
        Me.PimRadioButton8.TabStop = True
        Me.PimRadioButton8.Text = "Ascensor (sin mochila) - Protegido"
        Me.PimRadioButton8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton8.UseVisualStyleBackColor = False
        '
        'PimRadioButton7
        '
        Me.PimRadioButton7.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton7.AutoSize = True
        Me.PimRadioButton7.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton7.FlatAppearance.BorderSize = 0
        Me.PimRadioButton7.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton7.Image = CType(resources.GetObject("PimRadioButton7.Image"), System.Drawing.Image)
        Me.PimRadioButton7.Location = New System.Drawing.Point(19, 226)
        Me.PimRadioButton7.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton7.Name = "PimRadioButton7"
        Me.PimRadioButton7.Size = New System.Drawing.Size(237, 27)
        Me.PimRadioButton7.Small = True
        Me.PimRadioButton7.TabIndex = 50
        Me.PimRadioButton7.TabStop = True
        Me.PimRadioButton7.Text = "Ascensor (sin mochila) - Habitable"
        Me.PimRadioButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton7.UseVisualStyleBackColor = False
        '
        'PimRadioButton6
        '
        Me.PimRadioButton6.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton6.AutoSize = True
        Me.PimRadioButton6.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton6.FlatAppearance.BorderSize = 0
        Me.PimRadioButton6.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton6.Image = CType(resources.GetObject("PimRadioButton6.Image"), System.Drawing.Image)
        Me.PimRadioButton6.Location = New System.Drawing.Point(19, 199)
        Me.PimRadioButton6.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton6.Name = "PimRadioButton6"
        Me.PimRadioButton6.Size = New System.Drawing.Size(244, 27)
        Me.PimRadioButton6.Small = True
        Me.PimRadioButton6.TabIndex = 49
        Me.PimRadioButton6.TabStop = True
        Me.PimRadioButton6.Text = "Ascensor (con mochila) - Protegido"
        Me.PimRadioButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton6.UseVisualStyleBackColor = False
        '
        'PimRadioButton5
        '
        Me.PimRadioButton5.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton5.AutoSize = True
        Me.PimRadioButton5.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton5.FlatAppearance.BorderSize = 0
        Me.PimRadioButton5.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton5.Image = CType(resources.GetObject("PimRadioButton5.Image"), System.Drawing.Image)
        Me.PimRadioButton5.Location = New System.Drawing.Point(19, 172)
        Me.PimRadioButton5.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton5.Name = "PimRadioButton5"
        Me.PimRadioButton5.Size = New System.Drawing.Size(242, 27)
        Me.PimRadioButton5.Small = True
        Me.PimRadioButton5.TabIndex = 48
        Me.PimRadioButton5.TabStop = True
        Me.PimRadioButton5.Text = "Ascensor (con mochila) - Habitable"
        Me.PimRadioButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton5.UseVisualStyleBackColor = False
        '
        'PimRadioButton4
        '
        Me.PimRadioButton4.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton4.AutoSize = True
        Me.PimRadioButton4.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton4.FlatAppearance.BorderSize = 0
        Me.PimRadioButton4.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton4.Image = CType(resources.GetObject("PimRadioButton4.Image"), System.Drawing.Image)
        Me.PimRadioButton4.Location = New System.Drawing.Point(19, 112)
        Me.PimRadioButton4.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton4.Name = "PimRadioButton4"
        Me.PimRadioButton4.Size = New System.Drawing.Size(99, 27)
        Me.PimRadioButton4.Small = True
        Me.PimRadioButton4.TabIndex = 46
        Me.PimRadioButton4.TabStop = True
        Me.PimRadioButton4.Text = "Tabiquería"
        Me.PimRadioButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton4.UseVisualStyleBackColor = False
        '
        'PimRadioButton3
        '
        Me.PimRadioButton3.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton3.AutoSize = True
        Me.PimRadioButton3.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton3.FlatAppearance.BorderSize = 0
        Me.PimRadioButton3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton3.Image = CType(resources.GetObject("PimRadioButton3.Image"), System.Drawing.Image)
        Me.PimRadioButton3.Location = New System.Drawing.Point(19, 85)
        Me.PimRadioButton3.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton3.Name = "PimRadioButton3"
        Me.PimRadioButton3.Size = New System.Drawing.Size(194, 27)
        Me.PimRadioButton3.Small = True
        Me.PimRadioButton3.TabIndex = 45
        Me.PimRadioButton3.TabStop = True
        Me.PimRadioButton3.Text = "Tabique sector de incencio"
        Me.PimRadioButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton3.UseVisualStyleBackColor = False
        '
        'PimRadioButton2
        '
        Me.PimRadioButton2.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton2.AutoSize = True
        Me.PimRadioButton2.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton2.FlatAppearance.BorderSize = 0
        Me.PimRadioButton2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton2.Image = CType(resources.GetObject("PimRadioButton2.Image"), System.Drawing.Image)
        Me.PimRadioButton2.Location = New System.Drawing.Point(19, 58)
        Me.PimRadioButton2.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton2.Name = "PimRadioButton2"
        Me.PimRadioButton2.Size = New System.Drawing.Size(290, 27)
        Me.PimRadioButton2.Small = True
        Me.PimRadioButton2.TabIndex = 44
        Me.PimRadioButton2.TabStop = True
        Me.PimRadioButton2.Text = "Pared separadora Viviendas - Zona Común"
        Me.PimRadioButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton2.UseVisualStyleBackColor = False
        '
        'PimRadioButton1
        '
        Me.PimRadioButton1.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton1.AutoSize = True
        Me.PimRadioButton1.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton1.FlatAppearance.BorderSize = 0
        Me.PimRadioButton1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton1.Image = CType(resources.GetObject("PimRadioButton1.Image"), System.Drawing.Image)
        Me.PimRadioButton1.Location = New System.Drawing.Point(19, 31)
        Me.PimRadioButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton1.Name = "PimRadioButton1"
        Me.PimRadioButton1.Size = New System.Drawing.Size(201, 27)
        Me.PimRadioButton1.Small = True
        Me.PimRadioButton1.TabIndex = 43
        Me.PimRadioButton1.TabStop = True
        Me.PimRadioButton1.Text = "Pared separadora viviendas"
        Me.PimRadioButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton1.UseVisualStyleBackColor = False
        '
        'PimRadioButton20
        '
        Me.PimRadioButton20.Appearance = System.Windows.Forms.Appearance.Button
        Me.PimRadioButton20.AutoSize = True
        Me.PimRadioButton20.BackColor = System.Drawing.Color.Transparent
        Me.PimRadioButton20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PimRadioButton20.FlatAppearance.BorderSize = 0
        Me.PimRadioButton20.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.PimRadioButton20.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.PimRadioButton20.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.PimRadioButton20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.PimRadioButton20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PimRadioButton20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.PimRadioButton20.Image = CType(resources.GetObject("PimRadioButton20.Image"), System.Drawing.Image)
        Me.PimRadioButton20.Location = New System.Drawing.Point(19, 307)
        Me.PimRadioButton20.Margin = New System.Windows.Forms.Padding(0)
        Me.PimRadioButton20.Name = "PimRadioButton20"
        Me.PimRadioButton20.Size = New System.Drawing.Size(150, 27)
        Me.PimRadioButton20.Small = True
        Me.PimRadioButton20.TabIndex = 64
        Me.PimRadioButton20.TabStop = True
        Me.PimRadioButton20.Text = "Común - Protegido"
        Me.PimRadioButton20.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PimRadioButton20.UseVisualStyleBackColor = False
        '
        'Frm_ListadoUsos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(325, 624)
        Me.Controls.Add(Me.PanelUsos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MinimumSize = New System.Drawing.Size(325, 624)
        Me.Name = "Frm_ListadoUsos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Frm_ListadoUsos"
        Me.PanelUsos.ResumeLayout(False)
        Me.PanelUsos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelUsos As BIMControles.PIMGrupo
    Friend WithEvents Label4 As Label
    Friend WithEvents PimRadioButton1 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton19 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton18 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton17 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton16 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton15 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton14 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton13 As BIMControles.PIMRadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents PimRadioButton11 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton10 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton9 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton8 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton7 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton6 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton5 As BIMControles.PIMRadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents PimRadioButton4 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton3 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton2 As BIMControles.PIMRadioButton
    Friend WithEvents PimRadioButton20 As BIMControles.PIMRadioButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PIMListaMuros
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PIMListaMuros))
        Me.Listado = New System.Windows.Forms.FlowLayoutPanel()
        Me.cantidad = New System.Windows.Forms.Label()
        Me.SinListado = New System.Windows.Forms.Label()
        Me.TodasSoluciones = New BIMControles.PIMCheckBox()
        Me.SuspendLayout()
        '
        'Listado
        '
        Me.Listado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Listado.AutoScroll = True
        Me.Listado.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Listado.Location = New System.Drawing.Point(0, 0)
        Me.Listado.Name = "Listado"
        Me.Listado.Size = New System.Drawing.Size(530, 185)
        Me.Listado.TabIndex = 0
        Me.Listado.WrapContents = False
        '
        'cantidad
        '
        Me.cantidad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cantidad.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cantidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.cantidad.Location = New System.Drawing.Point(301, 192)
        Me.cantidad.Name = "cantidad"
        Me.cantidad.Size = New System.Drawing.Size(226, 17)
        Me.cantidad.TabIndex = 54
        Me.cantidad.Text = "24 muros encontrados."
        Me.cantidad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cantidad.Visible = False
        '
        'SinListado
        '
        Me.SinListado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SinListado.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SinListado.ForeColor = System.Drawing.Color.Black
        Me.SinListado.Location = New System.Drawing.Point(9, 2)
        Me.SinListado.Name = "SinListado"
        Me.SinListado.Size = New System.Drawing.Size(512, 185)
        Me.SinListado.TabIndex = 55
        Me.SinListado.Text = "No hay muros que cumplan los requisitos."
        Me.SinListado.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TodasSoluciones
        '
        Me.TodasSoluciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TodasSoluciones.Appearance = System.Windows.Forms.Appearance.Button
        Me.TodasSoluciones.AutoSize = True
        Me.TodasSoluciones.BackColor = System.Drawing.Color.Transparent
        Me.TodasSoluciones.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TodasSoluciones.FlatAppearance.BorderSize = 0
        Me.TodasSoluciones.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.TodasSoluciones.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.TodasSoluciones.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.TodasSoluciones.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TodasSoluciones.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.TodasSoluciones.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.TodasSoluciones.Image = CType(resources.GetObject("TodasSoluciones.Image"), System.Drawing.Image)
        Me.TodasSoluciones.Location = New System.Drawing.Point(1, 187)
        Me.TodasSoluciones.Margin = New System.Windows.Forms.Padding(0)
        Me.TodasSoluciones.Name = "TodasSoluciones"
        Me.TodasSoluciones.Size = New System.Drawing.Size(218, 27)
        Me.TodasSoluciones.Small = True
        Me.TodasSoluciones.TabIndex = 56
        Me.TodasSoluciones.Text = "Visualizar todas las soluciones."
        Me.TodasSoluciones.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.TodasSoluciones.UseVisualStyleBackColor = False
        Me.TodasSoluciones.Visible = False
        '
        'PIMListaMuros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.SinListado)
        Me.Controls.Add(Me.cantidad)
        Me.Controls.Add(Me.Listado)
        Me.Controls.Add(Me.TodasSoluciones)
        Me.Name = "PIMListaMuros"
        Me.Size = New System.Drawing.Size(530, 211)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Listado As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents cantidad As System.Windows.Forms.Label
    Friend WithEvents SinListado As System.Windows.Forms.Label
    Friend WithEvents TodasSoluciones As BIMControles.PIMCheckBox

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PIMRecintos
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.PimGrupo1 = New PIMGrupo()
        Me.Split = New System.Windows.Forms.SplitContainer()
        Me.NombreRecinto = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Controlador = New System.Windows.Forms.FlowLayoutPanel()
        Me.PimGrupo1.SuspendLayout()
        CType(Me.Split, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Split.Panel1.SuspendLayout()
        Me.Split.Panel2.SuspendLayout()
        Me.Split.SuspendLayout()
        Me.SuspendLayout()
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PimGrupo1.Controls.Add(Me.Split)
        Me.PimGrupo1.Location = New System.Drawing.Point(0, 0)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Size = New System.Drawing.Size(312, 372)
        Me.PimGrupo1.TabIndex = 0
        Me.PimGrupo1.Title = "RECINTOS"
        '
        'Split
        '
        Me.Split.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Split.Location = New System.Drawing.Point(8, 29)
        Me.Split.Name = "Split"
        Me.Split.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'Split.Panel1
        '
        Me.Split.Panel1.Controls.Add(Me.NombreRecinto)
        Me.Split.Panel1.Controls.Add(Me.Label8)
        Me.Split.Panel1.Controls.Add(Me.Label4)
        '
        'Split.Panel2
        '
        Me.Split.Panel2.Controls.Add(Me.Controlador)
        Me.Split.Size = New System.Drawing.Size(297, 337)
        Me.Split.SplitterDistance = 76
        Me.Split.TabIndex = 2
        '
        'NombreRecinto
        '
        Me.NombreRecinto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NombreRecinto.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.NombreRecinto.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NombreRecinto.Location = New System.Drawing.Point(12, 21)
        Me.NombreRecinto.Name = "NombreRecinto"
        Me.NombreRecinto.Size = New System.Drawing.Size(282, 27)
        Me.NombreRecinto.TabIndex = 53
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 15)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "RECINTOS DISPONIBLES"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 15)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "AUTO-LOCALIZADO EN EL MODELO"
        '
        'Controlador
        '
        Me.Controlador.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Controlador.AutoScroll = True
        Me.Controlador.BackColor = System.Drawing.Color.White
        Me.Controlador.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Controlador.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Controlador.Location = New System.Drawing.Point(3, 3)
        Me.Controlador.Margin = New System.Windows.Forms.Padding(0)
        Me.Controlador.MinimumSize = New System.Drawing.Size(291, 251)
        Me.Controlador.Name = "Controlador"
        Me.Controlador.Size = New System.Drawing.Size(291, 251)
        Me.Controlador.TabIndex = 1
        Me.Controlador.WrapContents = False
        '
        'PIMRecintos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PimGrupo1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PIMRecintos"
        Me.Size = New System.Drawing.Size(312, 372)
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        Me.Split.Panel1.ResumeLayout(False)
        Me.Split.Panel1.PerformLayout()
        Me.Split.Panel2.ResumeLayout(False)
        CType(Me.Split, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Split.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PimGrupo1 As PIMGrupo
    Friend WithEvents Controlador As FlowLayoutPanel
    Friend WithEvents Split As SplitContainer
    Friend WithEvents Label8 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents NombreRecinto As TextBox
End Class

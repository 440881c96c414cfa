<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PRIMProfits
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PRIMProfits))
        Me.PimGrupo1 = New BIMControles.PIMGrupo()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.SplitSuperficie = New System.Windows.Forms.SplitContainer()
        Me.Superficie = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.SuperficieTotal = New System.Windows.Forms.Label()
        Me.SplitAhorro = New System.Windows.Forms.SplitContainer()
        Me.Ahorro = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ahorroTotal = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PimGrupo1.SuspendLayout()
        CType(Me.SplitSuperficie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitSuperficie.Panel1.SuspendLayout()
        Me.SplitSuperficie.Panel2.SuspendLayout()
        Me.SplitSuperficie.SuspendLayout()
        CType(Me.SplitAhorro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitAhorro.Panel1.SuspendLayout()
        Me.SplitAhorro.Panel2.SuspendLayout()
        Me.SplitAhorro.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PimGrupo1
        '
        Me.PimGrupo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PimGrupo1.Controls.Add(Me.Label7)
        Me.PimGrupo1.Controls.Add(Me.Label19)
        Me.PimGrupo1.Controls.Add(Me.SplitSuperficie)
        Me.PimGrupo1.Controls.Add(Me.SplitAhorro)
        Me.PimGrupo1.Controls.Add(Me.Label8)
        Me.PimGrupo1.Controls.Add(Me.PictureBox1)
        Me.PimGrupo1.Controls.Add(Me.PictureBox2)
        Me.PimGrupo1.Location = New System.Drawing.Point(0, 0)
        Me.PimGrupo1.Name = "PimGrupo1"
        Me.PimGrupo1.Size = New System.Drawing.Size(584, 130)
        Me.PimGrupo1.TabIndex = 0
        Me.PimGrupo1.Title = "¿QUÉ BENEFICIOS TIENE USAR ESTE MURO DE QUASARIO?"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(378, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 20)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "GANA SUPERFICIE ÚTIL"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(89, 29)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 20)
        Me.Label19.TabIndex = 56
        Me.Label19.Text = "AHORRA MÁS DINERO"
        '
        'SplitSuperficie
        '
        Me.SplitSuperficie.Location = New System.Drawing.Point(379, 44)
        Me.SplitSuperficie.Name = "SplitSuperficie"
        '
        'SplitSuperficie.Panel1
        '
        Me.SplitSuperficie.Panel1.Controls.Add(Me.Superficie)
        '
        'SplitSuperficie.Panel2
        '
        Me.SplitSuperficie.Panel2.Controls.Add(Me.Label14)
        Me.SplitSuperficie.Panel2.Controls.Add(Me.SuperficieTotal)
        Me.SplitSuperficie.Panel2Collapsed = True
        Me.SplitSuperficie.Size = New System.Drawing.Size(195, 58)
        Me.SplitSuperficie.SplitterDistance = 62
        Me.SplitSuperficie.TabIndex = 62
        '
        'Superficie
        '
        Me.Superficie.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Superficie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Superficie.Location = New System.Drawing.Point(3, 4)
        Me.Superficie.Name = "Superficie"
        Me.Superficie.Size = New System.Drawing.Size(189, 50)
        Me.Superficie.TabIndex = 53
        Me.Superficie.Text = "2 cm²/ml."
        Me.Superficie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(3, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(188, 24)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "En todo el proyecto."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SuperficieTotal
        '
        Me.SuperficieTotal.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SuperficieTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.SuperficieTotal.Location = New System.Drawing.Point(3, 5)
        Me.SuperficieTotal.Name = "SuperficieTotal"
        Me.SuperficieTotal.Size = New System.Drawing.Size(189, 34)
        Me.SuperficieTotal.TabIndex = 50
        Me.SuperficieTotal.Text = "6.32 cm²"
        Me.SuperficieTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'SplitAhorro
        '
        Me.SplitAhorro.Location = New System.Drawing.Point(92, 46)
        Me.SplitAhorro.Name = "SplitAhorro"
        '
        'SplitAhorro.Panel1
        '
        Me.SplitAhorro.Panel1.Controls.Add(Me.Ahorro)
        '
        'SplitAhorro.Panel2
        '
        Me.SplitAhorro.Panel2.Controls.Add(Me.Label26)
        Me.SplitAhorro.Panel2.Controls.Add(Me.ahorroTotal)
        Me.SplitAhorro.Panel2Collapsed = True
        Me.SplitAhorro.Size = New System.Drawing.Size(183, 56)
        Me.SplitAhorro.SplitterDistance = 60
        Me.SplitAhorro.TabIndex = 61
        '
        'Ahorro
        '
        Me.Ahorro.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ahorro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Ahorro.Location = New System.Drawing.Point(3, 3)
        Me.Ahorro.Name = "Ahorro"
        Me.Ahorro.Size = New System.Drawing.Size(177, 50)
        Me.Ahorro.TabIndex = 48
        Me.Ahorro.Text = "2€/m²"
        Me.Ahorro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(2, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(178, 24)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "En todo el proyecto."
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ahorroTotal
        '
        Me.ahorroTotal.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ahorroTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.ahorroTotal.Location = New System.Drawing.Point(0, 3)
        Me.ahorroTotal.Name = "ahorroTotal"
        Me.ahorroTotal.Size = New System.Drawing.Size(180, 34)
        Me.ahorroTotal.TabIndex = 52
        Me.ahorroTotal.Text = "3.240 €"
        Me.ahorroTotal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(127, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(3, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(578, 15)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "Beneficios aproximados, calculados tomando como referencia un muro PYL+Perfilería." & _
    ""
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(309, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 58
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(21, 32)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(60, 70)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        '
        'PRIMProfits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PimGrupo1)
        Me.Name = "PRIMProfits"
        Me.Size = New System.Drawing.Size(584, 130)
        Me.PimGrupo1.ResumeLayout(False)
        Me.PimGrupo1.PerformLayout()
        Me.SplitSuperficie.Panel1.ResumeLayout(False)
        Me.SplitSuperficie.Panel2.ResumeLayout(False)
        CType(Me.SplitSuperficie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitSuperficie.ResumeLayout(False)
        Me.SplitAhorro.Panel1.ResumeLayout(False)
        Me.SplitAhorro.Panel2.ResumeLayout(False)
        CType(Me.SplitAhorro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitAhorro.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PimGrupo1 As PIMGrupo
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SplitSuperficie As System.Windows.Forms.SplitContainer
    Friend WithEvents Superficie As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SuperficieTotal As System.Windows.Forms.Label
    Friend WithEvents SplitAhorro As System.Windows.Forms.SplitContainer
    Friend WithEvents Ahorro As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ahorroTotal As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

End Class

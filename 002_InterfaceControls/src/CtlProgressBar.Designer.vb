<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CtlProgressBar
    Inherits System.Windows.Forms.UserControl

    'Control reemplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CtlProgressBar))
        Me.BarraParcial = New System.Windows.Forms.ProgressBar()
        Me.MsgParcial = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BarraTotal = New System.Windows.Forms.ProgressBar()
        Me.SplitPanel = New System.Windows.Forms.SplitContainer()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Porcentaje = New System.Windows.Forms.Label()
        CType(Me.SplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel.Panel1.SuspendLayout()
        Me.SplitPanel.Panel2.SuspendLayout()
        Me.SplitPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarraParcial
        '
        Me.BarraParcial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarraParcial.Location = New System.Drawing.Point(11, 25)
        Me.BarraParcial.Name = "BarraParcial"
        Me.BarraParcial.Size = New System.Drawing.Size(449, 21)
        Me.BarraParcial.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.BarraParcial.TabIndex = 0
        '
        'MsgParcial
        '
        Me.MsgParcial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MsgParcial.Location = New System.Drawing.Point(10, 7)
        Me.MsgParcial.Name = "MsgParcial"
        Me.MsgParcial.Size = New System.Drawing.Size(449, 13)
        Me.MsgParcial.TabIndex = 1
        Me.MsgParcial.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Progreso total:"
        '
        'BarraTotal
        '
        Me.BarraTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarraTotal.Location = New System.Drawing.Point(99, 53)
        Me.BarraTotal.Name = "BarraTotal"
        Me.BarraTotal.Size = New System.Drawing.Size(317, 21)
        Me.BarraTotal.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.BarraTotal.TabIndex = 2
        '
        'SplitPanel
        '
        Me.SplitPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPanel.IsSplitterFixed = True
        Me.SplitPanel.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel.Name = "SplitPanel"
        '
        'SplitPanel.Panel1
        '
        Me.SplitPanel.Panel1.Controls.Add(Me.Porcentaje)
        Me.SplitPanel.Panel1.Controls.Add(Me.MsgParcial)
        Me.SplitPanel.Panel1.Controls.Add(Me.Label1)
        Me.SplitPanel.Panel1.Controls.Add(Me.BarraParcial)
        Me.SplitPanel.Panel1.Controls.Add(Me.BarraTotal)
        '
        'SplitPanel.Panel2
        '
        Me.SplitPanel.Panel2.Controls.Add(Me.Button1)
        Me.SplitPanel.Panel2MinSize = 45
        Me.SplitPanel.Size = New System.Drawing.Size(556, 83)
        Me.SplitPanel.SplitterDistance = 473
        Me.SplitPanel.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(6, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 69)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Cancelar"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Porcentaje
        '
        Me.Porcentaje.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Porcentaje.AutoSize = True
        Me.Porcentaje.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Porcentaje.Location = New System.Drawing.Point(426, 56)
        Me.Porcentaje.Name = "Porcentaje"
        Me.Porcentaje.Size = New System.Drawing.Size(34, 16)
        Me.Porcentaje.TabIndex = 4
        Me.Porcentaje.Text = "10%"
        Me.Porcentaje.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CtlProgressBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitPanel)
        Me.Name = "CtlProgressBar"
        Me.Size = New System.Drawing.Size(556, 83)
        Me.SplitPanel.Panel1.ResumeLayout(False)
        Me.SplitPanel.Panel1.PerformLayout()
        Me.SplitPanel.Panel2.ResumeLayout(False)
        CType(Me.SplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraParcial As System.Windows.Forms.ProgressBar
    Friend WithEvents MsgParcial As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BarraTotal As System.Windows.Forms.ProgressBar
    Friend WithEvents SplitPanel As System.Windows.Forms.SplitContainer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Porcentaje As System.Windows.Forms.Label

End Class

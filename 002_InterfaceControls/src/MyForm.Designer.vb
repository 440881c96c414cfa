<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'This method is required by Windows Form Designer
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.BarraSupForm = New BarraSup(Me.components)
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarraSupForm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BarraSupForm.Icono = Nothing
        Me.BarraSupForm.Location = New System.Drawing.Point(0, 0)
        Me.BarraSupForm.Margin = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.BarraSupForm.Name = "BarraSupForm"
        Me.BarraSupForm.ShowBotonAlmacen = False
        Me.BarraSupForm.ShowBotonImprimir = False
        Me.BarraSupForm.ShowBotonMax = False
        Me.BarraSupForm.ShowBotonMin = False
        Me.BarraSupForm.Size = New System.Drawing.Size(523, 28)
        Me.BarraSupForm.TabIndex = 16
        Me.BarraSupForm.Titulo = "sin Titulo"
        Me.BarraSupForm.TituloAuto = True
        '
        'MyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(523, 432)
        Me.ControlBox = False
        Me.Controls.Add(Me.BarraSupForm)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "MyForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BarraSupForm As BarraSup
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_MessageBox
    Inherits InterfaceControls.MyForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MyMensaje = New System.Windows.Forms.Label()
        Me.PanelBoton = New System.Windows.Forms.SplitContainer()
        Me.BtnAceptar = New BIMControles.PIMButton()
        Me.PanelBoton.Panel2.SuspendLayout()
        Me.PanelBoton.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Titulo = "QUASARIO"
        Me.BarraSupForm.TituloAuto = False
        '
        'MyMensaje
        '
        Me.MyMensaje.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular)
        Me.MyMensaje.Location = New System.Drawing.Point(10, 38)
        Me.MyMensaje.Name = "MyMensaje"
        Me.MyMensaje.Size = New System.Drawing.Size(380, 60)
        Me.MyMensaje.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelBoton
        '
        Me.PanelBoton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBoton.Name = "PanelBoton"
        Me.PanelBoton.Size = New System.Drawing.Size(400, 40)
        Me.PanelBoton.Panel2.Controls.Add(Me.BtnAceptar)
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(40, 5)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BtnAceptar.Title = "Aceptar"
        '
        'Frm_MessageBox
        '
        Me.ClientSize = New System.Drawing.Size(400, 140)
        Me.Controls.Add(Me.MyMensaje)
        Me.Controls.Add(Me.PanelBoton)
        Me.Name = "Frm_MessageBox"
        Me.ShowInTaskbar = False
        Me.PanelBoton.Panel2.ResumeLayout(False)
        Me.PanelBoton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MyMensaje As Label
    Friend WithEvents PanelBoton As SplitContainer
    Friend WithEvents BtnAceptar As BIMControles.PIMButton
End Class

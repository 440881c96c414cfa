<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_MessageError
    Inherits InterfaceControls.MyForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MyMensaje = New System.Windows.Forms.Label()
        Me.InfoTecnica = New System.Windows.Forms.TextBox()
        Me.BtnAceptar = New BIMControles.PIMButton()
        Me.SuspendLayout()
        '
        'BarraSupForm
        '
        Me.BarraSupForm.Titulo = "ERROR"
        Me.BarraSupForm.TituloAuto = False
        '
        'MyMensaje
        '
        Me.MyMensaje.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.MyMensaje.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.MyMensaje.Location = New System.Drawing.Point(10, 38)
        Me.MyMensaje.Name = "MyMensaje"
        Me.MyMensaje.Size = New System.Drawing.Size(380, 50)
        '
        'InfoTecnica
        '
        Me.InfoTecnica.Location = New System.Drawing.Point(10, 92)
        Me.InfoTecnica.Multiline = True
        Me.InfoTecnica.Name = "InfoTecnica"
        Me.InfoTecnica.ReadOnly = True
        Me.InfoTecnica.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.InfoTecnica.Size = New System.Drawing.Size(380, 60)
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(290, 160)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(100, 28)
        Me.BtnAceptar.Title = "Aceptar"
        '
        'Frm_MessageError
        '
        Me.ClientSize = New System.Drawing.Size(400, 200)
        Me.Controls.Add(Me.MyMensaje)
        Me.Controls.Add(Me.InfoTecnica)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Name = "Frm_MessageError"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyMensaje As Label
    Friend WithEvents InfoTecnica As TextBox
    Friend WithEvents BtnAceptar As BIMControles.PIMButton
End Class

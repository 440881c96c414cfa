' Shows the image file named by ArchivoImagen, which must be set before the form loads, and lets
' the user print it or copy the file elsewhere. Printing builds a fresh PrintDocument whose
' PrintPage handler draws the loaded picture. Both buttons report failures in a message box.
Imports InterfaceControls.Utilidades.InterfaceDialogos
Imports System.Drawing.Printing

Public Class PrintScreen
    Private GlobalFont As FontFamily
    Private WithEvents DialogsPrintDocument As PrintDocument
    ''' <summary>
    ''' The window creation parameters are passed through DrawShadow before the window is made.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Return DrawShadow(MyBase.CreateParams)
        End Get
    End Property
    Private Sub Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imprimir.Click
        Try
            ' Because the field is WithEvents, assigning a new document hooks up PrintPage
            ' automatically.
            Me.DialogsPrintDocument = New Printing.PrintDocument
            If (Me.PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                Me.DialogsPrintDocument.PrinterSettings = Me.PrintDialog1.PrinterSettings
                Me.DialogsPrintDocument.Print()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Imprimir formulario")
        End Try
    End Sub

    Private Sub PrintScreen_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Keeps the form's font size and style but swaps in the family from getGlobalFont, then
        ' gives both buttons the same font.
        GlobalFont = getGlobalFont(Me)
        Me.Font = New Font(Me.GlobalFont, Me.Font.Size, Me.Font.Style)
        guardar.Font = Me.Font
        Imprimir.Font = Me.Font
    End Sub
    Public ArchivoImagen As String = ""
    Private Sub PrintScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the file is missing or unreadable, the exception is ignored and the picture box stays
        ' empty.
        Try
            ' Image.FromFile keeps the file open until the form is disposed.
            Me.PictureBox1.Image = Image.FromFile(Me.ArchivoImagen)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DialogsPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DialogsPrintDocument.PrintPage
        ' Draws the image once at the page origin at its own pixel size, and no further pages are
        ' requested.
        e.Graphics.DrawImage(Me.PictureBox1.Image, 0, 0, Me.PictureBox1.Image.Width, Me.PictureBox1.Image.Height)
    End Sub

    Private Sub guardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guardar.Click
        Try
            Dim ElDialog As New OpenFileDialog
            With ElDialog
                .AddExtension = False
                .Filter = " |*.png| |*.*"
                .FilterIndex = 1
                ' The target need not exist, so the open dialog serves as a save-as prompt.
                ' CopyFile's True overwrites an existing file, and AddExtension False keeps the
                ' name exactly as typed.
                .CheckFileExists = False
                If (.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                    My.Computer.FileSystem.CopyFile(Me.ArchivoImagen, .FileName, True)
                    MsgBox("El archivo de imagen ha sido guardado ok.", MsgBoxStyle.Information, "Imprimir formulario")
                End If
            End With
            ElDialog.Dispose()
            ElDialog = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Imprimir formulario")
        End Try

    End Sub

End Class

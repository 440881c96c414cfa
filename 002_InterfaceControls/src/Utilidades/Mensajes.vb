' Builds and shows a modal text-entry dialog at run time: a prompt label with OK and Cancel
' buttons to its right and a text box below. The typed text is returned on OK. Cancel, Escape or
' closing the window returns Nothing.
Imports System.Runtime.InteropServices

Namespace Utilidades
Public Class Mensajes

    Public Function InputBox(ByVal Prompt As String, Optional ByVal title As String = "Mensaje.", Optional ByVal DefaultResposeString As String = "", Optional ByVal Xpos As Integer = -1, Optional ByVal Ypos As Integer = -1) As String
        Dim strResponse As String = Nothing
        Dim intBorder = 10

        Dim frmAskForm As New Form
        Dim lbl As New Label
        Dim btnOK As New System.Windows.Forms.Button
        Dim btnCancel As New System.Windows.Forms.Button
        Dim tbxResponse As New TextBox
        Dim btnW As Integer = 100
        Dim intScrollW As Integer = intBorder * 2
        Dim intBtnH As Integer = 24
        Dim intTopRow As Integer = 25
        Dim lblH As Integer = 90

        With frmAskForm
            .Width = 520
            .Height = 170
            .TopMost = True
            .FormBorderStyle = FormBorderStyle.FixedToolWindow
            .Text = title

            .Controls.Add(lbl)
            lbl.AutoSize = False
            lbl.Top = intBorder
            lbl.Left = intBorder
            ' The layout follows from the fixed 520-pixel width. The label is 520 - (100 + 20 +
            ' 10) = 390 wide, the OK button spans x 400 to 500, Cancel sits 45 pixels down, and
            ' the text box starts at y 110 and is 490 pixels wide.
            lbl.Width = frmAskForm.Width - (btnW + intScrollW + intBorder)
            lbl.Height = lblH
            lbl.Text = Prompt

            .Controls.Add(btnOK)
            btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
            btnOK.Width = btnW
            btnOK.Top = intBorder
            btnOK.Left = intBorder + lbl.Width
            btnOK.Height = intTopRow
            btnOK.Text = "ok"

            ' AcceptButton and CancelButton let Enter and Escape close the dialog with OK or
            ' Cancel.
            .AcceptButton = btnOK

            .Controls.Add(btnCancel)
            btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            btnCancel.Width = btnW
            btnCancel.Top = intBorder + btnOK.Top + btnOK.Height
            btnCancel.Left = btnOK.Left
            btnCancel.Height = intTopRow
            btnCancel.Text = "cancelar"

            .CancelButton = btnCancel

            .Controls.Add(tbxResponse)

            tbxResponse.Left = intBorder
            tbxResponse.Height = intBtnH
            tbxResponse.Width = frmAskForm.Width - (intScrollW + intBorder)
            tbxResponse.Top = lbl.Top + lbl.Height + intBorder
            tbxResponse.Text = DefaultResposeString
            tbxResponse.TabIndex = 0

            ' A -1 in either coordinate centres the dialog on its parent. Otherwise both values
            ' are screen coordinates for its top-left corner.
            If Xpos = -1 Or Ypos = -1 Then
                .StartPosition = FormStartPosition.CenterParent
            Else
                .StartPosition = FormStartPosition.Manual
                .Top = Ypos
                .Left = Xpos
            End If
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                strResponse = tbxResponse.Text
            End If
        End With
        ' ShowDialog does not dispose the form, so it is disposed here once the text has been
        ' read.
        frmAskForm.Dispose()
        Return strResponse
    End Function

End Class
End Namespace

Imports InterfaceControls
Public Class Frm_ListadoUsos
    ''' <summary>
    ''' Carries the caller's value in to pre-check the matching button, and carries the checked
    ''' button's Tag out on close; it keeps its incoming value if no button is checked.
    ''' </summary>
    Public usoSelected As String = Nothing
    ''' <summary>
    ''' Both the timer tick and CheckedChanged call getSelected, so this flag makes its close
    ''' sequence run at most once.
    ''' </summary>
    Private cerrando As Boolean = False
    Private WithEvents reloj As New Timer
    Private Sub Frm_ListadoUsos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Frm_ListadoUsos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        FillTypesUse()
    End Sub
    Private Sub FillTypesUse()
        For Each ctrl As Control In PanelUsos.Controls
            If TypeOf ctrl Is BIMControles.PIMRadioButton Then
                Dim bt As BIMControles.PIMRadioButton = ctrl
                ' Copying Text into Tag makes both the match and the returned value the button's
                ' caption.
                bt.Tag = bt.Text
                If bt.Tag = usoSelected Then
                    bt.Checked = True
                End If
                ' The handler is attached after pre-checking, so the pre-selection does not close
                ' the form immediately.
                AddHandler bt.CheckedChanged, AddressOf PimRadioButton_CheckedChanged
            End If
        Next
        reloj.Interval = 800
        reloj.Start()
    End Sub

    Private Sub PimRadioButton_CheckedChanged(sender As Object, e As EventArgs)
        getSelected()
    End Sub


    Private Sub reloj_Tick(sender As Object, e As EventArgs) Handles reloj.Tick
        ' Converts the client area to screen coordinates before comparing it with the pointer, so
        ' the form closes once the mouse leaves it.
        If Not Me.RectangleToScreen(Me.ClientRectangle).Contains(MousePosition) Then
            getSelected()
        End If
    End Sub

    Private Sub getSelected()
        If cerrando Then Exit Sub

        cerrando = True
        reloj.Stop()
        For Each ctrl As Control In PanelUsos.Controls
            If TypeOf ctrl Is BIMControles.PIMRadioButton Then
                Dim bt As BIMControles.PIMRadioButton = ctrl
                If bt.Checked Then
                    ' If several buttons were checked, the last one in Controls order would win.
                    usoSelected = bt.Tag
                End If
            End If
        Next

        UtilidadesBIM.FormFadeOut(Me, 20)
        Me.Close()
    End Sub

End Class

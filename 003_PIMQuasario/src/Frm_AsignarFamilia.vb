' The form picks a wall family for two adjoining rooms by matching both room names and a same-use
' flag against rows of QuasarioByRooms.csv. On Shown it loads the CSV into FamiliesForRooms and
' both room selectors, restores the last choices stored under hkeyReg, applies the names from
' Recintos and runs searchWallFromRecintos. Each change of a selector or of MismoUso reruns that
' search, which sets wallFind and calls Actualizar to switch panels and show the solution. Accept
' saves the choices, turns wallFind into a family file and hands it to Familias.ChangeFamilyOfWall
' for wallToChange.
Imports PIM_Quasario.RevitUtilities
Public Class Frm_AsignarFamilia
    Private BarraSup As InterfaceControls.BarraSuperior
    ''' <summary>
    ''' Base key for every stored value; auto mode swaps it in the constructor, so manual and auto
    ''' modes keep separate values and user-name maps.
    ''' </summary>
    Private hkeyReg As String = "Planillas\Talbeto\AsignarFamilia"
    ''' <summary>
    ''' Holds the familia of the matched solution, or Nothing; on accept it is overwritten with that
    ''' solution's ArchivoFamilia before being used.
    ''' </summary>
    Private wallFind As String = Nothing
    Private pathDatas As String = Nothing
    Private msgError As New Working(Me)
    ''' <summary>
    ''' One row of QuasarioByRooms.csv: the two room types, the same-unit flag and the family key.
    ''' </summary>
    Private Structure FamilyRoom
        Public nameA As String
        Public nameB As String
        ''' <summary>
        ''' False only when the CSV column is exactly "NO"; any other text counts as True.
        ''' </summary>
        Public uso As Boolean
        Public familia As String
    End Structure
    Private FamiliesForRooms As List(Of FamilyRoom)
    Public isAuto As Boolean = False
    ''' <summary>
    ''' Read in the Shown handler, so it must be set before the form is shown; item 0 feeds RecintoA
    ''' and item 1, if present, RecintoB.
    ''' </summary>
    Public Recintos As List(Of String) = Nothing
    Public wallToChange As Object = Nothing
    ''' <summary>
    ''' The key is swapped before BarraSup is built, because BarraSup receives hkeyReg.
    ''' </summary>
    Public Sub New(Optional auto As Boolean = False)
        InitializeComponent()
        isAuto = auto
        If isAuto = True Then
            hkeyReg = "Planillas\Talbeto\AsignarFamiliaAuto"
        End If
        BarraSup = New InterfaceControls.BarraSuperior(Me, hkeyReg, InterfaceControls.BarraSuperior.tipoForm.gradiente, Nothing, True, True, Nothing)
    End Sub

    Private Sub Frm_AsignarFamilia_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        wallFind = Nothing
        Try
            ReadDatosRecintos()
            ' Runs after the selectors are loaded and cleaned, so stored names are applied to the
            ' freshly loaded lists.
            GestionValores(False)
            If Recintos IsNot Nothing Then
                ' An empty list throws here; the Catch below reports it.
                RecintoA.nameAuto = Recintos(0)
                If Recintos.Count > 1 Then
                    RecintoB.nameAuto = Recintos(1)
                End If
            End If
            searchWallFromRecintos()
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With escribir True it stores the choices, otherwise it restores them; room names are stored
    ''' and restored only outside auto mode, and a missing stored value keeps the current one.
    ''' MismoUso is kept as "1"/"0", and any other stored text unchecks it. Errors are ignored.
    ''' </summary>
    Private Sub GestionValores(escribir As Boolean)
        Try
            Dim dir As String = hkeyReg & "\Valores"
            Dim reg As New InterfaceControls.RegWin(True)
            If escribir Then
                If Not RecintoA.isAuto Then
                    reg.Escribir_Valor(dir, "recintoA", RecintoA.current, False, False, True)
                    reg.Escribir_Valor(dir, "recintoB", RecintoB.current, False, False, True)
                End If
                reg.Escribir_Valor(dir, "mismoUso", IIf(MismoUso.Checked, "1", "0"), False, False, True)
            Else
                Dim mu As String
                If Not RecintoA.isAuto Then
                    Dim rea As String = reg.Leer_Valor(dir, "recintoA", False, False)
                    RecintoA.setCurrent(IIf(rea IsNot Nothing, rea, RecintoA.current))
                    Dim reb As String = reg.Leer_Valor(dir, "recintoB", False, False)
                    RecintoB.setCurrent(IIf(reb IsNot Nothing, reb, RecintoB.current))
                End If
                mu = reg.Leer_Valor(dir, "mismoUso", False, False)
                MismoUso.Checked = IIf(mu = "1", True, False)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadDatosRecintos()
        Dim file As System.IO.StreamReader = Nothing
        Try
            RecintoA.isAuto = isAuto
            RecintoB.isAuto = isAuto
            RecintoA.Clean()
            RecintoB.Clean()
            Dim rutaRD As String = RevitUtilities.Directories.PathAddinRevit & "\datas\QuasarioByRooms.csv"
            If (My.Computer.FileSystem.FileExists(rutaRD)) Then
                Dim nameRecintos As New List(Of String)
                FamiliesForRooms = New List(Of FamilyRoom)
                ' Read with the Windows-1252 code page.
                file = My.Computer.FileSystem.OpenTextFileReader(rutaRD, System.Text.Encoding.GetEncoding(1252))
                Dim l As Integer = 0
                Dim linea As String
                Do
                    linea = file.ReadLine()
                    If (Not linea Is Nothing) Then ' si no esta vacia la línea
                        If l > 0 Then
                            Dim element = linea.Split(";")
                            Dim FamilyRoomRead As New FamilyRoom
                            FamilyRoomRead.familia = element(1)
                            FamilyRoomRead.uso = IIf(element(2) = "NO", False, True)

                            FamilyRoomRead.nameA = element(3)
                            ' The names list is distinct, case-sensitive and in order of first
                            ' appearance across both columns.
                            If Not nameRecintos.Contains(FamilyRoomRead.nameA) Then
                                nameRecintos.Add(FamilyRoomRead.nameA)
                            End If
                            FamilyRoomRead.nameB = element(4)
                            If Not nameRecintos.Contains(FamilyRoomRead.nameB) Then
                                nameRecintos.Add(FamilyRoomRead.nameB)
                            End If
                            FamiliesForRooms.Add(FamilyRoomRead)
                        End If
                        l += 1
                    End If
                Loop Until linea Is Nothing
                file.Close()
                RecintoA.LoadRecintos(nameRecintos)
                RecintoB.LoadRecintos(nameRecintos)

                ' Maps each automatic room name to the name the user picked for it; entries are
                ' written on accept in auto mode.
                Dim nameuser As New Dictionary(Of String, String)
                Dim w As New InterfaceControls.RegWin(True)
                Dim userNames As Object = w.Leo_lista_valores(hkeyReg & "\NombresUsuario", False, False, True)
                If userNames IsNot Nothing Then
                    For Each une In userNames
                        Dim dato As String = une.dato
                        Dim valor As String = une.valor
                        nameuser.Add(dato, valor)
                    Next
                End If
                RecintoA.userNames = nameuser
                RecintoB.userNames = nameuser
            Else
                msgError.showError("No se ha podido encontrar el archivo", "No existe el archivo [" & rutaRD & "] en su ordenador.")
            End If
        Catch ex As Exception
            If file IsNot Nothing Then file.Close()
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub
    Private Sub Actualizar()
        Try
            ' Exactly one panel stays visible: the wall details when a match exists, the other
            ' panel when none does.
            PanelDatosMuro.Panel2Collapsed = wallFind IsNot Nothing
            PanelDatosMuro.Panel1Collapsed = Not PanelDatosMuro.Panel2Collapsed
            If wallFind IsNot Nothing Then
                FillDataOfWall(wallFind)
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks nameFamilia up as a key of PIMSolutions, fills the labels and puts the property and
    ''' data-sheet URLs into the button Tags read by the shared click handler.
    ''' </summary>
    Private Sub FillDataOfWall(nameFamilia As String)
        Try
            If Familias.PIMSolutions IsNot Nothing Then
                If Familias.PIMSolutions.ContainsKey(nameFamilia) Then
                    Dim SolutionOfQuasario As BIMControles.BIMUtilidades.Solution = Familias.PIMSolutions(nameFamilia)
                    Me.TipoTitulo.Text = SolutionOfQuasario.grupo
                    Me.Composicion.Text = SolutionOfQuasario.familia
                    Me.Descripcion.Text = SolutionOfQuasario.descripcion
                    Me.BtnPropiedades.Tag = SolutionOfQuasario.pagPropiedades
                    Me.BtnFicha.Tag = SolutionOfQuasario.ficha
                    ' The old image is disposed first, since an Image from FromFile keeps its file
                    ' locked until disposed.
                    If Me.ImagenWall.Image IsNot Nothing Then Me.ImagenWall.Image.Dispose()
                    Me.ImagenWall.Image = Nothing
                    Dim file As String = RevitUtilities.Directories.PathAddinRevit & "\images\" & SolutionOfQuasario.imagen & ".jpg"
                    If My.Computer.FileSystem.FileExists(file) Then
                        Me.ImagenWall.Image = System.Drawing.Image.FromFile(file)
                    End If
                Else
                    msgError.showError("No existe la familia indicada.", Nothing)
                End If
            Else
                msgError.showError("No existen definiciones de muro QUASARIO.", "No se ha podido leer la BD de soluciones QUASARIO")
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both buttons; each opens the URL stored in its own Tag by FillDataOfWall.
    ''' </summary>
    Private Sub BtnPropiedades_Click(sender As Object, e As EventArgs) Handles BtnPropiedades.Click, BtnFicha.Click
        ApplicationRevit.ShowInternetPage(sender.tag)
    End Sub

    ''' <summary>
    ''' Matching is case-insensitive but directional: selecting A "Salon" and B "cocina" with
    ''' MismoUso unchecked matches a row Salon;Cocina;NO but not Cocina;Salon;NO. The loop never
    ''' stops early, so the last matching row wins, and each matching row whose key is missing shows
    ''' an error.
    ''' </summary>
    Private Sub searchWallFromRecintos()
        Try
            wallFind = Nothing
            Dim rA As String = RecintoA.current.ToLower
            Dim rB As String = RecintoB.current.ToLower
            ' With no CSV loaded it returns without calling Actualizar, leaving the panels as they
            ' are.
            If FamiliesForRooms Is Nothing Then
                Exit Sub
            Else

                For Each t In FamiliesForRooms
                    Dim rwA As String = t.nameA.ToLower
                    Dim rwB As String = t.nameB.ToLower
                    If rwA = rA And rwB = rB And MismoUso.Checked = t.uso Then
                        If Familias.PIMSolutions.ContainsKey(t.familia) Then
                            wallFind = Familias.PIMSolutions(t.familia).familia
                        Else
                            msgError.showError("No se puede encontrar la familia.", "La familia [" & t.familia & "] no esta definida en la BD. de QUASARIO.")
                        End If
                    End If
                Next

                ' Also runs when nothing matched, so the panels switch to the no-solution view.
                Actualizar()
            End If
        Catch ex As Exception
            msgError.showError(Nothing, ex.Message)
        End Try
    End Sub

    Private Sub RecintoA_WallSelected(name As String) Handles RecintoB.WallSelected, RecintoA.WallSelected
        searchWallFromRecintos()
    End Sub

    Private Sub MismoUso_CheckedChanged(sender As Object, e As EventArgs) Handles MismoUso.CheckedChanged

        searchWallFromRecintos()
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click

        ' The choices are saved even when no solution was found.
        GestionValores(True)
        If Me.wallFind IsNot Nothing Then
            ' This lookup needs wallFind to be a key of PIMSolutions.
            wallFind = Familias.PIMSolutions(wallFind).ArchivoFamilia
            If Me.isAuto Then ' debemos añadir la relacion entre recintos y nombre de usuario para el siguiente 
                Dim w As New InterfaceControls.RegWin(True)
                Dim valor As String
                Dim recint As String
                ' Stores automatic name to lowercase user choice, so ReadDatosRecintos can hand
                ' the pairing to the selectors next time.
                valor = RecintoA.current.ToLower
                recint = RecintoA.nameAuto
                w.Escribir_Valor(hkeyReg & "\NombresUsuario", recint, valor, False, False, True)
                valor = RecintoB.current.ToLower
                recint = RecintoB.nameAuto
                w.Escribir_Valor(hkeyReg & "\NombresUsuario", recint, valor, False, False, True)

            End If
            ' The waiting window stays up only while the family change runs.
            Dim waiting As New Working(Me)
            waiting.Show("Cargando la familia de muro en Revit", Nothing, False)
            Familias.ChangeFamilyOfWall(ApplicationRevit.getCurrentDocument, wallToChange, wallFind)
            waiting.close(0)
        Else
            msgError.showError("No existe una solución QUASARIO ideal.", "Debe seleccionar los recintos de ambos lados de su muro para que este programa encuentre la solución QUASARIO ideal.")
            ' Leaves the form open so the user can change the rooms.
            Exit Sub
        End If
        ' Closes the form with the Aceptar result only after the family change.
        BarraSup.CerrarVentana(InterfaceControls.BarraSuperior.BotonMarcado.Aceptar, False, "")

    End Sub


End Class

Public Class RegWin

    ''' <summary>
    ''' One name/value pair as returned by Leo_lista_valores with Devuelve_Datos.
    ''' </summary>
    Structure R_Datos
        Dim dato As String
        Dim valor As String
    End Structure


    Public NombreEmpresa As String = ""
    Public NombrePrograma As String = ""

    ''' <summary>
    ''' Si no se envía s'estableció el nombre de la carpeta 
    ''' del programa dentro de Micro
    ''' </summary>
    Public Camino_configuracion As String

    ''' <summary>
    ''' These fields are shared by every method, so one instance must not be used from two threads
    ''' at once.
    ''' </summary>
    Dim regKey As Microsoft.Win32.RegistryKey
    Dim regKey2 As Microsoft.Win32.RegistryKey


    Dim Camino As String = ""


    ''' <summary>
    ''' Solo se usa con no_config=true: si es true la clave se combina con Camino,
    ''' si es false se usa el titulo tal cual
    ''' </summary>
    Dim ClaveDalvifen As Boolean = True
    ''' <summary>
    ''' Lee un valor del registro, en el subdirectorio de configuración que es USUARIO\CurrentUserIdentifier\
    ''' </summary>
    Public Function Leer_Valor(Titulo As String, key As String, Optional NO_config As Boolean = False, Optional ByRef errorde As Boolean = False) As String
        Dim cadena As String = Nothing
        Dim path As String = ""
        Try
            path = CompletoPath(Camino, Titulo, NO_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path)
            If regKey Is Nothing Then
                errorde = True
                Return Nothing
            End If

            ' GetValueKind throws for a value that does not exist, so a missing value ends in the
            ' Catch and returns Nothing without setting errorde.
            Dim tipo = regKey.GetValueKind(key)
            ' Lines are joined with vbLf, so {"a","b"} reads back as "a" & vbLf & "b".
            If tipo = Microsoft.Win32.RegistryValueKind.MultiString Then
                Dim vlrs() As String

                vlrs = regKey.GetValue(key, Nothing)
                If vlrs IsNot Nothing Then
                    cadena = ""
                    For Each linea As String In vlrs
                        If cadena = "" Then
                            cadena = linea
                        Else
                            cadena = cadena & vbLf & linea
                        End If
                    Next
                End If
            Else
                cadena = regKey.GetValue(key, Nothing)
            End If
            If cadena Is Nothing Then
                errorde = True
                Return Nothing
            End If

            regKey.Close()
            ' One trailing backslash is removed, so a stored "C:\Datos\" reads back as "C:\Datos".
            If Right(cadena, 1) = "\" Then cadena = Left(cadena, Len(cadena) - 1)
        Catch ex As Exception
            regKey.Close()
            Return Nothing
        End Try
        Return cadena
    End Function

    ''' <summary>
    ''' Crea una clave en registro
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="SICrear">Si no existe la crea</param>
    ''' <returns></returns>
    Public Function Creo_clave_registro(Titulo As String, Optional ByVal SICrear As Boolean = True, Optional no_Config As Boolean = False) As Boolean
        Dim Path As String

        Try
            ' Opens the configuration root alone, creating it when missing, so the relative
            ' CreateSubKey below has a parent.
            Path = CompletoPath(Camino, "", no_Config)

            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path, True)
            If regKey Is Nothing Then
                Microsoft.Win32.Registry.CurrentUser.CreateSubKey(Path).Close()
                regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(Path, True)
                If regKey Is Nothing Then
                    Return False
                End If
            End If

            ' CreateSubKey builds every missing level of a Titulo containing backslashes and opens
            ' an existing key, so an existing key still returns True.
            regKey2 = regKey.CreateSubKey(Titulo)
            If regKey2 Is Nothing Then
                regKey.Close()
                Return False
            End If

            regKey.Close()
            regKey2.Close()
            Return True
        Catch ex As Exception
            Return False

        End Try
    End Function
    ''' <summary>
    ''' Escribe el valor indicado en la clave indicada
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="key"></param>
    ''' <param name="buffer"></param>
    ''' <returns></returns>
    Public Function Escribir_Valor(Titulo As String, key As String, buffer As String, Optional NO_config As Boolean = False, Optional ByRef errorde As Boolean = False, Optional ByVal SICrear As Boolean = True) As Boolean
        Dim path As String = ""
        ' Nothing is refused before the registry is touched. An empty string is written as an
        ' empty value.
        If buffer Is Nothing Then
            Return False
        End If
        Try
            path = CompletoPath(Camino, Titulo, NO_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            ' A missing key is created, with its parents, and reopened only when SICrear is True.
            ' Otherwise the call returns False.
            If regKey Is Nothing And SICrear = True Then
                Creo_clave_registro(Titulo, True, NO_config)
                regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            End If
            If regKey Is Nothing Then
                errorde = True
                Return False
            End If
            ' A String argument always stores a string value, replacing an earlier value of
            ' another kind under the same name.
            regKey.SetValue(key, buffer)
            regKey.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Borra un valor si se le especifica el nombre de clave se lo carga
    ''' del registro también
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="nombreclave"></param>
    ''' <returns></returns>
    Public Function Borro_valor(Titulo As String, nombreclave As String, Optional no_config As Boolean = False) As Boolean
        Dim path As String = ""

        Try
            path = CompletoPath(Camino, Titulo, no_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            If regKey Is Nothing Then
                Return False
            End If

            ' With throwOnMissing True, a missing value throws and the Catch closes the key and
            ' returns False.
            regKey.DeleteValue(nombreclave, True)
            regKey.Close()
            Return True
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' BOrra el subdirectorio.Y todo lo que tenga debajo.
    ''' Si no_config=true lo ejecutará debajo de camino sin herencia.
    ''' Si no_config=false lo ejecutará debajo de camino incluido el camino de configuracion
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="nombreclave"></param>
    ''' <returns></returns>
    Public Function Borro_clave(Titulo As String, nombreclave As String, Optional no_config As Boolean = False) As Boolean
        Dim path As String = ""

        Try
            path = CompletoPath(Camino, Titulo, no_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            If regKey Is Nothing Then
                Return False
            End If

            ' DeleteSubKey throws when nombreclave has subkeys of its own or does not exist, and
            ' both cases return False.
            regKey.DeleteSubKey(nombreclave, True)
            regKey.Close()
            Return True
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Si después de Titulo le especifico un nombre de clave 
    ''' lo que hace borrar en Titulo\nombreclave se pone FOCO en no_config
    ''' Si solo especifico titulo borrará TITULO y TODO lo que tenga debajo
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="nombreclave"></param>
    ''' <returns></returns>
    Public Function Borro_lista_claves(Titulo As String, Optional nombreclave As String = Nothing, Optional no_config As Boolean = False) As Boolean
        Dim path As String
        Try
            If nombreclave IsNot Nothing Then
                path = CompletoPath(Camino, Titulo, no_config)
            Else
                path = CompletoPath(Camino, "", no_config)
            End If

            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            If regKey Is Nothing Then
                Return False
            End If
            If nombreclave IsNot Nothing Then
                regKey.DeleteSubKey(nombreclave, True)
            Else
                ' Removes Titulo with all its subkeys and values, relative to the configuration
                ' root.
                regKey.DeleteSubKeyTree(Titulo)
            End If



            regKey.Close()
            Return True
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Borra Y crea la clave Title 
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <returns></returns>
    Public Function Borro_lista_valores(Titulo As String, Optional no_config As Boolean = False) As Boolean
        Dim path As String
        Try
            path = CompletoPath(Camino, "", no_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path, True)
            If regKey Is Nothing Then
                Return False
            End If

            ' When Titulo has subkeys or is missing, this throws and nothing is recreated. On
            ' success the key comes back empty.
            regKey.DeleteSubKey(Titulo, True)
            regKey.Close()
            Creo_clave_registro(Titulo, True, no_config)
            Return True
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Borra los valores de la clave indicada como titulo
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <returns></returns>
    Public Function Limpia_valores(Titulo As String, Optional no_config As Boolean = False) As Boolean
        Dim path As String
        Try
            path = CompletoPath(Camino, "", no_config)
            ' Only values are deleted. Subkeys of Titulo and their contents stay.
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path & "\" & Titulo, True)
            If regKey Is Nothing Then
                Return False
            End If
            Dim lista = regKey.GetValueNames

            If lista IsNot Nothing Then
                For Each dato In lista
                    regKey.DeleteValue(dato)
                Next
            End If


            regKey.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Dice si existe el titulo pasado en la lista de dirs
    ''' </summary>
    ''' <param name="titulo"></param>
    ''' <param name="NO_config"></param>
    ''' <returns></returns>
    Public Function Existe_clave(titulo As String, Optional NO_config As Boolean = False, Optional clave As Boolean = False) As Boolean
        Dim path As String

        Try
            path = CompletoPath(Camino, titulo, NO_config)

            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path)
            If regKey Is Nothing Then
                Return False
            End If
            regKey.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Lee todos los valores indicados en titulo
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="NO_config"></param>
    ''' <param name="errorde"></param>
    ''' <returns></returns>
    Public Function Leo_lista_valores(Titulo As String, Optional NO_config As Boolean = False, Optional ByRef errorde As Boolean = False, Optional Devuelve_Datos As Boolean = False, Optional ByVal clave As Boolean = False) As Object
        ' The result depends on the flags. It is R_Datos() with Devuelve_Datos. Otherwise it is
        ' String() holding subkey names when clave is set, or lines such as "Ancho=800". It is
        ' Nothing for a missing key or no entries, and Boolean False when an exception is caught.
        Dim lista() As String = Nothing
        Dim datos() As R_Datos = Nothing
        Dim path As String
        Try
            path = CompletoPath(Camino, Titulo, NO_config)
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(path)
            If regKey Is Nothing Then
                errorde = True
                Return Nothing
            End If

            Dim vlrs() As String
            If clave Then
                vlrs = regKey.GetSubKeyNames
            Else
                vlrs = regKey.GetValueNames
            End If
            Dim ind = 0
            If vlrs IsNot Nothing Then
                Dim Cadena As String
                Dim Buffer As String = Nothing

                For Each value As String In vlrs
                    Cadena = value
                    Buffer = Nothing
                    If regKey.GetValue(value) IsNot Nothing Then
                        Select Case regKey.GetValueKind(value)
                            Case Microsoft.Win32.RegistryValueKind.Binary
                            Case Microsoft.Win32.RegistryValueKind.MultiString
                            Case Else
                                Buffer = regKey.GetValue(value)
                        End Select

                    End If
                    If Devuelve_Datos Then
                        ReDim Preserve datos(ind)
                        With datos(ind)
                            .dato = Cadena
                            .valor = Buffer
                        End With
                    Else
                        ReDim Preserve lista(ind)
                        If clave Then
                            lista(ind) = value
                        Else
                            lista(ind) = Cadena & "=" & Buffer
                        End If
                    End If

                    ind = ind + 1
                Next

            End If
            regKey.Close()
            If Devuelve_Datos Then
                Return datos
            End If
            Return lista
        Catch ex As Exception
            If regKey IsNot Nothing Then regKey.Close()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copia un titulo con todo lo que tenga debajo a un destino
    ''' concreto
    ''' </summary>
    ''' <param name="Titulo"></param>
    ''' <param name="titulo_d"></param>
    ''' <param name="no_config"></param>
    ''' <returns></returns>
    Public Function Copiar_clave2(Titulo As String, titulo_d As String, Optional no_config As Boolean = False, Optional clave As Boolean = False) As Boolean
        ' Copies through string reads and writes. Copiar_clave copies raw values with their kinds
        ' through CopyKey.
        Return copio_datos(Titulo, titulo_d, no_config, clave)
    End Function
    Public Function Copiar_clave(Titulo As String, titulo_d As String, Optional no_config As Boolean = False, Optional clave As Boolean = False) As Boolean

        Titulo = CompletoPath(Camino, Titulo, no_config)
        ' The full path must contain a backslash. Without one, LastIndexOf gives -1 and Substring
        ' throws, outside any Try. Example: "Software\E\P\Ventanas" splits into "Software\E\P" and
        ' "Ventanas".
        Dim val = Titulo.LastIndexOf("\")
        Dim cabeza = Titulo.Substring(0, val)
        Dim colaT = Titulo.Substring(val + 1)


        titulo_d = CompletoPath(Camino, titulo_d, no_config)
        val = titulo_d.LastIndexOf("\")
        Dim cabezaD = titulo_d.Substring(0, val)
        Dim colaD = titulo_d.Substring(val + 1)

        Dim regkeyOrigen = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cabeza, True)
        If regkeyOrigen Is Nothing Then Return False

        Dim regkeyD = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cabezaD, True)
        If regkeyD Is Nothing Then
            ' cabezaD is already a full path, so a RegWin built with False takes it as is under
            ' no_config True instead of prefixing the configuration root again.
            Dim rw = New RegWin(False)
            rw.Creo_clave_registro(cabezaD, True, True)

            regkeyD = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(cabezaD, True)
        End If

        Dim copiada = CopyKey(regkeyOrigen, regkeyD, colaT, colaD)
        regkeyOrigen.Close()
        regkeyD.Close()
        Return copiada

    End Function


    Private Function copio_datos2(Titulo As String, titulo_d As String, no_config As Boolean, Optional clave As Boolean = False) As Boolean
        Dim lista
        Dim cadena As String
        Dim cadena_d As String
        Try

            lista = Leo_lista_valores(Titulo, no_config, Nothing, True, clave)
            If lista Is Nothing Then
                Return True
            End If
            For k = 0 To UBound(lista)
                If lista(k).dato <> "" Then

                    If clave Then
                        cadena = Titulo & "\" & lista(k).dato
                        cadena_d = titulo_d & "\" & lista(k).dato

                        Creo_clave_registro(cadena_d, , no_config)

                        copio_datos(cadena, cadena_d, no_config, False)

                        Dim datos As Object

                        datos = Leo_lista_valores(cadena, no_config, Nothing, True)
                        If datos IsNot Nothing Then
                            For m = 0 To UBound(datos)
                                Escribir_Valor(cadena_d, datos(m).dato, datos(m).valor, no_config, , True)
                            Next
                        End If
                    Else
                        cadena_d = titulo_d
                        Creo_clave_registro(cadena_d, , no_config)
                        Escribir_Valor(cadena_d, lista(k).dato, lista(k).valor, no_config, , True)
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' With clave True, Titulo's direct subkeys are recreated under titulo_d together with their
    ''' values. With clave False, Titulo's values are written into titulo_d.
    ''' </summary>
    Private Function copio_datos(Titulo As String, titulo_d As String, no_config As Boolean, Optional clave As Boolean = False) As Boolean
        Dim lista
        Dim cadena As String
        Dim cadena_d As String
        Try

            lista = Leo_lista_valores(Titulo, no_config, Nothing, True, clave)
            ' A missing source key, or one with no entries, gives Nothing, and that counts as a
            ' successful empty copy.
            If lista Is Nothing Then
                Return True
            End If
            For k = 0 To UBound(lista)
                ' GetValueNames reports the default value with an empty name, so skipping empty
                ' names leaves it uncopied.
                If lista(k).dato <> "" Then

                    If clave Then
                        cadena = Titulo & "\" & lista(k).dato
                        cadena_d = titulo_d & "\" & lista(k).dato

                        Creo_clave_registro(cadena_d, , no_config)

                        ' The recursive call passes clave False, so only the values of each direct
                        ' subkey are copied and deeper subkeys are not reached.
                        copio_datos(cadena, cadena_d, no_config, False)

                        Dim datos As Object

                        datos = Leo_lista_valores(cadena, no_config, Nothing, True)
                        If datos IsNot Nothing Then
                            For m = 0 To UBound(datos)
                                Escribir_Valor(cadena_d, datos(m).dato, datos(m).valor, no_config, , True)
                            Next
                        End If
                    Else
                        cadena_d = titulo_d
                        Creo_clave_registro(cadena_d, , no_config)
                        ' Values pass through Escribir_Valor as text, so every copied value
                        ' becomes a string value whatever its kind in the source.
                        Escribir_Valor(cadena_d, lista(k).dato, lista(k).valor, no_config, , True)
                    End If
                End If
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ' Make a copy of a key, but not its children.
    Public Function CopyKey(parentKey As Microsoft.Win32.RegistryKey, childKey As Microsoft.Win32.RegistryKey, keyNameToCopy As String, NewKeyName As String) As Boolean
        ' Create new key
        Dim destinationKey As Microsoft.Win32.RegistryKey
        ' CreateSubKey opens the key when it already exists, so copying onto an existing key
        ' merges: same-named values are overwritten and the rest stay. The recursion below copies
        ' values and subkeys at every depth.
        destinationKey = childKey.CreateSubKey(NewKeyName)

        ' Open the sourceKey we are copying from
        Dim sourceKey As Microsoft.Win32.RegistryKey
        sourceKey = parentKey.OpenSubKey(keyNameToCopy)
        If sourceKey Is Nothing Then
            destinationKey.Close()
            Return False
        End If

        RecurseCopyKey(sourceKey, destinationKey)
        ' A failed write is swallowed inside RecurseCopyKey.
        sourceKey.Close()
        destinationKey.Close()
        Return True
    End Function

    ' Create a copy of a key.
    Private Sub RecurseCopyKey(sourceKey As Microsoft.Win32.RegistryKey, destinationKey As Microsoft.Win32.RegistryKey)
        Dim Dato
        ' Any failure stops the copy of this branch where it is, keeping what was already written,
        ' and nothing reaches the caller.
        Try
            ' Copy all the values
            For Each currentValueName As String In sourceKey.GetValueNames()

                ' Read unexpanded and written with the source's kind, so every value keeps its kind.
                Dato = sourceKey.GetValue(currentValueName, Nothing, Microsoft.Win32.RegistryValueOptions.DoNotExpandEnvironmentNames)
                destinationKey.SetValue(currentValueName, Dato, sourceKey.GetValueKind(currentValueName))
            Next
            ' Copy all the sub keys (not their contents)
            For Each currentKeyName As String In sourceKey.GetSubKeyNames()
                Dim currentSubKey, destinationSubKey As Microsoft.Win32.RegistryKey

                currentSubKey = sourceKey.OpenSubKey(currentKeyName)
                destinationSubKey = destinationKey.CreateSubKey(currentKeyName)

                ' Call this functin again, recursively.
                RecurseCopyKey(currentSubKey, destinationSubKey)
                currentSubKey.Close()
                destinationSubKey.Close()

            Next

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Si no_config es true indica que se pasa 
    ''' un path que incluye el path de configuracion. 
    ''' si es false se pasa con el path sin configuracion
    ''' </summary>
    ''' <param name="camino"></param>
    ''' <param name="titulo"></param>
    ''' <param name="no_Config"></param>
    ''' <returns></returns>
    Private Function CompletoPath(camino As String, titulo As String, Optional no_Config As Boolean = False) As String
        If no_Config Then
            If ClaveDalvifen = False Then
                Return titulo
            Else
                ' camino and titulo are joined with no separator. Camino starts empty and this
                ' class never sets it, so the result equals titulo.
                Return camino & titulo
            End If
        Else
            ' A separator is added only when titulo has text. For example, "Ventanas" gives
            ' Camino_configuracion & "\Ventanas", and an empty titulo gives the root itself.
            CompletoPath = Camino_configuracion
            If titulo IsNot Nothing And titulo <> "" Then
                CompletoPath = CompletoPath & "\" & titulo
            End If
        End If
    End Function


    ''' <summary>
    ''' Class constructor, initalizes class veriable
    ''' 
    ''' </summary>
    ''' <param name="_ClaveDalvifen">Indica si la clave ha de ser combinada con el path de Talbeto
    '''  o por contra lo que almacene sera relativo al mismo. 
    ''' Solamente se usa en el caso no_config=true</param>
    ''' <remarks>
    ''' - Si no_config es false el registro obedece a la estructura:
    ''' Usuario\CuerrentUser_Identifier\Software\Talbeto\Software\self.Titulo-Configuracion-Directorio
    ''' - Si no_Config es true
    ''' Usuario\CuerrentUser_Identifier\Software\Talbeto\Software
    '''  y si _claveDalvifen es true Usuario\CuerrentUser_Identifier\Software\Talbeto\CamínProporcionado
    ''' </remarks>
    Public Sub New(Optional ByVal _ClaveDalvifen As Boolean = True)
        Me.NombreEmpresa = "Talbeto"
        NombrePrograma = "Software"

        ' Every no_config False path hangs off this root. Being a public field, setting it after
        ' construction moves all later reads and writes.
        Camino_configuracion = "Software\" & NombreEmpresa & "\" & NombrePrograma

        ClaveDalvifen = _ClaveDalvifen

    End Sub

End Class

' Builds a property-grid style panel: a scrollable flow panel hosts one table whose first row
' holds column titles and whose later rows hold one control per column. Callers add columns with
' AddColumn and then rows with AddRow, which creates a control for each column that already
' exists, chosen by that column's style. Both kinds of entry are stored as structures in
' dictionaries keyed by insertion order. CargarPropiedades clears the table and places every
' header and cell control through SetControltoTable, which applies alignment, colors, fonts and
' values. Row buttons raise ClickButton with the row kept in their Tag, and resizing keeps the
' table width tied to the panel.
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports System.Collections.Generic

Public Class Properties
    Inherits FlowLayoutPanel
#Region "Declaraciones"
    ''' <summary>
    ''' Describes one column. Because it is a structure, the copy returned by AddColumn is separate
    ''' from the one stored in Columns, so a change only takes effect after it is written back with
    ''' Columns(key) = value.
    ''' </summary>
    Public Structure Column
        Public name As String       'Nombre de la columna 
        Public title As String       'Título de la columna 
        Public anchoType As Windows.Forms.SizeType      'Tipo (1=absoluto, 2=proc)
        Public style As styleColumn     'Tipo de control (0=text, 1=label, 2=combo, 3=check, 4=button)
        Public ancho As Single     'Ancho
        Public alto As Single      'Alto
        Public backcolor As Color
        Public forecolor As Color
        Public fuente As Font
        ''' <summary>
        ''' Header control placed in table row 0 by CargarPropiedades; AddColumn always makes it a
        ''' Label.
        ''' </summary>
        Public ctl As Windows.Forms.Control       'proporciona enlance durante la carga 
        Public TextAlign As ContentAlignment
    End Structure
    Public Enum styleColumn
        Text = 0
        Label = 1
        ComboBox = 2
        checkBox = 3
        button = 4
    End Enum
    ''' <summary>
    ''' Describes one data row. Like Column it is a value type, so edits must be written back into
    ''' Rows to be seen by CargarPropiedades.
    ''' </summary>
    Public Structure Row
        Public name As String       'Nombre
        Public altoType As Windows.Forms.SizeType      'Tipo
        Public alto As Single     'Alto
        Public fuente As Font
        Public backcolor As Color
        Public forecolor As Color
        ''' <summary>
        ''' Keyed by the same integer keys as Columns. It only holds entries for columns that
        ''' existed when AddRow ran.
        ''' </summary>
        Public subItems As Dictionary(Of Integer, RowSubItem)
    End Structure
    Public Structure RowSubItem
        Public value As String
        ''' <summary>
        ''' Item list loaded into a ComboBox cell; the other cell types use value instead.
        ''' </summary>
        Public values As List(Of String)
        Public ctl As Windows.Forms.Control
        Public backcolor As Color
        Public forecolor As Color
        Public fuente As Font
    End Structure
#End Region
#Region "Variables"
    ''' <summary>
    ''' Inner table that CargarPropiedades rebuilds and UpdateControl sizes; it is the only child
    ''' added to this panel.
    ''' </summary>
    Private Tabla As Windows.Forms.TableLayoutPanel = Nothing
    ''' <summary>
    ''' Keys are assigned as the count at insertion time, giving 0, 1, 2 and so on while nothing is
    ''' removed.
    ''' </summary>
    Public Columns As Dictionary(Of Integer, Column) = Nothing
    Public Rows As Dictionary(Of Integer, Row) = Nothing

    ''' <summary>
    ''' Raised by clickMyButton with the Row structure taken from the clicked button's Tag.
    ''' </summary>
    Public Event ClickButton(ByVal sender As Object, ByVal row As Row)
#End Region
#Region "Properties"
    Private _CellBorderStyle As System.Windows.Forms.TableLayoutPanelCellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Single
    Public Property CellBorderStyle As System.Windows.Forms.TableLayoutPanelCellBorderStyle
        Get
            Return _CellBorderStyle
        End Get
        Set(value As System.Windows.Forms.TableLayoutPanelCellBorderStyle)
            ' The new style reaches the inner table only on the next CargarPropiedades; this
            ' setter only re-sizes it.
            _CellBorderStyle = value
            UpdateControl()
        End Set
    End Property

    Private _titleBackColor As Color = Color.White
    ''' <summary>
    ''' The title colors and title font are copied into each header label when AddColumn runs, so
    ''' changing them later does not affect columns already added.
    ''' </summary>
    Public Property titleBackColor As Color
        Get
            Return _titleBackColor
        End Get
        Set(value As Color)
            _titleBackColor = value
        End Set
    End Property

    Private _titleForeColor As Color = Color.Black
    Public Property titleFont As Font
        Get
            Return _titlefont
        End Get
        Set(value As Font)
            _titlefont = value
        End Set
    End Property

    Public Property titleForeColor As Color
        Get
            Return _titleForeColor
        End Get
        Set(value As Color)
            _titleForeColor = value
        End Set
    End Property

    Private _titlefont As Font = Me.Font
    ''' <summary>
    ''' Designer-style overload: it runs the parameterless constructor and then registers the
    ''' control with the container, so the container disposes it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        If (Not (container) Is Nothing) Then
            container.Add(Me)
        End If

    End Sub 
#End Region

#Region "Constructor"
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Errors while creating the collections are swallowed. If that happens, Columns or Rows
        ' stay Nothing and CargarPropiedades returns False.
        Try
            Columns = New Dictionary(Of Integer, Column)
            Rows = New Dictionary(Of Integer, Row)
            Tabla = New Windows.Forms.TableLayoutPanel()
            Me.Controls.Add(Tabla)
            ' AutoScroll lets the outer panel scroll when the table grows taller than the visible
            ' area.
            Me.AutoScroll = True
        Catch ex As Exception

        End Try

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    
#End Region

#Region "PROCEDIMIENTOS Y FUNCIONES"
    ''' <summary>
    ''' Keeps the table 10 pixels narrower than the panel's client area and as tall as its preferred
    ''' height, so any overflow becomes outer scrolling. It is called by the border setter, on
    ''' resize and after loading.
    ''' </summary>
    Private Sub UpdateControl()
        Try
            If (Tabla IsNot Nothing) Then
                With Tabla
                    .Width = Me.ClientRectangle.Width - 10
                    .Height = .PreferredSize.Height
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Función que añade una nueva columna
    ''' </summary>
    ''' <param name="name">Nombre para identificar la columna (Requerido parámetro)</param>
    ''' <param name="title">Título de la columma</param>
    Public Function AddColumn(name As String, Optional ByVal title As String = Nothing) As Column
        Dim tmp As New Column
        Try
            'Creación del tipo de columna
            tmp.alto = 0
            tmp.ancho = 0
            ' With these defaults the column style is Absolute with width 0, so the caller has to
            ' set ancho (and write the structure back) for the column to have visible width.
            tmp.anchoType = SizeType.Absolute
            tmp.backcolor = _titleBackColor
            tmp.forecolor = _titleForeColor
            tmp.fuente = Me.Font
            tmp.name = name
            tmp.TextAlign = ContentAlignment.MiddleCenter
            tmp.style = styleColumn.Label
            tmp.title = IIf(title Is Nothing, "Columna", title)
            'Creación del control
            Dim lbl As New Windows.Forms.Label
            lbl.TextAlign = tmp.TextAlign
            tmp.ctl = lbl
            tmp.ctl.Dock = DockStyle.Fill
            tmp.ctl.Text = title
            tmp.ctl.BackColor = _titleBackColor
            tmp.ctl.ForeColor = _titleForeColor
            tmp.ctl.Font = _titlefont
            tmp.ctl.Margin = New Padding(0)

            ' If the key already exists, for example after an entry was removed, Add throws. The
            ' error is swallowed and the returned structure is not stored.
            Columns.Add(Columns.Count, tmp)

        Catch ex As Exception

        End Try

        ' Returned even when an error occurred, so a returned value does not prove the column was
        ' registered.
        Return tmp

    End Function

    ''' <summary>
    ''' Función que añade una fila a la tabla de Propiedades
    ''' </summary>
    ''' <param name="name">Nombre de la fila (requerido)</param>
    Public Function AddRow(name As String) As Row
        ' A new row gets AutoSize height and the panel's current font and colors. It takes a
        ' control only for columns added before this call.
        Dim tmp As New Row
        Try
            tmp.name = name
            tmp.altoType = SizeType.AutoSize
            tmp.alto = 0
            tmp.fuente = Me.Font
            tmp.backcolor = Me.BackColor
            tmp.forecolor = Me.ForeColor

            Dim subitems As New Dictionary(Of Integer, RowSubItem)

            ' Each column key produces at most one subitem under the same key. A style outside the
            ' enum leaves control Nothing, and no subitem is created.
            For Each i As Integer In Me.Columns.Keys
                Dim tcol As Column = Me.Columns(i)
                Dim control As Windows.Forms.Control = Nothing

                Select Case tcol.style
                    Case styleColumn.Label
                        control = New Label
                    Case styleColumn.Text
                        ' Text cells wrap a borderless multiline TextBox in a Panel so that
                        ' SetControltoTable can center it vertically through padding.
                        Dim pnl As New Panel
                        pnl.BorderStyle = BorderStyle.None
                        pnl.Padding = New Padding(2)
                        pnl.Margin = New Padding(0)

                        Dim txt As New TextBox
                        txt.BorderStyle = BorderStyle.None
                        txt.Dock = DockStyle.Fill
                        txt.Multiline = True

                        control = pnl
                        control.Controls.Add(txt)
                        control.AutoSize = True
                    Case styleColumn.ComboBox
                        control = New ComboBox
                    Case styleColumn.checkBox
                        control = New CheckBox
                    Case styleColumn.button
                        control = New Button
                        ' Because Row is a structure, this Tag receives a copy taken before
                        ' subItems is assigned. SetControltoTable later replaces it with the
                        ' stored row.
                        control.Tag = tmp
                        AddHandler control.Click, AddressOf clickMyButton
                End Select
                If (control IsNot Nothing) Then

                    control.Dock = DockStyle.Fill

                    Dim tmprowitem As New RowSubItem
                    tmprowitem.value = ""
                    tmprowitem.values = New List(Of String)
                    tmprowitem.ctl = control
                    tmprowitem.forecolor = Me.ForeColor
                    tmprowitem.backcolor = Me.BackColor
                    tmprowitem.fuente = Me.Font

                    subitems.Add(i, tmprowitem)
                End If
            Next

            tmp.subItems = subitems

            ' Rows are keyed by count, just like columns. A duplicate key throws, the error is
            ' swallowed, and the row is not stored.
            Me.Rows.Add(Me.Rows.Count, tmp)
        Catch ex As Exception

        End Try
        Return tmp
    End Function

    Private Sub clickMyButton(ByVal sender As Object, e As EventArgs)
        ' Uses late binding on sender. CType unboxes the Row copy held in the Tag, so handlers get
        ' the row as it was when it was placed, not later edits.
        If (sender.tag IsNot Nothing) Then
            Dim row As Row = CType(sender.tag, Row)
            RaiseEvent ClickButton(sender, row)
        End If
    End Sub

    Public Function CargarPropiedades() As Boolean
        Try
            ' Returns False when a collection is Nothing or the layout fails.
            If (Columns Is Nothing) Then Return False
            If (Rows Is Nothing) Then Return False

            ' The whole table is rebuilt from the dictionaries on each call. Previously placed
            ' controls are removed and then added again.
            With Tabla
                .CellBorderStyle = Me.CellBorderStyle
                .Controls.Clear()
                .ColumnStyles.Clear()
                .RowStyles.Clear()
                .ColumnCount = Columns.Count
                For Each colkey As Integer In Columns.Keys
                    Dim col As Column = Columns(colkey)
                    Dim cs As New ColumnStyle(col.anchoType, col.ancho)

                    .ColumnStyles.Add(cs)
                    If (col.ctl IsNot Nothing) Then
                        ' Header controls go into table row 0 at their column key. This only works
                        ' if at least one row exists, because SetControltoTable reads Rows(0) for
                        ' title cells.
                        SetControltoTable(col.ctl, 0, colkey)
                    End If
                Next

                ' The header uses row 0, so data row key k goes to table row k + 1. For example,
                ' keys 0 and 1 land in table rows 1 and 2.
                .RowCount = Rows.Count
                For Each rowKey As Integer In Rows.Keys
                    Dim row As Row = Rows(rowKey)
                    Dim rs As New RowStyle(row.altoType)
                    .RowStyles.Add(rs)
                    For Each colkey As Integer In Columns.Keys
                        Dim col As Column = Columns(colkey)
                        ' Throws KeyNotFoundException when a column was added after this row; the
                        ' outer Catch then makes the method return False.
                        Dim ctl As Windows.Forms.Control = row.subItems(colkey).ctl
                        If (ctl IsNot Nothing) Then
                            SetControltoTable(ctl, rowKey + 1, colkey)
                        End If
                    Next
                Next
            End With
            UpdateControl()

        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
#End Region

    ''' <summary>
    ''' Re-fits the table width whenever the outer panel is resized.
    ''' </summary>
    Private Sub Properties_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Try
            UpdateControl()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds one control to the table at the given position and styles it by control type. Row 0 is
    ''' treated as the title row and takes its subitem from Rows(0). Any error, such as a missing
    ''' row or subitem, is swallowed and leaves the control out of the table.
    ''' </summary>
    Private Sub SetControltoTable(ctl As Windows.Forms.Control, rowId As Integer, colId As Integer)
        Try

            Dim column As Column = Columns(colId)

            If (ctl IsNot Nothing) Then


                Dim isTitle As Boolean = False
                If (rowId = 0) Then
                    isTitle = True
                End If
                ' Table row r maps to Rows(r - 1), while the title row also reads Rows(0). With no
                ' rows this lookup throws, so no header is added.
                Dim row As Row = Rows(IIf(isTitle, rowId, rowId - 1))


                'Set styles color and font
                Dim clr As Color = row.forecolor
                Dim bck As Color = row.backcolor
                Dim fnt As Font = Me.Font

                Dim sitem As RowSubItem = row.subItems(colId)

                ' When a subitem color's Name is "0", the row color is used; otherwise the
                ' subitem's own color wins.
                clr = IIf(sitem.forecolor.Name = "0", clr, sitem.forecolor)
                bck = IIf(sitem.backcolor.Name = "0", bck, sitem.backcolor)
                ' IIf evaluates sitem.fuente.Equals first, so a Nothing subitem font throws and
                ' the cell is skipped. The resulting font equals the subitem's font in either
                ' branch.
                fnt = IIf(sitem.fuente.Equals(fnt), fnt, sitem.fuente)

                'Set control in table
                With Tabla
                    .Controls.Add(ctl)
                    ' Cell position is set after the control is added to the table's Controls
                    ' collection.
                    .SetRow(ctl, rowId)
                    .SetColumn(ctl, colId)

                    If (TypeOf ctl Is Label) Then
                        Dim lbl As Label = ctl
                        lbl.TextAlign = column.TextAlign
                        ' Title labels keep the header colors and text set in AddColumn; only
                        ' their alignment is updated here.
                        If (isTitle = False) Then
                            lbl.Text = row.subItems(colId).value
                            lbl.ForeColor = clr
                            lbl.BackColor = bck
                            lbl.Font = fnt
                            lbl.Cursor = Cursors.No

                        End If
                    ElseIf (TypeOf ctl Is Panel) Then
                        Dim pnl As Panel = ctl
                        Dim txt As TextBox = pnl.Controls.Item(0)
                        Dim ha As System.Windows.Forms.HorizontalAlignment = HorizontalAlignment.Left

                        Select Case column.TextAlign
                            Case ContentAlignment.BottomCenter, ContentAlignment.MiddleCenter, ContentAlignment.TopCenter
                                ha = HorizontalAlignment.Center
                            Case ContentAlignment.BottomRight, ContentAlignment.MiddleRight, ContentAlignment.TopRight
                                ha = HorizontalAlignment.Right
                        End Select
                        txt.TextAlign = ha

                        If (isTitle = False) Then
                            txt.Text = row.subItems(colId).value
                            txt.ForeColor = clr
                            txt.BackColor = bck
                            pnl.BackColor = bck
                            txt.Font = fnt
                        End If
                        ' Padding centers the TextBox vertically and is applied to all four sides.
                        ' For example, a 30-pixel panel with a 20-pixel preferred height gives (30
                        ' - 20) / 2 = 5.
                        Dim ht As Single = txt.PreferredHeight
                        ht = (pnl.Height - ht) / 2
                        pnl.Padding = New Padding(CInt(ht))
                    ElseIf (TypeOf ctl Is CheckBox) Then
                        Dim chk As CheckBox = ctl
                        chk.TextAlign = column.TextAlign
                        If (isTitle = False) Then
                            chk.Text = row.subItems(colId).value
                            chk.ForeColor = clr
                            chk.BackColor = bck
                            chk.Font = fnt
                            chk.Cursor = Cursors.Hand
                        End If
                    ElseIf (TypeOf ctl Is Button) Then
                        Dim btn As Button = ctl
                        btn.Cursor = Cursors.Hand
                        ' Stores the copy of the row as held in Rows, with its subItems, so
                        ' clickMyButton can pass it to ClickButton.
                        btn.Tag = row
                        btn.Text = row.subItems(colId).value
                    ElseIf (TypeOf ctl Is ComboBox) Then
                        Dim cmb As ComboBox = ctl
                        cmb.Items.Clear()
                        For Each r As String In row.subItems(colId).values
                            cmb.Items.Add(r)

                        Next
                        ' Throws when values is empty; the error is swallowed and the cursor is
                        ' left unchanged.
                        cmb.SelectedIndex = 0
                        cmb.Cursor = Cursors.Hand
                    End If
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub


End Class

' Shows a date-ranged list of recurring and one-off records read through the shared database
' connection. Each recurring record is expanded into one grid row per occurrence, and an amount
' column is totalled. The form is reached through the shared Instance property, so only one copy
' is open, and closing it clears that reference. Query text, column names and numeric settings all
' come from the embedded string and data tables, so the query result and the grid must carry
' matching column names. Load fills the filters and the decimal setting before the first listing;
' the edit and delete buttons change one record and then list again.
Imports System.ComponentModel
Imports EmbeddedResources.StringTable
Imports EmbeddedResources.EmbeddedDataReader

''' <summary>
''' Single-window form; its constructor receives the database connection and the utilities object
''' that every query and the colouring step use.
''' </summary>
Public Class frmPrevision
    Dim bd As ConexionBD.ConexionBD
    ''' <summary>
    ''' Date format for writing the range limits into the query text; the constructor may replace
    ''' it, depending on the connection string.
    ''' </summary>
    Dim formatoFecha As String = TextoModulo(5900)
    Dim nombreVersion As String = TextoModulo(5921)
    Dim formatoFechaMotor As String = TextoModulo(30298)

    Dim boolMostrarProveedor As Boolean = ReadInt32(32044) <> 0
    ''' <summary>
    ''' Decimal places for the total; seleccionaPosCentimos overwrites it from the database before
    ''' the first listing.
    ''' </summary>
    Dim DecimalesCantidad As Integer = ReadInt32(32048)
    Dim ut As Utilidades.Utilidades1

#Region "instance"
    ''' <summary>
    ''' Holds the open form; FormClosing clears it so the next Instance call builds a fresh one.
    ''' </summary>
    Private Shared _instance As frmPrevision

    ''' <summary>
    ''' Returns the existing form and brings it to the front, or creates it; when a form already
    ''' exists, the passed connection and utilities are ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1) As frmPrevision
        Get
            If _instance Is Nothing Then
                _instance = New frmPrevision(_bd, _ut)
            Else
                _instance.Activate()
            End If
            Return _instance
        End Get
    End Property
#End Region

    Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades.Utilidades1)
        bd = _bd
        ut = _ut
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Rescales the designer layout to the primary screen's working area, before colouring and
        ' before Load positions the panels.
        Dim arch As New Redimensionar.Redimensionar
        arch.CambiarTamaño(Me, Me.Width, Me.Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

        Dim color1 As New Redimensionar.Colorear(bd.conexion, ut.disco_num, ut.proc)
        color1.ColorearFormulario(Me)

        ' When the lower-cased connection string contains either marker text, both date formats
        ' switch to the same alternative, so listarGastos writes the range limits in that format.
        If LCase(bd.conexion.ConnectionString).Contains(TextoModulo(34)) Or LCase(bd.conexion.ConnectionString).Contains(TextoModulo(43)) Then
            formatoFecha = TextoModulo(98)
            formatoFechaMotor = formatoFecha
        End If

        ' The version name picked here decides in Load which help buttons are shown; the first
        ' matching marker wins.
        If UCase(bd.conexion.ConnectionString).Contains(TextoModulo(115)) Then
            nombreVersion = TextoModulo(156)
        ElseIf UCase(bd.conexion.ConnectionString).Contains(TextoModulo(185)) Then
            nombreVersion = TextoModulo(232)
        End If

    End Sub

    Private Sub frmPrevision_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Without this reset, Instance would hand back a closed, disposed form.
        _instance = Nothing
    End Sub

    ''' <summary>
    ''' Order matters here. The date pickers and the provider list must be set before listarGastos
    ''' reads them, and seleccionaPosCentimos must run first so the total uses the stored decimal
    ''' count.
    ''' </summary>
    Private Sub frmPrevision_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtpDesde.Value = Date.Now
        dtpHasta.Value = Date.Now.AddMonths(ReadInt32(31616))
        inicializar_ComboBox()
        ' Selects an entry counted back from the end of the list by a table offset; the list
        ' already holds the extra row added in inicializar_ComboBox.
        cbProveedor.SelectedIndex = cbProveedor.Items.Count - ReadInt32(31620)
        seleccionaPosCentimos()
        listarGastos()

        ' The video button takes the help button's place; which of the two is visible depends on
        ' the version name matched below.
        cmdYoutube.Location = cmdAyuda.Location
        If nombreVersion = TextoModulo(156) Then
            cmdAyuda.Visible = ReadInt32(31632) <> 0
            cmdYoutube.Visible = ReadInt32(31636) <> 0
        End If
        If nombreVersion = TextoModulo(3534) Then
            cmdAyuda.Visible = ReadInt32(31648) <> 0
            cmdYoutube.Visible = ReadInt32(31652) <> 0
        End If

        ' The delete panel copies Panel3's size and colour and is placed at table offsets; after
        ' this, Button1, cmdCancelar and cmdEliminar drive its visibility.
        frEliminarGasto.Size = Panel3.Size
        frEliminarGasto.Top = ReadInt32(31656)
        frEliminarGasto.Left = ReadInt32(31660)
        frEliminarGasto.BackColor = Panel3.BackColor
        frEliminarGasto.Visible = ReadInt32(31664) <> 0

        ' Stacks Panel3 under Panel1 and Panel2 under Panel3, using their current heights plus
        ' table gaps.
        Panel3.Top = Panel1.Height + ReadInt32(31668)
        Panel2.Top = Panel1.Height + ReadInt32(31672) + Panel3.Height
    End Sub

    Private Sub inicializar_ComboBox()

        boolMostrarProveedor = ReadInt32(31676) <> 0

        Dim cmd As String = TextoModulo(34974)
        ' The store filter is appended only inside the client filter, so a store id is never used
        ' without a client id.
        If bd.idCliente > ReadInt32(31680) Then
            cmd &= TextoModulo(3445) & bd.idCliente
            If bd.tienda > ReadInt32(31684) Then
                cmd &= TextoModulo(3482) & bd.tienda
            End If
        End If
        Dim dt As DataTable = bd.ConsultaBD_DataTable(cmd)

        ' Adds one extra entry whose array fills the table's first two columns in order, so the
        ' query must return the value column first and the display column second.
        dt.Rows.Add({ReadInt32(31696), TextoModulo(33984)})

        cbProveedor.DataSource = dt
        cbProveedor.ValueMember = TextoModulo(3803)
        cbProveedor.DisplayMember = TextoModulo(3790)

        boolMostrarProveedor = ReadInt32(31704) <> 0
    End Sub

    Private Sub seleccionaPosCentimos()
        Dim cmd As String = TextoModulo(3376)
        If bd.idCliente > ReadInt32(31708) Then
            cmd &= TextoModulo(3445) & bd.idCliente
            If bd.tienda > ReadInt32(31712) Then
                cmd &= TextoModulo(3482) & bd.tienda
            End If
        End If
        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(cmd)
        If dr.Read Then
            ' A null column falls back to a table default; if the query returns no row, the field
            ' keeps its initial value.
            DecimalesCantidad = IIf(IsDBNull(dr(TextoModulo(3509))), ReadInt32(31716), dr(TextoModulo(3509)))
        End If

        dr.Close()

    End Sub

    Private Sub listarGastos()
        ' Clears the grid before refilling, so repeated calls (Aceptar, after an edit or a delete)
        ' do not duplicate rows.
        gridGastos.Rows.Clear()
        Dim total As Double = ReadDouble(31720)
        Dim SqlGasto As String = ""
        ' The range limits are formatted with formatoFechaMotor, which the constructor may have
        ' changed to match the connection.
        SqlGasto = String.Concat(TextoModulo(35053), Format(dtpDesde.Value, formatoFechaMotor), TextoModulo(35969), Format(dtpHasta.Value, formatoFechaMotor), TextoModulo(36016))
        ' The provider filter is added only when both the selected index and the selected value
        ' exceed table thresholds; And evaluates both sides, and SelectedValue is compared
        ' late-bound.
        If cbProveedor.SelectedIndex > ReadInt32(31752) And cbProveedor.SelectedValue > ReadInt32(31756) Then
            SqlGasto &= TextoModulo(19782) & cbProveedor.SelectedValue
        End If
        Dim AppClientesql As String = ""
        If bd.idCliente > ReadInt32(31764) Then
            ' Client and store ids each appear twice, so two separate parts of the query are
            ' restricted to the same client and store.
            AppClientesql &= TextoModulo(10859) & bd.idCliente & TextoModulo(20172) & bd.idCliente
            If bd.tienda > ReadInt32(31792) Then
                AppClientesql &= TextoModulo(10959) & bd.tienda & TextoModulo(20229) & bd.tienda
            End If
        End If
        SqlGasto += AppClientesql

        Dim dr As DataTableReader = bd.ConsultaBD_DataTableReader(SqlGasto)
        Dim intervalos As Integer
        Dim fechaInicio As Date
        Dim bucle As Integer
        Dim fechaBucle As Date
        Dim fechahasta1 As Date
        While dr.Read
            ' Step between occurrences; AddDays below uses it as a day count.
            intervalos = dr(TextoModulo(981))
            fechaInicio = CDate(dr(TextoModulo(6390)))
            ' Occurrence counter. The date of occurrence n is always the start plus n times the
            ' interval, so dates do not drift from repeated additions.
            bucle = ReadInt32(31820)
            fechaBucle = CDate(dr(TextoModulo(6390)))
            If fechaInicio < dtpDesde.Value Then
                ' Jumps ahead instead of walking from an old start date: the DateDiff result
                ' divided by the interval is rounded when stored in the Integer. Example: a
                ' difference of 19 with an interval of 7 gives 2.71, rounded to 3, so the walk
                ' resumes 21 days after the start. When the value rounds down instead, the first
                ' occurrence lies before dtpDesde, and the inner If skips it.
                bucle = DateDiff(CType(ReadInt32(31832), DateInterval), CDate(dr(TextoModulo(6390))), dtpDesde.Value, CType(ReadInt32(31836), FirstDayOfWeek), CType(ReadInt32(31840), FirstWeekOfYear)) / intervalos
                fechaBucle = fechaInicio.AddDays(bucle * intervalos)
            End If
            fechahasta1 = dtpHasta.Value
            ' The walk stops at whichever is earlier, the picker's end date or the record's own
            ' end date.
            If dr(TextoModulo(1084)) < fechahasta1 Then
                fechahasta1 = dr(TextoModulo(1084))
            End If

            ' This column chooses between expanding the record over its interval and showing it
            ' once at its start date.
            If dr(TextoModulo(36133)) <> ReadInt32(31848) Then
                While fechaBucle <= fechahasta1
                    ' Occurrences still before the range add no row, but they still advance the
                    ' counter below.
                    If fechaBucle < dtpDesde.Value Then

                    Else
                        gridGastos.Rows.Add()
                        ' Fills the row located from Rows.Count by a table offset; each occurrence
                        ' gets the record's columns plus its own computed date.
                        With gridGastos.Rows(gridGastos.Rows.Count - ReadInt32(31864))
                            'crear lista
                            .Cells(TextoModulo(1113)).Value = dr(TextoModulo(1113))
                            .Cells(TextoModulo(6337)).Value = TextoModulo(36152)
                            .Cells(TextoModulo(6401)).Value = dr(TextoModulo(6401))
                            .Cells(TextoModulo(17551)).Value = dr(TextoModulo(17551))
                            .Cells(TextoModulo(964)).Value = dr(TextoModulo(964))
                            .Cells(TextoModulo(1069)).Value = dr(TextoModulo(1069))
                            .Cells(TextoModulo(871)).Value = fechaBucle
                            .Cells(TextoModulo(6565)).Value = dr(TextoModulo(6565))
                            .Cells(TextoModulo(17576)).Value = dr(TextoModulo(17576))
                            .Cells(TextoModulo(17814)).Value = ReadInt32(31868) <> 0
                            .Cells(TextoModulo(8728)).Value = dr(TextoModulo(8728))
                            ' The total adds the same amount column once per row added, so a
                            ' recurring record counts once per occurrence in range.
                            total += dr(TextoModulo(1069))
                        End With
                    End If

                    bucle += ReadInt32(31872)
                    fechaBucle = fechaInicio.AddDays(bucle * intervalos)
                End While

            Else

                ' A one-off record gets a single row whatever the range. Its date cell takes the
                ' start date column, and its last cell reads a different source column than the
                ' recurring branch does.
                gridGastos.Rows.Add()
                With gridGastos.Rows(gridGastos.Rows.Count - ReadInt32(31884))
                    'crear lista
                    .Cells(TextoModulo(1113)).Value = dr(TextoModulo(1113))
                    .Cells(TextoModulo(6337)).Value = TextoModulo(36152)
                    .Cells(TextoModulo(6401)).Value = dr(TextoModulo(6401))
                    .Cells(TextoModulo(17551)).Value = dr(TextoModulo(17551))
                    .Cells(TextoModulo(964)).Value = dr(TextoModulo(964))
                    .Cells(TextoModulo(1069)).Value = dr(TextoModulo(1069))
                    .Cells(TextoModulo(871)).Value = dr(TextoModulo(6390))
                    .Cells(TextoModulo(6565)).Value = dr(TextoModulo(6565))
                    .Cells(TextoModulo(17576)).Value = dr(TextoModulo(17576))
                    .Cells(TextoModulo(17814)).Value = ReadInt32(31888) <> 0
                    .Cells(TextoModulo(8728)).Value = dr(TextoModulo(34870))
                    total += dr(TextoModulo(1069))
                End With
            End If
        End While


        ' Rows from both branches are mixed, so the grid is re-sorted by the date column, in a
        ' direction taken from the table.
        gridGastos.Sort(gridGastos.Columns(TextoModulo(871)), CType(ReadInt32(31892), System.ComponentModel.ListSortDirection))
        ' Formats the total with the decimal count loaded by seleccionaPosCentimos.
        txtTotal.Text = FormatNumber(total, DecimalesCantidad, CType(ReadInt32(31896), TriState), CType(ReadInt32(31900), TriState), CType(ReadInt32(31904), TriState))
    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        listarGastos()
    End Sub

    Private Sub cmdAyuda_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAyuda.Click
        ' The help file name is built from the startup path, a table prefix, the lower-cased form
        ' title with one piece of text removed, and a table suffix; the message uses the same name
        ' when the file is missing.
        If System.IO.File.Exists(Application.StartupPath + TextoModulo(3816) + LCase(Replace(lblTitulo.Text, TextoModulo(3833), "")) + TextoModulo(3836)) Then
            System.Diagnostics.Process.Start(Application.StartupPath + TextoModulo(3816) + LCase(Replace(lblTitulo.Text, TextoModulo(3833), "")) + TextoModulo(3836))
        Else
            Dim s As String = TextoModulo(3847) & LCase(Replace(lblTitulo.Text, TextoModulo(3833), "")) & TextoModulo(3882) & Application.StartupPath & TextoModulo(3923)
            MsgBox(s, CType(ReadInt32(31968), MsgBoxStyle), TextoModulo(3938))
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nothing happens without a selected row.
        If gridGastos.SelectedRows.Count = 0 Then Exit Sub
        Dim selRow As DataGridViewRow = gridGastos.SelectedRows(ReadInt32(31972))
        Dim celda As DataGridViewCell = selRow.Cells(TextoModulo(6426))
        Dim argumentos As Object() = {celda.Value}
        Dim copiarArgumentos As Boolean() = {True}
        ' Late-binds to a member of the VB Strings module named in the string table, passing the
        ' row's cell value by reference; copiarArgumentos lets any change the call makes flow back
        ' into the cell on the next line.
        Dim resultado As Object = Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateGet(Nothing, GetType(Strings), TextoModulo(36171), argumentos, Nothing, Nothing, copiarArgumentos)
        If copiarArgumentos(0) Then celda.Value = argumentos(0)
        ' Only the expected answer text fills the delete panel; any other answer shows a message.
        If resultado = TextoModulo(20040) Then
            txtNumero.Text = selRow.Cells(TextoModulo(1113)).Value
            ' The Tag keeps the record id that cmdEliminar_Click later reads, so the delete uses
            ' this value and not whatever is typed in the box.
            txtNumero.Tag = selRow.Cells(TextoModulo(1113)).Value
            txtConcepto.Text = selRow.Cells(TextoModulo(947)).Value
            txtImporte.Text = selRow.Cells(TextoModulo(1054)).Value
            ' A null provider cell shows the same text as the extra list entry.
            txtProveedor.Text = IIf(IsDBNull(selRow.Cells(TextoModulo(25810)).Value), TextoModulo(33984), selRow.Cells(TextoModulo(25810)).Value)
            frEliminarGasto.Visible = ReadInt32(32008) <> 0
        Else
            MsgBox(TextoModulo(36182), CType(ReadInt32(32012), MsgBoxStyle))
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Runs only when the number of selected rows equals the table value.
        If gridGastos.SelectedRows.Count = ReadInt32(32016) Then

            Dim idDocumento As Long = gridGastos.SelectedRows(ReadInt32(32020)).Cells(TextoModulo(1113)).Value
            Dim gastoBruto As Double = gridGastos.SelectedRows(ReadInt32(32024)).Cells(TextoModulo(1054)).Value
            Dim gastoImpuesto As Double
            Dim porcentajeImpuesto As Double = gridGastos.SelectedRows(ReadInt32(32028)).Cells(TextoModulo(8728)).Value
            ' The dialog is prefilled with the row's gross amount and rate; its text boxes are
            ' read back only when the dialog result matches the table value.
            Dim f As New frmModificarGastoFijo(gastoBruto, porcentajeImpuesto)
            If f.ShowDialog() = CType(ReadInt32(32032), DialogResult) Then
                gastoBruto = CDbl(f.txtImporte.Text)
                ' The tax amount is gross minus net: a gross of 121 and a net of 100 store 21.
                ' CDbl parses the boxes in the current culture.
                gastoImpuesto = gastoBruto - CDbl(f.txtNeto.Text)
                porcentajeImpuesto = CDbl(f.txtTipoImpuesto.Text)
                ' The amounts are written with a decimal point whatever the culture.
                Dim camposActualizar As String = TextoModulo(4090) & gastoBruto.ToString(Globalization.CultureInfo.InvariantCulture) & TextoModulo(4068)
                camposActualizar &= TextoModulo(36257) & porcentajeImpuesto.ToString(Globalization.CultureInfo.InvariantCulture) & TextoModulo(4068)
                camposActualizar &= TextoModulo(36286) & gastoImpuesto.ToString(Globalization.CultureInfo.InvariantCulture) & TextoModulo(4068)
                ' Updates only the record with the row's id, then relists through the Aceptar
                ' handler so the grid and the total reflect the change.
                bd.Update_BD_Local(TextoModulo(4389), camposActualizar, TextoModulo(29791) & idDocumento)
                cmdAceptar_Click(cmdAceptar, Nothing)
            End If
        End If
    End Sub

    Private Sub cmdYoutube_Click(sender As Object, e As EventArgs) Handles cmdYoutube.Click
        ' Opens the table text through Process.Start.
        System.Diagnostics.Process.Start(TextoModulo(36305))
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Sets the delete panel's visibility from the table flag without touching the data.
        frEliminarGasto.Visible = ReadInt32(32036) <> 0
    End Sub

    Private Sub cmdEliminar_Click(sender As Object, e As EventArgs) Handles cmdEliminar.Click
        ' Deletes the record whose id Button1 stored in txtNumero.Tag; the listing is rebuilt
        ' before the panel's visibility changes.
        bd.Delete_BD_Local(TextoModulo(4389), TextoModulo(21994) & txtNumero.Tag)
        listarGastos()
        frEliminarGasto.Visible = ReadInt32(32040) <> 0
    End Sub
End Class

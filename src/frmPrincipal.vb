' Works as a menu form that opens other forms (frmHistoricoGastos, frmAltaGastoFijo,
' frmAltaGastos, frmDevolucionGastos, frmPrevision) through their Instance properties, passing on
' the same connection and utilities objects. Most button handlers first run verificaPermisos,
' which looks up a restriction built from this form's name and the clicked button's name. Either
' constructor sets up the connection, the utilities and the shared AppHelpers state, then resizes
' and colours the form. Load uses that colouring, changes labels and panels by database name, then
' follows a route stored in the user's row by clicking the matching button, and finally clears
' that route. The frNuevo panel is swapped with Panel4, and Button15 serves as back or close.
Imports Utilidades
Imports PermisosEmpleado
Imports Redimensionar
Imports EmbeddedResources


Public Class frmPrincipal
    Private strNivel1 As String
    Private bd As ConexionBD.ConexionBD
    Private ut As Utilidades.Utilidades1
    Private nombreBD As String
    Private MiColorear As Colorear
    ''' <summary>
    ''' Holds the single open form for Instance; FormClosing sets it back to Nothing, so the next
    ''' Instance call builds a fresh form.
    ''' </summary>
    Private Shared m_Instance As frmPrincipal

    Public Sub New(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades1, _empleadoAcceso As PermisosEmpleado.PermisosEmpleado)

        ' bd must be assigned before obtenerNombreBD runs, because that method reads bd.conexion.
        bd = _bd
        ut = _ut
        AppHelpers.Terminal = ut.terminal
        AppHelpers.CurrentPermissions = _empleadoAcceso
        InitializeComponent()
        nombreBD = obtenerNombreBD()
        'Nos adaptamos a la resolución de pantalla
        Dim r As Redimensionar.Redimensionar = New Redimensionar.Redimensionar

        'Con esto ya valdrá para la mayoria de los formularios
        'y si hay que hacer ajustes manuales se hacen
        r.CambiarTamaño(Me, Width, Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height) ' Pasamos el formulario y sus dimensiones originales

        ' MiColorear is created here and not in Load because Load reads ObtenerColor_Barras from
        ' it as its first step.
        MiColorear = New Colorear(bd.conexion, ut.disco_num, ut.proc)
        MiColorear.ColorearFormulario(Me)
    End Sub

    Public Sub New()

        ' Unlike the other constructor, this one opens its own connection and builds the
        ' permissions and utilities objects itself, for when the form is started without a caller.
        bd = ConexionBD.ConexionBD.AbrirConexion() 'Abrimos conexión BBDD
        AppHelpers.CurrentPermissions = New PermisosEmpleado.PermisosEmpleado("333", "")
        ut = New Utilidades1(bd.conexion, "333", Configuration.ConfigurationManager.AppSettings("ClaveUsuario"), "", Application.StartupPath)
        AppHelpers.Terminal = ut.terminal

        InitializeComponent()
        nombreBD = obtenerNombreBD()
        'Nos adaptamos a la resolución de pantalla
        Dim r As Redimensionar.Redimensionar = New Redimensionar.Redimensionar

        'Con esto ya valdrá para la mayoria de los formularios
        'y si hay que hacer ajustes manuales se hacen
        r.CambiarTamaño(Me, Width, Height, Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height) ' Pasamos el formulario y sus dimensiones originales

        MiColorear = New Colorear(bd.conexion, ut.disco_num, ut.proc)
        MiColorear.ColorearFormulario(Me)
    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub Button5_Paint(sender As Object, e As PaintEventArgs)
        sender.ForeColor = Color.Transparent
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Button15 acts as back while the frNuevo options are showing and closes the form
        ' otherwise.
        If frNuevo.Visible Then
            frNuevo.Visible = False
            Panel4.Visible = True
        Else
            Me.Close()
        End If

    End Sub

    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        m_Instance = Nothing
    End Sub

    Private Sub cmdAltaGastos_Click(sender As Object, e As EventArgs) Handles cmdAltaGastos.Click
        frNuevo.Visible = True
        Panel4.Visible = False
    End Sub
    Private Sub cmdConsultarGastos_Click(sender As Object, e As EventArgs) Handles cmdConsultarGastos.Click

        ' Passing the sender's name means restrictions are stored per button, so Button1 and this
        ' button can be denied separately even though both open the same form.
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmHistoricoGastos = frmHistoricoGastos.Instance(bd, ut, False, False)
            frm.Show()
        End If
    End Sub

    Private Function verificaPermisos(ByVal btn As String) As Boolean
        ' Starts as allowed; access is refused only when permissions exist, their restriction list
        ' exists and that list contains the permission built for this button.
        Dim devuelve As Boolean = True

        If AppHelpers.CurrentPermissions Is Nothing = False Then
            If AppHelpers.CurrentPermissions.ListaRestricciones Is Nothing = False Then
                Dim permi As Permisos = New Permisos("2", Me.Name, btn)
                If AppHelpers.CurrentPermissions.ListaRestricciones.Contains(permi) Then
                    ' The refusal notice is modal, so the caller gets False only after the user
                    ' closes it.
                    Dim f As Avisos.frmPermisoDenegado = New Avisos.frmPermisoDenegado(True)
                    f.ShowDialog()
                    devuelve = False
                End If
            End If
        End If
        Return devuelve
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmHistoricoGastos = frmHistoricoGastos.Instance(bd, ut, False, False)
            frm.Show()
        End If

    End Sub

    Private Sub frmPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = MiColorear.ObtenerColor_Barras

        ' Contains matches any database name that includes FENDELIX, while the checks further down
        ' need an exact name; PanelGrati then takes Panel5's place.
        If nombreBD.Contains("FENDELIX") Then
            PanelGrati.Location = Panel5.Location
            Panel5.Visible = False
            PanelGrati.Visible = True
        End If
        ' Placing frNuevo at Panel4's position lets the two panels swap in the same spot.
        frNuevo.Location = Panel4.Location
        frNuevo.Visible = False
        ' Stacks the panels under Panel1 with a 10-pixel gap, for example Panel1.Height 80 and
        ' Panel3.Height 200 give Panel3.Top 90 and Panel2.Top 290.
        Panel3.Top = Panel1.Height + 10
        Panel2.Top = Panel1.Height + 10 + Panel3.Height


        ' nombreBD is upper case, so these exact matches work whatever the case in the connection;
        ' at most one branch applies.
        If nombreBD = "SYVEVIO" = True Then
            Label9.Text = "GASTO GUARDERIA"
            PictureBox4.Location = PictureBox2.Location
            PictureBox2.Visible = False
            PictureBox4.Visible = True
        ElseIf nombreBD = "EVSAREN" = True Then
            Label10.Text = "GESTION ALIMENTOS"
        ElseIf nombreBD = "ELLEDOR" = True Then
            Label9.Text = "FOTOCOPIAS"
        ElseIf nombreBD = "ELVITRA" = True Then
            Label10.Text = "PINCHO DEL TORTILLA"
        End If


        ' Obtenemos la cadena para ver los permisos que tiene el usuario de acuerdo al cliente
        strNivel1 = ObtenerRutaMenu()
        ' Si strNivel1 no tiene ningún valor no hacemos nada
        If strNivel1.Length > 0 Then
            ' Takes the second dot-separated segment, so a stored "menu.cmdGastoFijo" selects
            ' cmdGastoFijo; a route with no dot gives "" and falls to Case Else, but the route is
            ' still cleared.
            Dim solonivel As String = ObtenerNivel(strNivel1, 1)
            ' Cargamos el menú correspondiente
            Select Case solonivel
                Case "cmdCuadroGastos"
                    ' PerformClick runs the normal click handler, so the jump goes through the
                    ' same permission check as a manual click.
                    ' Its button lies in frNuevo, which must show first for PerformClick to act.
                    cmdAltaGastos.PerformClick()
                    cmdCuadroGastos.PerformClick()
                    Exit Select
                Case "cmdGastoVariable"
                    cmdAltaGastos.PerformClick()
                    cmdGastoVariable.PerformClick()
                    Exit Select
                Case "cmdGastoFijo"
                    cmdAltaGastos.PerformClick()
                    cmdGastoFijo.PerformClick()
                    Exit Select
                Case "cmdDevolverGastos"
                    cmdDevolverGastos.PerformClick()
                    Exit Select
                Case "5"
                    Button2.PerformClick()
                    Exit Select
                Case "6"
                    Button1.PerformClick()
                    Exit Select
                Case "cmdConsultarGastos"
                    cmdConsultarGastos.PerformClick()
                    Exit Select
                Case "cmdAltaGastos"
                    cmdAltaGastos.PerformClick()
                    Exit Select
                Case Else
                    Exit Select
            End Select
            ' Borramos el contenido de la variable tras usarla: la ruta de la fila que lee ObtenerRutaMenu
            bd.Update_BD_Local("usuarios", "niveles=NULL, ", CondicionUsuario())
        End If

    End Sub

    ''' <summary>
    ''' Returns "" for an empty string or when the split has no element at index quenivel; the index
    ''' counts from zero, so quenivel 1 is the second segment.
    ''' </summary>
    Private Function ObtenerNivel(nivel1 As String, quenivel As Integer) As String
        If nivel1.Length > 0 Then
            Dim splitnivel1() As String
            splitnivel1 = nivel1.Split(".")
            If splitnivel1.Length > quenivel Then
                Return splitnivel1(quenivel)
            Else
                Return ""
            End If
        Else
            Return ""
        End If
    End Function
    ' La fila de usuarios del empleado, y de su cliente y tienda cuando los hay
    Private Function CondicionUsuario() As String
        ' For code 12, idCliente 3 and tienda 0 this gives "codUsuario=12 and codCliente=3"; the
        ' store is added only when a client is set.
        Dim condicion As String = "codUsuario=" & AppHelpers.CurrentPermissions.codigo
        If bd.idCliente > 0 Then
            condicion = condicion & " and codCliente=" & bd.idCliente
            If bd.tienda > 0 Then condicion = condicion & " and CodTienda=" & bd.tienda
        End If
        Return condicion
    End Function

    Public Function ObtenerRutaMenu() As String
        Dim nivel1 = ""
        Dim cadBuscar As String
        ' The same condition is used for the UPDATE in Load, so the row that is read is the row
        ' whose route is cleared.
        cadBuscar = "SELECT niveles From usuarios where " & CondicionUsuario()
        Dim datosReader As DataTableReader
        datosReader = bd.ConsultaBD_DataTableReader(cadBuscar)
        ' Only the first matching row is used; no row or a NULL value leaves the result as "", and
        ' Load then does nothing.
        If datosReader.Read() Then
            If IsDBNull(datosReader("niveles")) = False Then
                nivel1 = datosReader("niveles")
            End If
        End If

        datosReader.Close()
        Return nivel1

    End Function

    Private Sub cmdGastoFijo_Click(sender As Object, e As EventArgs) Handles cmdGastoFijo.Click
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmAltaGastoFijo = frmAltaGastoFijo.Instance(bd, ut)
            frm.Show()
        End If

    End Sub


    Private Sub cmdGastoVariable_Click(sender As Object, e As EventArgs) Handles cmdGastoVariable.Click
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmAltaGastos = frmAltaGastos.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmPrevision = frmPrevision.Instance(bd, ut)
            frm.Show()
        End If

    End Sub

    Private Sub LogoGrati_Click(sender As Object, e As EventArgs) Handles LogoGrati.Click

    End Sub


    Private Sub cmdDevolverGastos_Click(sender As Object, e As EventArgs) Handles cmdDevolverGastos.Click
        If verificaPermisos(CStr(sender.Name)) Then
            Dim frm As frmDevolucionGastos = frmDevolucionGastos.Instance(bd, ut, False, False)
            frm.Show()
        End If
    End Sub

    Private Sub frNuevo_VisibleChanged(sender As Object, e As EventArgs) Handles frNuevo.VisibleChanged
        ' Lines Button15 up horizontally with the first button of whichever panel is showing and
        ' copies its width.
        If frNuevo.Visible Then
            Button15.Left = frNuevo.Left + cmdGastoVariable.Left
            Button15.Width = cmdGastoVariable.Width
        Else
            Button15.Left = Panel4.Left + cmdAltaGastos.Left
            Button15.Width = cmdAltaGastos.Width
        End If
    End Sub


    Private Sub cmdCuadroGastos_Click(sender As Object, e As EventArgs) Handles cmdCuadroGastos.Click
        ' No permission check is made here; the external program in the startup folder is launched
        ' only if it exists, and nothing happens otherwise.
        If System.IO.File.Exists(Application.StartupPath & "\Cuadro.exe") Then
            Process.Start(Application.StartupPath & "\Cuadro.exe")
        End If
    End Sub

    Public Shared ReadOnly Property Instance(ByVal _bd As ConexionBD.ConexionBD, ByVal _ut As Utilidades1, ByVal _empleadoAcceso As PermisosEmpleado.PermisosEmpleado) As frmPrincipal
        Get
            ' If the form already exists it is only brought forward, and the arguments passed in
            ' are ignored.
            If m_Instance Is Nothing Then
                m_Instance = New frmPrincipal(_bd, _ut, _empleadoAcceso)
            Else
                m_Instance.Activate()
            End If
            Return m_Instance
        End Get
    End Property

    Public Function obtenerNombreBD() As String
        Dim nombreBD As String = ""
        ' Takes the data source's file name up to its first dot, so "C:\Datos\SYVEVIO.mdb" gives
        ' "SYVEVIO". When the connection string names a catalog, the database name is used
        ' instead.
        nombreBD = Split(System.IO.Path.GetFileName(bd.conexion.DataSource), ".")(0)
        ' Lower-casing lets "Initial Catalog" match "initial" whatever its case in the connection
        ' string.
        If LCase(bd.conexion.ConnectionString).Contains("catalogo") Or LCase(bd.conexion.ConnectionString).Contains("initial") Then
            nombreBD = bd.conexion.Database
        End If
        ' Upper-casing lets Load compare against its upper-case names whatever the case of the
        ' file or catalog name.
        Return UCase(nombreBD)
    End Function
End Class

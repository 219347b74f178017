Imports PermisosEmpleado

''' <summary>Menú principal (frmPrincipal): arranque, navegación, apertura de opciones y permisos.</summary>
Public Class FrmPrincipalTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit disposes each test's instance after it runs, so CerrarVentanas here closes whatever
    ''' windows the test left open and the next test starts with none.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarVentanas()
    End Sub

    ''' <summary>
    ''' Builds and shows a menu on a new connection for employee "333" with a single restriction on
    ''' the named frmPrincipal button; the tests pass "ninguno" when every option should stay
    ''' usable.
    ''' </summary>
    Private Function MenuConRestriccion(boton As String) As frmPrincipal
        Dim bd = NuevaConexion()
        Dim empleado As New PermisosEmpleado.PermisosEmpleado("333", "")
        empleado.ListaRestricciones.Add(New Permisos("2", "frmPrincipal", boton))
        Dim menu = frmPrincipal.Instance(bd, NuevasUtilidades(bd), empleado)
        menu.Show()
        Return menu
    End Function

    <Fact>
    Public Sub ArrancaConElMenuSobreUnaBaseNueva()
        ' Only the side effect of NuevaConexion is needed, because the menu is built with no
        ' arguments and must start on the main panel with the new-expense panel hidden.
        NuevaConexion()
        Dim menu As New frmPrincipal()
        menu.Show()
        Assert.True(menu.Panel4.Visible)
        Assert.False(menu.frNuevo.Visible)
    End Sub

    'La base de un cliente con nombre propio cambia el rótulo de su opción
    <Fact>
    Public Sub LaBaseElleDorLlamaFotocopiasASuOpcion()
        ' A new folder with a unique name means the database file does not exist yet; GASTOS_BD
        ' points the menu at it, and the file name alone changes the option label checked below.
        Dim carpeta = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Environment.SetEnvironmentVariable("GASTOS_BD", IO.Path.Combine(carpeta, "ElleDor.db"))
        Dim menu As New frmPrincipal()
        menu.Show()
        Assert.Equal("FOTOCOPIAS", menu.Label9.Text)
    End Sub

    <Fact>
    Public Sub AltaGastosMuestraSuPanelYVolverRegresaAlMenuYLuegoCierra()
        NuevaConexion()
        Dim menu As New frmPrincipal()
        menu.Show()
        menu.cmdAltaGastos.PerformClick()
        Assert.True(menu.frNuevo.Visible)
        Assert.False(menu.Panel4.Visible)
        ' Button15 goes back to the menu while the new-expense panel is shown, but on the menu
        ' itself it closes the form, hence two clicks and the IsDisposed checks.
        menu.Button15.PerformClick()
        Assert.True(menu.Panel4.Visible)
        Assert.False(menu.IsDisposed)
        menu.Button15.PerformClick()
        Assert.True(menu.IsDisposed)
    End Sub

    <Fact>
    Public Sub CadaBotonAbreSuVentana()
        Dim menu = MenuConRestriccion("ninguno")
        menu.cmdConsultarGastos.PerformClick()
        Assert.Single(Abiertas(Of frmHistoricoGastos)())
        menu.cmdDevolverGastos.PerformClick()
        Assert.Single(Abiertas(Of frmDevolucionGastos)())
        ' The fixed- and variable-expense buttons are reached through the new-expense panel, so it
        ' is opened first, as in the test below.
        menu.cmdAltaGastos.PerformClick()
        menu.cmdGastoFijo.PerformClick()
        Assert.Single(Abiertas(Of frmAltaGastoFijo)())
        menu.cmdGastoVariable.PerformClick()
        'Con el concepto que trae una base nueva
        Assert.Equal("General", Abiertas(Of frmAltaGastos)().Single().cbConceptos.Text)
        'Sin Cuadro.exe junto al programa no abre nada
        Dim antes = Application.OpenForms.Count
        menu.cmdCuadroGastos.PerformClick()
        Assert.Equal(antes, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub LasVentanasDeAltaCabenEnLaPantallaCadaVezQueSeAbren()
        Dim menu = MenuConRestriccion("ninguno")
        menu.cmdAltaGastos.PerformClick()
        For vez = 1 To 2
            For Each boton In {menu.cmdGastoFijo, menu.cmdGastoVariable}
                boton.PerformClick()
                ' The window just opened is the last entry of OpenForms; closing it each time lets
                ' the second round check the position again on a fresh opening.
                Dim ventana = Application.OpenForms.Cast(Of Form)().Last()
                Assert.True(Screen.PrimaryScreen.WorkingArea.Contains(ventana.Bounds), ventana.Text & " " & ventana.Bounds.ToString())
                ventana.Close()
            Next
        Next
    End Sub

    'El diseñador de frmPrevision crea sus fuentes con un tamaño oculto (EmbeddedDataReader.ReadSingle(29936)), que el sustituto deja a 0
    <Fact(Skip:="valor oculto en blanco: tamaño de fuente de frmPrevision")>
    Public Sub PrevisionAbreSuVentana()
        Dim menu = MenuConRestriccion("ninguno")
        menu.Button2.PerformClick()
        Assert.Single(Abiertas(Of frmPrevision)())
    End Sub

    <Fact>
    Public Sub UnBotonRestringidoMuestraPermisoDenegadoYNoAbreNada()
        Dim menu = MenuConRestriccion("cmdDevolverGastos")
        ' CerrarDialogo runs the click and closes the permission-denied dialog it raises, so a
        ' non-null result proves the dialog appeared.
        Dim aviso = CerrarDialogo(Of Avisos.frmPermisoDenegado)(Sub() menu.cmdDevolverGastos.PerformClick())
        Assert.NotNull(aviso)
        Assert.Empty(Abiertas(Of frmDevolucionGastos)())
        ' Button1 is not restricted and still opens the history window, so only the named button
        ' is blocked.
        menu.Button1.PerformClick()
        Assert.Single(Abiertas(Of frmHistoricoGastos)())
    End Sub

    <Fact>
    Public Sub LaRutaGuardadaDelUsuarioAbreSuOpcionAlCargar()
        Dim bd = NuevaConexion()
        ' Two users hold a saved route to the fixed-expense option; one of them makes the menu
        ' jump there while loading.
        bd.Insert_BD_Local("usuarios", "codUsuario=333,niveles=Gastos.cmdGastoFijo,", "")
        bd.Insert_BD_Local("usuarios", "codUsuario=444,niveles=Gastos.cmdGastoFijo,", "")
        Dim menu As New frmPrincipal()
        menu.Show()
        Assert.Single(Abiertas(Of frmAltaGastoFijo)())
        'La ruta usada se borra: el siguiente arranque no salta, y la de otro usuario queda
        CerrarVentanas()
        Dim otro As New frmPrincipal()
        otro.Show()
        Assert.Empty(Abiertas(Of frmAltaGastoFijo)())
        ' A single row keeping niveles shows the route that was used was cleared and the other
        ' user's route was kept.
        Assert.Equal(1, bd.ConsultaBD_DataTable("SELECT 1 FROM usuarios WHERE niveles IS NOT NULL").Rows.Count)
    End Sub
End Class

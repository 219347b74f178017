' Stand-in for the outside library ConexionBD: the program's connection to its local
' database, here a SQLite file opened through Mono.Data.Sqlite.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ConexionBD

    Public Class ConexionBD

        Public conexion As DbConnection
        ' 0 means no client or shop filter.
        Public idCliente As Long
        Public tienda As Long

        ' Base query of the expense history grid. Callers append WHERE and ORDER BY.
        Public ReadOnly Property ConsultaGasMasGastos As String
            Get
                ' Columns named as frmHistoricoGastos reads them; the changes saved from its panel
                ' (tblgastos) and the payments (grgastoscargos) are joined to each expense. Pagado is
                ' the amount paid, gastoPagado the expense's paid flag.
                Return "SELECT t1.id AS numGasto, t1.id AS Numero, COALESCE(g.fecha, t1.fecha) AS fecha, " &
                    "p.nombre_proveedor AS nomProveedor, COALESCE(NULLIF(NULLIF(g.idproveedor, ''), 0), t1.codProveedor, 0) AS codProveedor, " &
                    "COALESCE(g.concepto, t1.concepto, '') AS Concepto, " &
                    "CASE WHEN t1.pagado OR (pg.pagado > 0 AND pg.pagado >= COALESCE(g.importe, t1.importe, 0)) THEN 'PAGADO' ELSE 'PENDIENTE' END AS estado, " &
                    "(SELECT f.nombre FROM grgastoscargos c JOIN formasPago f ON f.idFPago = c.idFormaPago WHERE c.idgasto = t1.id ORDER BY c.idpago DESC LIMIT 1) AS nomFPago, COALESCE(g.fechapago, t1.fechaVto) AS FechaEstimadaPago, " &
                    "CASE WHEN t1.esfijo THEN 'FIJO' ELSE 'VARIABLE' END AS Tipo, COALESCE(t1.Neto, 0.0) AS Neto, " &
                    "COALESCE(t1.Impuesto1, 0.0) + COALESCE(t1.Impuesto2, 0.0) AS Impuesto, COALESCE(t1.Impuesto2, 0.0) AS RecargoEquiv, " &
                    "COALESCE(g.importe, t1.importe, 0.0) AS importe, pg.pagado AS Pagado, g.factura AS nomArchivo, " &
                    "t1.codEmpleado AS Empleado, 0 AS esBanco, COALESCE(t1.cliente, '') AS Cliente, " &
                    "COALESCE(t1.idLitGasto, 0) AS IdLitGasto, p.nombre_proveedor AS Proveedor, COALESCE(t1.tipoGasto, '') AS TipoGasto, " &
                    "'' AS PagadoStr, COALESCE(t1.fechaVto, g.fechapago, g.fecha, t1.fecha) AS vencimiento, COALESCE(t1.fechaVto, '') AS Vencimientos, " &
                    "COALESCE(t1.baseImponible, 0.0) AS baseNeto, COALESCE(t1.Impuesto1, 0.0) AS Base1, " &
                    "COALESCE(g.importe, t1.importe, 0.0) AS ImporteGasto, COALESCE(t1.baseImponible, 0.0) AS gastoSinIva, " &
                    "COALESCE(g.importe, t1.importe, 0.0) AS gastoImporteConIva, COALESCE(g.importe, t1.importe, 0.0) AS Total, " &
                    "COALESCE(t1.pagado, 0) AS gastoPagado, COALESCE(g.concepto, t1.concepto, '') AS gastoConcepto, " &
                    "p.nombre_proveedor AS lblProveedor, t1.cliente AS Pedido, t1.id AS LineaGasto, COALESCE(t1.codTipoImpuesto, 0) AS TipoImpuesto, " &
                    "COALESCE((SELECT f.nombre FROM grgastoscargos c JOIN formasPago f ON f.idFPago = c.idFormaPago WHERE c.idgasto = t1.id ORDER BY c.idpago DESC LIMIT 1), '') AS gastoFormaPago, t1.codTipoImpuesto AS gastoTipoImpuesto, COALESCE(t1.origen, '') AS origen " &
                    "FROM gastosVar t1 LEFT JOIN tblgastos g ON g.idgasto = t1.id " &
                    "LEFT JOIN proveedores p ON p.cod_proveedor = COALESCE(NULLIF(NULLIF(g.idproveedor, ''), 0), t1.codProveedor) " &
                    "LEFT JOIN (SELECT idgasto, SUM(importe) AS pagado FROM grgastoscargos GROUP BY idgasto) pg ON pg.idgasto = t1.id"
            End Get
        End Property

        ' Opens the file named by GASTOS_BD (default Gastos.db beside the program). A new file
        ' gets the schema script BD_Local.sql shipped beside the program, when there is one.
        Public Shared Function AbrirConexion() As ConexionBD
            Dim carpeta As String = AppDomain.CurrentDomain.BaseDirectory
            Dim ruta As String = Environment.GetEnvironmentVariable("GASTOS_BD")
            If String.IsNullOrEmpty(ruta) Then ruta = Path.Combine(carpeta, "Gastos.db")
            Dim esNueva As Boolean = Not File.Exists(ruta)

            Dim bd As New ConexionBD()
            bd.conexion = New SqliteConnection("Data Source=" & ruta & ";Version=3;")
            bd.conexion.Open()

            Dim esquema As String = Path.Combine(carpeta, "BD_Local.sql")
            If esNueva AndAlso File.Exists(esquema) Then bd.Ejecutar(File.ReadAllText(esquema), Nothing)
            Return bd
        End Function

        Public Function ConsultaBD_DataTable(sql As String) As DataTable
            Dim texto As String = CambiarTop(sql)
            Dim tabla As New DataTable()
            Try
                Using orden As DbCommand = conexion.CreateCommand()
                    orden.CommandText = texto
                    Using adaptador As New SqliteDataAdapter(CType(orden, SqliteCommand))
                        adaptador.Fill(tabla)
                    End Using
                End Using
            Catch ex As Exception
                Fallo(ex, texto)
                Return New DataTable()
            End Try
            ' Callers change values and add rows, so nothing in the table may be locked.
            For Each columna As DataColumn In tabla.Columns
                columna.ReadOnly = False
                columna.AllowDBNull = True
            Next
            Return tabla
        End Function

        Public Function ConsultaBD_DataTableReader(sql As String) As DataTableReader
            Return ConsultaBD_DataTable(sql).CreateDataReader()
        End Function

        ' campos holds "name=value," pairs (or "name,value," pairs in one caller). The third
        ' argument is always "" and is not used.
        Public Function Insert_BD_Local(tabla As String, campos As String, x As String) As Integer
            Dim nombres As New List(Of String)
            Dim valores As New List(Of String)
            If campos.Split(","c)(0).Contains("=") Then
                PartirPorIgual(campos, nombres, valores)
            Else
                PartirPorComas(tabla, campos, nombres, valores)
            End If

            Dim marcas As New List(Of String)
            For i As Integer = 0 To nombres.Count - 1
                marcas.Add("@p" & i)
            Next
            Dim sql As String = "INSERT INTO " & tabla & " (" & String.Join(",", nombres) & ") VALUES (" & String.Join(",", marcas) & ")"
            Return Ejecutar(sql, valores)
        End Function

        ' asignaciones is an SQL assignment list ending in ", "; condicion has no WHERE keyword.
        Public Function Update_BD_Local(tabla As String, asignaciones As String, condicion As String) As Integer
            Dim lista As String = asignaciones.TrimEnd()
            If lista.EndsWith(",") Then lista = lista.Substring(0, lista.Length - 1)
            Return Ejecutar("UPDATE " & tabla & " SET " & lista & ConWhere(condicion), Nothing)
        End Function

        Public Function Delete_BD_Local(tabla As String, condicion As String) As Integer
            Return Ejecutar("DELETE FROM " & tabla & ConWhere(condicion), Nothing)
        End Function

        Private Shared Function ConWhere(condicion As String) As String
            If condicion.Trim() = "" Then Return ""
            Return " WHERE " & condicion
        End Function

        ' Runs one statement (or a script) with values bound as @p0, @p1...
        Private Function Ejecutar(sql As String, valores As List(Of String)) As Integer
            Try
                Using orden As DbCommand = conexion.CreateCommand()
                    orden.CommandText = sql
                    If valores IsNot Nothing Then
                        For i As Integer = 0 To valores.Count - 1
                            Dim parametro As DbParameter = orden.CreateParameter()
                            parametro.ParameterName = "@p" & i
                            parametro.Value = valores(i)
                            orden.Parameters.Add(parametro)
                        Next
                    End If
                    Return orden.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Fallo(ex, sql)
                Return 0
            End Try
        End Function

        ' No caller catches database errors: a failed statement is reported on standard error.
        Private Shared Sub Fallo(ex As Exception, sql As String)
            Console.Error.WriteLine("ConexionBD: " & ex.Message)
            Console.Error.WriteLine("  SQL: " & sql)
        End Sub

        ' SQLite has no TOP: "SELECT TOP n ..." becomes "SELECT ... LIMIT n".
        Private Shared Function CambiarTop(sql As String) As String
            Dim m As Match = Regex.Match(sql, "^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
            If Not m.Success Then Return sql
            Dim resto As String = sql.Substring(m.Length).TrimEnd().TrimEnd(";"c)
            Return m.Groups(1).Value & resto & " LIMIT " & m.Groups(2).Value
        End Function

        ' "name=value," pairs: a value may hold commas and "=", so a new pair starts only where
        ' ",name=" follows. A value in single quotes keeps everything up to its closing quote.
        Private Shared Sub PartirPorIgual(campos As String, nombres As List(Of String), valores As List(Of String))
            Dim texto As String = campos
            If texto.EndsWith(",") Then texto = texto.Substring(0, texto.Length - 1)
            Dim trozos As New List(Of String)(Regex.Split(texto, ",(?=[A-Za-z_][A-Za-z0-9_]*=)"))

            Dim i As Integer = 0
            While i < trozos.Count
                Dim trozo As String = trozos(i)
                Dim valor As String = trozo.Substring(trozo.IndexOf("="c) + 1)
                ' A quoted value cut at a comma inside its quotes joins the next piece.
                While valor.StartsWith("'") AndAlso Not (valor.Length > 1 AndAlso valor.EndsWith("'")) AndAlso i + 1 < trozos.Count
                    trozo &= "," & trozos(i + 1)
                    trozos.RemoveAt(i + 1)
                    valor = trozo.Substring(trozo.IndexOf("="c) + 1)
                End While
                nombres.Add(trozo.Substring(0, trozo.IndexOf("="c)).Trim())
                valores.Add(SinComillas(valor))
                i += 1
            End While
        End Sub

        ' "name,value," pairs (src/frmDevolucionGastos.Devolucion.vb): the name is always followed by one
        ' value piece; further pieces belong to that value until one is a column of the table.
        Private Sub PartirPorComas(tabla As String, campos As String, nombres As List(Of String), valores As List(Of String))
            Dim columnas As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each fila As DataRow In ConsultaBD_DataTable("PRAGMA table_info(" & tabla & ")").Rows
                columnas.Add(CStr(fila("name")))
            Next

            Dim trozos As New List(Of String)(campos.Split(","c))
            If trozos(trozos.Count - 1) = "" Then trozos.RemoveAt(trozos.Count - 1)
            Dim i As Integer = 0
            While i < trozos.Count
                Dim valor As String = If(i + 1 < trozos.Count, trozos(i + 1), "")
                Dim j As Integer = i + 2
                While j < trozos.Count AndAlso Not columnas.Contains(trozos(j).Trim())
                    valor &= "," & trozos(j)
                    j += 1
                End While
                nombres.Add(trozos(i).Trim())
                valores.Add(SinComillas(valor))
                i = j
            End While
        End Sub

        ' 'O''Brien' becomes O'Brien; an unquoted value is kept as given.
        Private Shared Function SinComillas(valor As String) As String
            If valor.Length >= 2 AndAlso valor.StartsWith("'") AndAlso valor.EndsWith("'") Then
                Return valor.Substring(1, valor.Length - 2).Replace("''", "'")
            End If
            Return valor
        End Function

    End Class

End Namespace

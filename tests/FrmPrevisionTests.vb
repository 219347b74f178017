''' <summary>
''' Previsión (frmPrevision) y su diálogo frmModificarGastoFijo. La ventana de previsión no llega a
''' abrirse mientras sus valores ocultos estén en blanco (su diseñador crea fuentes de tamaño 0),
''' así que solo se prueba lo que corre: el diálogo de modificar, tal como lo usa Button2.
''' </summary>
Public Class FrmPrevisionTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarVentanas()
    End Sub

    'Muestra el diálogo modal como lo hace frmPrevision.Button2 y pulsa el botón en cuanto aparece;
    'si el botón no lo cierra, lo cierra la prueba al cabo de un segundo
    Private Function Responder(f As frmModificarGastoFijo, boton As Button) As DialogResult
        Dim reloj As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim vueltas As Integer = 0
        AddHandler reloj.Tick, Sub()
                                   If Not f.Visible Then Exit Sub
                                   vueltas += 1
                                   If vueltas = 1 Then boton.PerformClick()
                                   If vueltas = 20 Then reloj.Stop() : f.Close()
                               End Sub
        reloj.Start()
        Dim r As DialogResult = f.ShowDialog()
        reloj.Dispose()
        Return r
    End Function

    <Fact>
    Public Sub ModificarAbreConImporteYTipoYAlAceptarDevuelveImporteNetoYCuota()
        Dim f As New frmModificarGastoFijo(121, 21)
        Assert.Equal(121.0, CDbl(f.txtImporte.Text))
        Assert.Equal(21.0, CDbl(f.txtTipoImpuesto.Text))
        Assert.Equal(100.0, CDbl(f.txtNeto.Text))
        f.txtImporte.Text = "242"
        Assert.Equal(DialogResult.OK, Responder(f, f.cmdAceptar))
        'Lo que Button2 guarda: importe, tipo y cuota = bruto - neto
        Assert.Equal(242.0, CDbl(f.txtImporte.Text))
        Assert.Equal(21.0, CDbl(f.txtTipoImpuesto.Text))
        Assert.Equal(42.0, CDbl(f.txtImporte.Text) - CDbl(f.txtNeto.Text), 2)
    End Sub

    <Fact>
    Public Sub ElNetoSigueAlTipoRedondeaLaCuotaYSinTipoQuedaACero()
        Dim f As New frmModificarGastoFijo(100, 21)
        'La cuota se redondea a 2 decimales y neto + cuota vuelve a dar el bruto
        Assert.Equal(17.36, CDbl(f.lblValorImpuesto.Text))
        Assert.Equal(82.64, CDbl(f.txtNeto.Text))
        f.txtTipoImpuesto.Text = "0"
        Assert.Equal(100.0, CDbl(f.txtNeto.Text))
        Assert.Equal(0.0, CDbl(f.lblValorImpuesto.Text))
        f.txtTipoImpuesto.Text = ""
        Assert.Equal(0.0, CDbl(f.txtNeto.Text))
        Assert.Equal(0.0, CDbl(f.lblValorImpuesto.Text))
    End Sub
End Class

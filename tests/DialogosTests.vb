' The dialogs as a calling program runs them, on the example data that stubs/db.sh loads.
Public Class DialogosTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this one-row query runs ahead of every test,
    ''' and a failing connection throws from Fill before any dialog is shown.
    ''' </summary>
    Public Sub New()
        ' Where the database is down, the dialogs show a message box: fail here instead.
        Dim ds As New DataSet()
        Call New OracleClient.OracleDataAdapter("SELECT 1", New OracleClient.OracleConnection(OBJCdatos.cadenaconexion())).Fill(ds)
    End Sub

    ' Shows the dialog modally and, once it is on screen, does what the user does; that must close it.
    ' A dialog, or a message box, still open after 20 seconds is closed, and the test fails.
    Private Shared Sub Mostrar(ByVal dialogo As Form, ByVal usuario As Action)
        ' fallo and cerrado are shared by the timer, the Shown callback and the code after
        ' ShowDialog. A Windows Forms timer ticks on the message loop that ShowDialog runs, so all
        ' of them run on this thread.
        Dim fallo As Exception = Nothing
        Dim cerrado As Boolean = False
        Dim reloj As New Timer With {.Interval = 20000}
        AddHandler reloj.Tick, Sub()
                                   reloj.Stop()
                                   fallo = New TimeoutException("Sigue abierto: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(v) v.Text)))
                                   ' ToList takes a copy because closing a form removes it from
                                   ' OpenForms during the loop, and Reverse closes the form opened
                                   ' last first.
                                   For Each ventana As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
                                       ventana.Close()
                                   Next
                               End Sub
        ' FormClosing comes before the form is closed, so the check below accepts either this flag
        ' or a disposed dialog.
        AddHandler dialogo.FormClosing, Sub() cerrado = True
        ' The user acts once the dialog's message loop runs.
        AddHandler dialogo.Shown, Sub() dialogo.BeginInvoke(New MethodInvoker(
            Sub()
                Try
                    usuario()
                    ' The user action itself must close the dialog. Otherwise this throws, the
                    ' catch records the failure and closes the dialog, so that ShowDialog returns.
                    If Not (cerrado OrElse dialogo.IsDisposed) Then Throw New InvalidOperationException("El dialogo sigue abierto")
                Catch ex As Exception
                    fallo = ex
                    dialogo.Close()
                End Try
            End Sub))
        reloj.Start()
        ' ShowDialog blocks here, running the dialog's message loop, until the user action, the
        ' catch or the timer closes it.
        dialogo.ShowDialog()
        ' Disposing stops the timer, so it cannot tick during a later test.
        reloj.Dispose()
        ' The first failure is kept as the inner exception, so the test report shows it.
        If fallo IsNot Nothing Then Throw New Exception("En el dialogo", fallo)
    End Sub

    ''' <summary>
    ''' Reads column 0 of each data row, from handle 0 upward, until GetDataRow gives Nothing past
    ''' the last row, so the codes come in the grid's present order. With three rows, handles 0, 1
    ''' and 2 are read and handle 3 stops the loop.
    ''' </summary>
    Private Shared Function Listadas(ByVal vista As DevExpress.XtraGrid.Views.Grid.GridView) As String()
        Dim codigos As New List(Of String)
        Do While vista.GetDataRow(codigos.Count) IsNot Nothing
            codigos.Add(vista.GetDataRow(codigos.Count)(0).ToString())
        Loop
        Return codigos.ToArray()
    End Function

    ''' <summary>
    ''' Looks through the items of every tool strip on the form, which is where the stub's bars put
    ''' their buttons. Single throws where no item, or more than one item, has that caption, and the
    ''' test then fails.
    ''' </summary>
    Private Shared Sub Pulsar(ByVal dialogo As Form, ByVal boton As String)
        dialogo.Controls.OfType(Of ToolStrip)().SelectMany(Function(b) b.Items.Cast(Of ToolStripItem)()).
            Single(Function(i) i.Text = boton).PerformClick()
    End Sub

    <Fact>
    Public Sub Busqueda_ListaSuConsulta_YSeleccionarDevuelveLaFilaEnfocada()
        Dim f As New frmBusqueda With {.Tablas = "inventario", .Columnas = "inv_codigo, completo, inv_precio",
                                       .Condicion = "inv_precio > 10", .Ordena = "inv_precio DESC"}
        Mostrar(f, Sub()
                       Assert.Equal({"A003", "A002", "A001"}, Listadas(f.GridView1))
                       ' Sorted by price descending, handle 1 is the second listed row, A002, so
                       ' its code and name lead the values that Seleccionar returns.
                       f.GridView1.FocusedRowHandle = 1
                       Pulsar(f, "Seleccionar")
                   End Sub)
        Assert.False(f.Cancelo)
        Assert.Equal({"A002", "Pantalon de vestir"}, f.ObtenerValorRetorno().Cast(Of String)().Take(2))
        Assert.Equal(3, f.ObtenerValorRetorno().Count)
    End Sub

    <Fact>
    Public Sub Busqueda_DobleClicDevuelveLaFilaEnfocada()
        Dim f As New frmBusqueda With {.Tablas = "inventario", .Columnas = "inv_codigo", .Ordena = "inv_codigo"}
        Mostrar(f, Sub()
                       f.GridView1.FocusedRowHandle = 3
                       ' Calls the protected Control.OnDoubleClick of the GridControl through
                       ' reflection, as a double click on the inner grid does through the handler
                       ' the stub adds.
                       GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                           Invoke(f.grdConsulta, {EventArgs.Empty})
                   End Sub)
        Assert.False(f.Cancelo)
        ' In inv_codigo order, handle 3 is the fourth row, A004.
        Assert.Equal("A004", f.ObtenerValorRetorno()(0))
    End Sub

    <Fact>
    Public Sub Busqueda_Salir_DejaCanceloEnTrue()
        Dim f As New frmBusqueda With {.Tablas = "inventario", .Columnas = "inv_codigo"}
        Mostrar(f, Sub() Pulsar(f, "Salir"))
        Assert.True(f.Cancelo)
    End Sub

    <Fact>
    Public Sub Busqueda_AgregarColumna_DaLasColumnasListadasYDevueltas()
        Dim f As New frmBusqueda With {.Tablas = "inventario", .Condicion = "inv_codigo = 'A003'"}
        f.AgregarColumna("inv_codigo", "codigo", 80, True, True)
        f.AgregarColumna("mar_nombre", "marca", 100, False, True)
        Mostrar(f, Sub() Pulsar(f, "Seleccionar"))
        ' The assertion expects the second argument of each AgregarColumna call as the FieldName,
        ' and the returned values in the order the columns were added.
        Assert.Equal({"codigo", "marca"}, f.GridView1.Columns.Select(Function(c) c.FieldName))
        Assert.Equal({"A003", "Andes"}, f.ObtenerValorRetorno().Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SinFilas_ElegirDaUnaListaVacia()
        ' The condition 1 = 0 returns no rows, so no row has the focus, and choosing must give an
        ' empty list rather than throw.
        Dim b As New frmBusqueda With {.Tablas = "inventario", .Columnas = "inv_codigo", .Condicion = "1 = 0"}
        Mostrar(b, Sub() Pulsar(b, "Seleccionar"))
        Assert.Empty(b.ObtenerValorRetorno())
        Dim a As New frmBuscarArticulo With {.Tablas = "inventario", .Columnas = "*", .Condicion = "1 = 0"}
        Mostrar(a, Sub() a.btnAceptar.PerformClick())
        Assert.Empty(a.ObtenerValorRetorno())
    End Sub

    <Fact>
    Public Sub BuscarArticulo_AgregarColumna()
        Dim f As New frmBuscarArticulo With {.Tablas = "inventario", .Condicion = "inv_codigo = 'A004'"}
        f.AgregarColumna("inv_codigo", "inv_codigo", 80, True, True)
        For Each campo As String In {"completo", "uni_nombre", "inv_precio", "inv_disponible", "mar_nombre", "mod_nombre", "otr_nombre", "col_nombre", "tal_nombre"}
            f.AgregarColumna(campo, campo, 80, False, True)
        Next
        Mostrar(f, Sub() f.btnAceptar.PerformClick())
        Assert.Equal("A004", f.ObtenerValorRetorno()(0))
    End Sub

    <Fact>
    Public Sub BuscarArticulo_Cancelar_DejaCanceloEnTrue()
        Dim f As New frmBuscarArticulo With {.Tablas = "inventario", .Columnas = "*"}
        Mostrar(f, Sub() f.btnSalir.PerformClick())
        Assert.True(f.Cancelo)
    End Sub

    <Fact>
    Public Sub BuscarArticulo_ListaLosArticulos_YAceptarDevuelveElEnfocado()
        Dim f As New frmBuscarArticulo With {.Tablas = "inventario", .Columnas = "*", .Ordena = "inv_codigo"}
        Mostrar(f, Sub()
                       Assert.Equal({"A001", "A002", "A003", "A004", "A005"}, Listadas(f.GridView1))
                       f.GridView1.FocusedRowHandle = 2
                       f.btnAceptar.PerformClick()
                   End Sub)
        Assert.False(f.Cancelo)
        Dim valores As ArrayList = f.ObtenerValorRetorno()
        Assert.Equal({"A003", "Zapato de cuero", "PAR"}, valores.Cast(Of String)().Take(3))
        ' The values come back as strings, so the price and the stock are parsed before comparing.
        Assert.Equal(65.9, Double.Parse(valores(3)))
        Assert.Equal(3.0, Double.Parse(valores(4)))
    End Sub
End Class

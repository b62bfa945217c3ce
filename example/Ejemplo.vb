' A calling program: Ejemplo busqueda|articulo TABLAS COLUMNAS [CONDICION] [ORDENA]
' shows frmBusqueda or frmBuscarArticulo on that query, then prints Cancelo and the chosen row's values.
Imports System.Windows.Forms

Module Ejemplo
    Function Main(ByVal args As String()) As Integer
        If args.Length < 3 OrElse (args(0) <> "busqueda" AndAlso args(0) <> "articulo") Then
            Console.Error.WriteLine("Ejemplo busqueda|articulo TABLAS COLUMNAS [CONDICION] [ORDENA]")
            Return 2
        End If
        Dim dialogo As Object
        If args(0) = "articulo" Then dialogo = New clsFind.frmBuscarArticulo() Else dialogo = New clsFind.frmBusqueda()
        dialogo.Tablas = args(1)
        dialogo.Columnas = args(2)
        If args.Length > 3 Then dialogo.Condicion = args(3)
        If args.Length > 4 Then dialogo.Ordena = args(4)
        DirectCast(dialogo, Form).ShowDialog()
        Console.WriteLine("Cancelo: " & dialogo.Cancelo)
        If Not dialogo.Cancelo Then
            For Each valor As String In dialogo.ObtenerValorRetorno()
                Console.WriteLine(valor)
            Next
        End If
        Return 0
    End Function
End Module

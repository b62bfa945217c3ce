Imports System.Windows.Forms
Imports System.Data.OracleClient
''' <summary>
''' Runs a SELECT built from the caller's table, column, condition and order strings when the form
''' loads. It copies the rows into a fixed-shape table that is bound to grdConsulta. Cancelo then
''' tells the caller whether the user confirmed a row.
''' </summary>
Public Class frmBuscarArticulo
    Dim cnn As OracleConnection
    Public m_TituloFormulario As String
    Public m_Tablas As String = ""
    Public m_Columnas As String = ""
    Public m_Condicion As String = ""
    Public m_Ordena As String = ""
    Public m_Ancho As String = ""
    Private m_strColumnas As String = ""
    ''' <summary>
    ''' Index i holds the width and the return flag of the i-th column added through AgregarColumna,
    ''' with index 0 for the first column.
    ''' </summary>
    Private m_AnchoColumnas() As Integer
    Private m_RetornoColumnas() As Boolean
    Private m_strDatoRetorno() As String
    Private m_Cancelo As Boolean
    Dim Tempo As DataTable
    Dim TempFila As DataRow

    Property Tablas() As String
        Get
            Return m_Tablas
        End Get
        Set(ByVal Value As String)
            m_Tablas = Value
        End Set
    End Property
    Property Ordena() As String
        Get
            Return m_Ordena
        End Get
        Set(ByVal Value As String)
            m_Ordena = Value
        End Set
    End Property
    Property Columnas() As String
        Get
            Return m_Columnas
        End Get
        Set(ByVal Value As String)
            m_Columnas = Value
        End Set
    End Property
    Property Ancho() As String
        Get
            Return m_Ancho
        End Get
        Set(ByVal Value As String)
            m_Ancho = Value
        End Set
    End Property
    Property Condicion() As String
        Get
            Return m_Condicion
        End Get
        Set(ByVal Value As String)
            m_Condicion = Value
        End Set
    End Property
    Property Cancelo() As Boolean
        Get
            Return m_Cancelo
        End Get
        Set(ByVal Value As Boolean)
            m_Cancelo = Value
        End Set
    End Property
    Private Sub frmBuscarArticulo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Close()
    End Sub

    Private Sub frmBuscarArticulo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cancelo is reset to True on every load, so leaving by any path other than the grid
        ' double-click or the accept button reports a cancellation.
        m_Cancelo = True
        ConsultaDatos()
    End Sub
    ''' <summary>
    ''' The first call must pass PrimeraColumna = True. That call replaces m_Columnas and resets the
    ''' static counter, and each later call appends ", name AS title" and grows both arrays by one
    ''' slot. Example: ("A","X",50,True,…) then ("B","Y",80,False,…) gives "A AS X, B AS Y", with
    ''' widths 50 and 80 at indexes 0 and 1.
    ''' </summary>
    Public Sub AgregarColumna(ByVal NombreColumna As String, ByVal TituloColumna As String, ByVal AnchoColumna As Integer, ByVal PrimeraColumna As Boolean, ByVal Retorno As Boolean)
        Static i As Integer
        If PrimeraColumna = True Then
            i = 0
            m_Columnas = NombreColumna & " AS " & TituloColumna
            ' An upper bound of 1 means two slots, so after a first call alone the arrays hold one
            ' default entry at index 1 until the next call fills it.
            ReDim Preserve m_AnchoColumnas(1)
            ReDim Preserve m_RetornoColumnas(1)
            m_AnchoColumnas(0) = AnchoColumna
            m_RetornoColumnas(0) = Retorno
        Else
            i = i + 1
            ReDim Preserve m_AnchoColumnas(i)
            ReDim Preserve m_RetornoColumnas(i)
            m_Columnas = m_Columnas & ", " & NombreColumna & " AS " & TituloColumna
            m_AnchoColumnas(i) = AnchoColumna
            m_RetornoColumnas(i) = Retorno
        End If

    End Sub
    Private Sub ConsultaDatos()
        Dim strWhere As String = ""
        Dim strOrder As String = ""
        Try
            ' An empty condition or order leaves out its clause. Both strings are concatenated
            ' verbatim, so they must already be valid SQL fragments.
            If m_Condicion <> "" Then
                strWhere = " WHERE " & m_Condicion
            Else
                strWhere = ""
            End If
            If m_Ordena <> "" Then
                strOrder = " ORDER BY " & m_Ordena
            Else
                strOrder = ""
            End If
            cnn = New OracleConnection(VariableClsFind.OBJCdatos.cadenaconexion())
            ' Fill opens the closed connection itself and closes it again once the rows are
            ' loaded.
            Dim da As New OracleDataAdapter("SELECT " & m_Columnas & " FROM " & m_Tablas & strWhere & strOrder, cnn)
            Dim dtsMyDataSet As New DataSet
            da.Fill(dtsMyDataSet)

            ' The result set must expose every column named below, which means the AS titles given
            ' to AgregarColumna must match them. A missing name throws inside the loop, the catch
            ' shows its message, and any rows copied before the failure remain in the grid.
            CrearTemporal()
            For i As Integer = 0 To dtsMyDataSet.Tables(0).Rows.Count - 1
                TempFila = Tempo.NewRow
                TempFila("INV_CODIGO") = dtsMyDataSet.Tables(0).Rows(i)("INV_CODIGO").ToString
                TempFila("COMPLETO") = dtsMyDataSet.Tables(0).Rows(i)("COMPLETO").ToString
                TempFila("UNI_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("UNI_NOMBRE").ToString
                ' Price and availability are copied without ToString because the target columns
                ' are typed Double.
                TempFila("INV_PRECIO") = dtsMyDataSet.Tables(0).Rows(i)("INV_PRECIO")
                TempFila("INV_DISPONIBLE") = dtsMyDataSet.Tables(0).Rows(i)("INV_DISPONIBLE")
                TempFila("MAR_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("MAR_NOMBRE").ToString
                TempFila("MOD_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("MOD_NOMBRE").ToString
                TempFila("OTR_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("OTR_NOMBRE").ToString
                TempFila("COL_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("COL_NOMBRE").ToString
                TempFila("TAL_NOMBRE") = dtsMyDataSet.Tables(0).Rows(i)("TAL_NOMBRE").ToString
                ' Every row starts unselected.
                TempFila("SELECCION") = False
                Tempo.Rows.Add(TempFila)
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one string per grid column from the focused row, taken by position, so index i is
    ''' column i of the underlying DataRow. The list is empty when no row is focused. It is meant to
    ''' be read after the form closes with Cancelo False.
    ''' </summary>
    Public Function ObtenerValorRetorno() As ArrayList
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        Dim valores As New ArrayList
        If dr Is Nothing Then Return valores

        For i As Integer = 0 To GridView1.Columns.Count - 1
            valores.Add(dr(i).ToString)
        Next

        Return valores
    End Function
    ''' <summary>
    ''' Each call discards the previous table and binds a new, empty one to grdConsulta. The rows
    ''' that ConsultaDatos adds afterwards then appear through that binding.
    ''' </summary>
    Private Sub CrearTemporal()
        Dim Columns As DataColumnCollection
        Tempo = New DataTable

        Columns = Tempo.Columns
        Columns.Add("INV_CODIGO", GetType(String))
        Columns.Add("COMPLETO", GetType(String))
        Columns.Add("UNI_NOMBRE", GetType(String))
        Columns.Add("INV_PRECIO", GetType(Double))
        Columns.Add("INV_DISPONIBLE", GetType(Double))
        Columns.Add("MAR_NOMBRE", GetType(String))
        Columns.Add("MOD_NOMBRE", GetType(String))
        Columns.Add("OTR_NOMBRE", GetType(String))
        Columns.Add("COL_NOMBRE", GetType(String))
        Columns.Add("TAL_NOMBRE", GetType(String))

        Columns.Add("SELECCION", System.Type.GetType("System.Boolean"))
        Columns = Nothing
        grdConsulta.DataSource = Tempo
    End Sub

    Private Sub btnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalir.Click
        ' Disposes the form without changing m_Cancelo, so the caller still sees the True value
        ' set in Load.
        Dispose()
    End Sub

    Private Sub grdConsulta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdConsulta.DoubleClick
        ' Both this handler and the accept button clear Cancelo before closing, which marks the
        ' focused row as the user's choice.
        m_Cancelo = False
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        m_Cancelo = False
        Me.Close()
    End Sub
End Class

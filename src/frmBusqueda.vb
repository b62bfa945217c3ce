Option Explicit On

Imports System
Imports System.Data
Imports Cdatos.CDatos
Imports System.Data.OracleClient
Imports System.Collections

Public Class frmBusqueda

    ''' <summary>
    ''' A new connection is created on every ConsultaDatos call; the data adapter opens and closes
    ''' it during Fill.
    ''' </summary>
    Dim cnn As OracleConnection
    Public m_TituloFormulario As String
    Public m_Tablas As String = ""
    ''' <summary>
    ''' SELECT list, text placed after "SELECT"; AgregarColumna overwrites it, so set it either
    ''' directly or through those calls.
    ''' </summary>
    Public m_Columnas As String = ""
    Public m_Condicion As String = ""
    Public m_Ordena As String = ""
    Public m_Ancho As String = ""

    Private m_strColumnas As String = ""
    ''' <summary>
    ''' Indexed by column position in the order AgregarColumna was called.
    ''' </summary>
    Private m_AnchoColumnas() As Integer
    Private m_RetornoColumnas() As Boolean
    Private m_strDatoRetorno() As String
    ''' <summary>
    ''' Stays True unless the user confirms a row; the caller reads Cancelo after the form closes.
    ''' </summary>
    Private m_Cancelo As Boolean

    Public Property Tablas() As String
        Get
            Return m_Tablas
        End Get
        Set(ByVal Value As String)
            m_Tablas = Value
        End Set
    End Property
    Public Property Ordena() As String
        Get
            Return m_Ordena
        End Get
        Set(ByVal Value As String)
            m_Ordena = Value
        End Set
    End Property
    Public Property Columnas() As String
        Get
            Return m_Columnas
        End Get
        Set(ByVal Value As String)
            m_Columnas = Value
        End Set
    End Property
    Public Property Ancho() As String
        Get
            Return m_Ancho
        End Get
        Set(ByVal Value As String)
            m_Ancho = Value
        End Set
    End Property
    Public Property Condicion() As String
        Get
            Return m_Condicion
        End Get
        Set(ByVal Value As String)
            m_Condicion = Value
        End Set
    End Property
    Public Property Cancelo() As Boolean
        Get
            Return m_Cancelo
        End Get
        Set(ByVal Value As Boolean)
            m_Cancelo = Value
        End Set
    End Property
    Private Sub frmBusqueda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before querying so that closing with Salir or the window box reports a cancellation.
        m_Cancelo = True
        ' The query runs on load, so Tablas, Columnas, Condicion and Ordena must be set before the
        ' form is shown.
        ConsultaDatos()
    End Sub

    ''' <summary>
    ''' Call first with PrimeraColumna True to restart the list, e.g. ("COD","Codigo",80,True,True)
    ''' then ("NOM","Nombre",200,False,False) gives "COD AS Codigo, NOM AS Nombre" and widths
    ''' (80,200).
    ''' </summary>
    Public Sub AgregarColumna(ByVal NombreColumna As String, _
                                ByVal TituloColumna As String, _
                                ByVal AnchoColumna As Integer, _
                                ByVal PrimeraColumna As Boolean, _
                                ByVal Retorno As Boolean)

        ' Static, so the position survives between calls on this form instance; only
        ' PrimeraColumna resets it.
        Static n As Integer

        If PrimeraColumna Then
            n = 0
            m_Columnas = NombreColumna & " AS " & TituloColumna
            ' Resizing to upper bound 1 drops any entries left from an earlier, longer list.
            ReDim Preserve m_AnchoColumnas(1)
            ReDim Preserve m_RetornoColumnas(1)
            m_AnchoColumnas(0) = AnchoColumna
            m_RetornoColumnas(0) = Retorno
        Else
            n += 1

            ReDim Preserve m_AnchoColumnas(n)
            ReDim Preserve m_RetornoColumnas(n)

            m_Columnas = m_Columnas _
                & ", " & NombreColumna _
                & " AS " & TituloColumna

            m_AnchoColumnas(n) = AnchoColumna
            m_RetornoColumnas(n) = Retorno
        End If


    End Sub

    Private Sub ConsultaDatos()

        Dim strWhere As String = ""
        Dim strOrder As String = ""

        Try


            ' Condicion and Ordena are inserted verbatim, e.g. Condicion "ESTADO='A'" and Ordena
            ' "NOM" yield "... FROM T WHERE ESTADO='A' ORDER BY NOM".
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


            cnn = New OracleConnection(OBJCdatos.cadenaconexion())


            Dim da As New OracleDataAdapter("SELECT " & m_Columnas & " FROM " & m_Tablas & strWhere & strOrder, cnn)
            Dim ds As New DataSet()
            da.Fill(ds)

            ' Only the first result table is bound to the grid.
            grdConsulta.DataSource = ds.Tables(0)

            Exit Sub

        Catch ex As Exception
            ' On failure the message is shown, the grid stays unbound and Cancelo remains True.
            MsgBox(ex.Message)
            Exit Sub


        End Try

    End Sub

    ''' <summary>
    ''' Returns the focused row's values as strings, or an empty list when no row is focused.
    ''' </summary>
    Public Function ObtenerValorRetorno() As ArrayList
        Dim dr As DataRow = GridView1.GetDataRow(GridView1.FocusedRowHandle)
        Dim n As Integer

        Dim valores As New ArrayList    ' Declare a new ArrayList.
        If dr Is Nothing Then Return valores

        ' Reads dr by position 0 to the view's column count minus one, so values follow the
        ' DataRow's column order.
        For n = 0 To GridView1.Columns.Count - 1
            valores.Add(dr.Item(n).ToString())   ' Add a string.
        Next n

        Return valores
    End Function

    Private Sub btnSalir_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSalir.ItemClick

        Me.Close()

    End Sub

    Private Sub grdConsulta_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdConsulta.DoubleClick
        ' Marks a confirmed choice before closing, so the caller can then call
        ' ObtenerValorRetorno.
        m_Cancelo = False
        Me.Close()
    End Sub

    Private Sub btnSeleccionar_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSeleccionar.ItemClick
        ' Same confirmation as a double-click on the grid.
        m_Cancelo = False
        Me.Close()
    End Sub

End Class

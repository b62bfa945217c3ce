Option Explicit On

Module VariableClsFind
    ''' <summary>
    ''' Shared instance whose cadenaconexion() supplies the connection string frmBusqueda uses.
    ''' </summary>
    Public OBJCdatos As New Cdatos.CDatos()
End Module

' Stand-in for Cdatos, the maker's data library, which cannot be had here.
' CDatos gives the connection string from the running program's configuration:
' the connection string named "Cdatos" in its App.config.
Imports System.Configuration

Public Class CDatos
    Public Function cadenaconexion() As String
        Return ConfigurationManager.ConnectionStrings("Cdatos").ConnectionString
    End Function
End Class

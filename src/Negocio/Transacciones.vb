Imports MySqlConnector

''' <summary>
''' Runs SQL against the plaza's MariaDB database described by the server row that frmLogin builds
''' from Conexion.XML (columns Server, database, user, password, port and SslMode).
''' </summary>
Public Class Transacciones
    Private ReadOnly _cadenaConexion As String

    Public Sub New(fila() As DataRow, cadena As String, activo As Boolean)
        Dim servidor As DataRow = fila(0)
        Dim constructor As New MySqlConnectionStringBuilder With {
            .Server = servidor("Server").ToString.Trim,
            .Database = servidor("database").ToString.Trim,
            .UserID = servidor("user").ToString.Trim,
            .Password = servidor("password").ToString.Trim,
            .Port = CUInt(servidor("port"))
        }
        constructor("SslMode") = servidor("SslMode").ToString.Trim
        _cadenaConexion = constructor.ConnectionString
    End Sub

    Public Function ObtenerFuenteDeDatos(sql As String) As DataSet
        Dim datos As New DataSet
        Try
            Using conexion As New MySqlConnection(_cadenaConexion)
                Using adaptador As New MySqlDataAdapter(sql, conexion)
                    adaptador.Fill(datos)
                End Using
            End Using
        Catch ex As Exception
        End Try
        Return datos
    End Function

    Public Function ObtenerFuenteDeDatosMYSQL(sql As String) As DataSet
        Return ObtenerFuenteDeDatos(sql)
    End Function

    ' True only when the first table has at least one row.
    Public Function EsFuenteDatosValido(datSet As DataSet) As Boolean
        Return datSet IsNot Nothing AndAlso datSet.Tables.Count > 0 AndAlso datSet.Tables(0).Rows.Count > 0
    End Function

    Public Function Actualizar(sql As String) As Exception
        Return Ejecutar(sql, Sub(comando) comando.ExecuteNonQuery())
    End Function

    ' texto gets the first cell as text, or "" when there is no row or the cell is NULL.
    Public Function MaximoFecha(sql As String, ByRef texto As String) As Exception
        Dim valor As Object = Nothing
        Dim ex As Exception = Ejecutar(sql, Sub(comando) valor = comando.ExecuteScalar())
        texto = If(valor Is Nothing OrElse IsDBNull(valor), "", valor.ToString)
        Return ex
    End Function

    ' valor gets the first cell as a number, or 0 when there is no row or the cell is NULL.
    Public Function Suma(sql As String, ByRef valor As Decimal) As Exception
        Dim celda As Object = Nothing
        Dim ex As Exception = Ejecutar(sql, Sub(comando) celda = comando.ExecuteScalar())
        valor = If(celda Is Nothing OrElse IsDBNull(celda), 0D, Convert.ToDecimal(celda))
        Return ex
    End Function

    Private Function Ejecutar(sql As String, accion As Action(Of MySqlCommand)) As Exception
        Try
            Using conexion As New MySqlConnection(_cadenaConexion)
                conexion.Open()
                Using comando As New MySqlCommand(sql, conexion)
                    accion(comando)
                End Using
            End Using
            Return Nothing
        Catch ex As Exception
            Return ex
        End Try
    End Function
End Class

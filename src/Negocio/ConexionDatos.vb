''' <summary>
''' Connection to the same plaza database, read from the Conexion.XML that sits beside the program,
''' whose single row names its columns Server, database, user, password, port and SslMode.
''' </summary>
Public Class ConexionDatos
    Inherits Transacciones

    Public Sub New(activo As Boolean, servidorID As Integer)
        MyBase.New(LeerServidor(), "", activo)
    End Sub

    Private Shared Function LeerServidor() As DataRow()
        Dim datos As New DataSet
        datos.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Conexion.XML"), XmlReadMode.Auto)
        Return datos.Tables(0).Select()
    End Function
End Class

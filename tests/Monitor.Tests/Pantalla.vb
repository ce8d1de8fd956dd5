Imports System.Threading
Imports MySqlConnector

''' <summary>
''' Test helpers: the forms run on one thread with its own message loop, as in the program, and
''' rows are written to the plaza database of Conexion.XML.
''' </summary>
Public Module Pantalla
    Private _control As Control

    Public Sub EnPantalla(accion As Action)
        SyncLock GetType(Pantalla)
            If _control Is Nothing Then
                Dim listo As New ManualResetEvent(False)
                Dim hilo As New Thread(Sub()
                                           _control = New Control()
                                           _control.CreateControl()
                                           listo.Set()
                                           Application.Run()
                                       End Sub) With {.IsBackground = True}
                hilo.SetApartmentState(ApartmentState.STA)
                hilo.Start()
                listo.WaitOne()
            End If
        End SyncLock
        _control.Invoke(accion)
    End Sub

    Public Function Abierto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    Public Function Consultar(sql As String, ParamArray valores() As Object) As DataTable
        Dim datos As New DataSet
        datos.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Conexion.XML"))
        Dim s As DataRow = datos.Tables(0).Rows(0)
        Dim tabla As New DataTable
        Using conexion As New MySqlConnection($"Server={s("Server")};Database={s("database")};User ID={s("user")};Password={s("password")};Port={s("port")};SslMode={s("SslMode")}")
            Using comando As New MySqlCommand(sql, conexion)
                For i As Integer = 0 To valores.Length - 1
                    comando.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                conexion.Open()
                tabla.Load(comando.ExecuteReader())
            End Using
        End Using
        Return tabla
    End Function
End Module

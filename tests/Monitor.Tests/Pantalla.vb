Imports System.Reflection
Imports System.Threading
Imports MySqlConnector

''' <summary>
''' Test helpers: the forms run on one thread with its own message loop, as in the program, and
''' rows are written to the plaza database of Conexion.XML.
''' </summary>
Public Module Pantalla
    Public Const Plaza As Integer = 901
    Public Const Jefe As Integer = 9001
    Private _control As Control
    Private Const Miembro As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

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

    ''' <summary>Starts what opens a modal dialog and returns at once, as a user's click would.</summary>
    Public Sub Empezar(accion As Action)
        EnPantalla(Sub() _control.BeginInvoke(accion))
    End Sub

    Public Function Leer(Of T)(valor As Func(Of T)) As T
        Dim resultado As T
        EnPantalla(Sub() resultado = valor())
        Return resultado
    End Function

    ''' <summary>Asks for a value until it is the expected one, for up to ten seconds; returns the last.</summary>
    Public Function Esperar(Of T)(valor As Func(Of T), esperado As T) As T
        Dim limite As Date = Now.AddSeconds(10)
        Dim actual As T = valor()
        Do Until Equals(actual, esperado) OrElse Now > limite
            Thread.Sleep(100)
            actual = valor()
        Loop
        Return actual
    End Function

    ''' <summary>The newest visible form of type T, once it is open.</summary>
    Public Function Dialogo(Of T As Form)() As T
        Dim abierto As Func(Of T) = Function() Leer(Function() Application.OpenForms.OfType(Of T)().LastOrDefault(Function(f) f.Visible))
        Esperar(Function() abierto() IsNot Nothing, True)
        Return abierto()
    End Function

    ''' <summary>Closes whatever a test left open, but the main screen.</summary>
    Public Sub CerrarDialogos()
        For intento As Integer = 1 To 20
            Dim abiertos = Leer(Function() Application.OpenForms.Cast(Of Form).Where(Function(f) Not TypeOf f Is frmRemoto AndAlso f.Visible).ToList())
            If abiertos.Count = 0 Then Return
            EnPantalla(Sub() abiertos.Last().Close())
            Thread.Sleep(200)
        Next
    End Sub

    ''' <summary>A click on a grid's cell: the cell becomes current and the grid raises CellClick.</summary>
    Public Sub Pulsar(grid As DataGridView, fila As Integer, columna As String)
        grid.CurrentCell = grid.Rows(fila).Cells(columna)
        GetType(DataGridView).GetMethod("OnCellClick", Miembro).Invoke(grid, {New DataGridViewCellEventArgs(grid.Columns(columna).Index, fila)})
    End Sub

    Public Function FilaDe(grid As DataGridView, columna As String, valor As Object) As Integer
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(columna).Value) = CStr(valor)).Index
    End Function

    Public Function Campo(objeto As Object, nombre As String) As Object
        Return objeto.GetType().GetField(nombre, Miembro).GetValue(objeto)
    End Function

    Public Sub Poner(objeto As Object, nombre As String, valor As Object)
        Dim f As FieldInfo = objeto.GetType().GetField(nombre, Miembro)
        f.SetValue(objeto, Convert.ChangeType(valor, f.FieldType))
    End Sub

    Public Function Llamar(objeto As Object, nombre As String, ParamArray argumentos() As Object) As Object
        Return objeto.GetType().GetMethod(nombre, Miembro).Invoke(objeto, argumentos)
    End Function

    ''' <summary>A timer's ticks, raised as the timer raises them.</summary>
    Public Sub Tic(reloj As System.Windows.Forms.Timer, Optional veces As Integer = 1)
        For i As Integer = 1 To veces
            Llamar(reloj, "OnTick", EventArgs.Empty)
        Next
    End Sub

    ''' <summary>
    ''' The main screen, opened once by a shift chief's login through frmLogin (only one copy may
    ''' listen on UDP 20145), with the automatic round of panels stopped as the chief does before
    ''' acting, so that it doesn't refill a grid under a test.
    ''' </summary>
    Public Function AbrirRemoto() As frmRemoto
        Dim abierto As frmRemoto = Leer(Function() Application.OpenForms.OfType(Of frmRemoto)().FirstOrDefault())
        If abierto Is Nothing Then
            Consultar("DELETE FROM Casetas WHERE CasetaID=@p0; DELETE FROM Usuario WHERE UsuarioID=@p1; DELETE FROM sc_log WHERE UserName=@p1;
                       DELETE FROM Antena WHERE PreFijo IN ('#ZQ','#ZR');
                       INSERT INTO Casetas (CasetaID, Caseta, Estatus, TopeRetiro, ToleranciaCorte) VALUES (@p0, 'Plaza Prueba', 1, 2500, 30);
                       INSERT INTO Usuario (UsuarioID, Password, UsuarioTipoID, Nombre, ApellidoPaterno, ApellidoMaterno, CasetaID) VALUES (@p1, '4321', 3, 'Rosa', 'Diaz', 'Mora', @p0);
                       INSERT INTO Antena (PreFijo, PosFijo, Activo) VALUES ('#ZQ', 'X', 1), ('#ZR', 'Y', 0);", Plaza, Jefe)
            EnPantalla(Sub()
                           Dim login As New frmLogin
                           login.Show()
                           login.cboPlaza.SelectedValue = Plaza
                           login.txtUsr.Text = Jefe.ToString
                           login.txtPws.Text = "4321"
                           login.btnEntrar.PerformClick()
                       End Sub)
            abierto = Leer(Function() Application.OpenForms.OfType(Of frmRemoto)().FirstOrDefault())
        End If
        EnPantalla(Sub()
                       If Not CBool(Campo(abierto, "_detener")) Then Llamar(abierto.PictureSincronizar, "OnClick", EventArgs.Empty)
                   End Sub)
        Return abierto
    End Function

    ''' <summary>A lane of the test plaza (IP 127.0.0.1 unless told) and a shift on it; returns its Consecutivo.</summary>
    Public Function Turno(carril As Integer, cajero As Integer, Optional abierto As Boolean = True, Optional ip As String = "127.0.0.1",
                          Optional fecha As Date = Nothing, Optional folio As String = "", Optional cierre As Date = #2000-01-01#) As Long
        If fecha = Nothing Then fecha = Today
        Return CLng(Consultar("INSERT IGNORE INTO Carril (CasetaID, CarrilID, Cuerpo, IP) VALUES (@p0, @p1, 'A', @p2);
                               INSERT INTO DetalleTurno (CasetaID, CarrilID, Cuerpo, TurnoID, UsuarioID, FechaOperacion, HoraInicio, FechaFin, HoraFin, FechaCierre, FolioCierre)
                               VALUES (@p0, @p1, 'A', 1, @p3, @p4, '06:00:00', @p5, @p6, @p7, @p8); SELECT LAST_INSERT_ID();",
                              Plaza, carril, If(ip, CObj(DBNull.Value)), cajero, fecha, If(abierto, #2000-01-01#, fecha), If(abierto, "00:00:00", "14:00:00"), cierre, folio).Rows(0)(0))
    End Function

    ''' <summary>Removes the rows that earlier runs left on these lanes of the test plaza.</summary>
    Public Sub Limpiar(ParamArray carriles() As Integer)
        Dim lista As String = String.Join(",", carriles)
        Consultar($"DELETE FROM Carril WHERE CasetaID=@p0 AND CarrilID IN ({lista}); DELETE FROM DetalleTurno WHERE CasetaID=@p0 AND CarrilID IN ({lista});
                    DELETE FROM Operacion WHERE CasetaID=@p0 AND CarrilID IN ({lista}); DELETE FROM Aforo WHERE CasetaID=@p0 AND CarrilID IN ({lista});
                    DELETE FROM solicitud WHERE CarrilID IN ({lista});", Plaza)
    End Sub

    ''' <summary>Cash sales (payment NOR) at 07:00 of the test shift of Turno on the lane.</summary>
    Public Sub Ventas(carril As Integer, importe As Decimal)
        Consultar("INSERT INTO Aforo (CasetaID, CarrilID, Cuerpo, TurnoID, FechaOperacion, HoraEvento, PagoID, Importe_CR) VALUES (@p0, @p1, 'A', 1, CURDATE(), '07:00:00', 'NOR', @p2);", Plaza, carril, importe)
    End Sub

    ''' <summary>A float (FONDO) or a withdrawal (RETIRO) of the test shift of Turno on the lane.</summary>
    Public Sub Operacion(carril As Integer, tipo As String, importe As Decimal)
        Consultar("INSERT INTO Operacion (CasetaID, CarrilID, Cuerpo, TurnoID, FechaOperacion, HoraInicio, TipoOperacion, Importe) VALUES (@p0, @p1, 'A', 1, CURDATE(), '06:00:00', @p2, @p3);", Plaza, carril, tipo, importe)
    End Sub

    Public Sub Cajero(usuario As Integer)
        Consultar("DELETE FROM Usuario WHERE UsuarioID=@p0;
                   INSERT INTO Usuario (UsuarioID, Password, UsuarioTipoID, Nombre, ApellidoPaterno, CasetaID) VALUES (@p0, '77', 4, 'Luis', 'Perez', @p1);",
                  usuario, Plaza)
    End Sub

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

''' <summary>A test on the shared main screen; what a failing test left open is closed after it.</summary>
Public MustInherit Class Prueba
    Implements IDisposable
    Protected ReadOnly remoto As frmRemoto = AbrirRemoto()

    ''' <summary>What lblFilasCarril shows once it shows the expected text (a lane's message, a notice), or after ten seconds.</summary>
    Protected Function Mensaje(esperado As String) As String
        Return Esperar(Function() Leer(Function() remoto.lblFilasCarril.Text), esperado)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        CerrarDialogos()
    End Sub
End Class

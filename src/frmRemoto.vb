' Holds designer-generated plumbing and shared state for a Windows Forms form class whose other
' parts live in further partial declarations. Disposal releases the designer component container
' before handing off to the base form. The fields cover grid columns, a SQL connection, data
' tables and rows, a messaging helper, flags, time limits and counters, none of which are assigned
' here. Two user32 functions and two message constants are declared for native window messaging.
Imports System.Net.Mail
Imports DLLMsj
Imports DLLMsj.EnviaMsj
Imports Negocio
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmRemoto
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures the base form's Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True); the Nothing
            ' check covers a form where the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses attach to these grid columns.
    ''' </summary>
    Friend WithEvents carrilHoraFin As DataGridViewTextBoxColumn
    Friend WithEvents dgvModoCarril As DataGridViewTextBoxColumn
    Friend WithEvents dgvCarrilEstatus As DataGridViewTextBoxColumn
    Friend WithEvents btnAccion As DataGridViewButtonColumn
    Friend WithEvents FechaCierre As DataGridViewTextBoxColumn
    Friend WithEvents dgvCuerpo As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaID As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaCarrilID As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaCuerpo As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaTurnoID As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaUsuarioID As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaFecha As DataGridViewTextBoxColumn
    Friend WithEvents IncidenciaTipoID As DataGridViewTextBoxColumn
    Friend WithEvents Incidencia_Incidecnia As DataGridViewTextBoxColumn

    Private _ex As Exception
    Private _transacciones As Transacciones
    Private _fila As DataRow()
    Private _cadena As String
    Private _conexionTLP As SqlConnection
    Private _tablaDT As DataTable
    Private _msjTwilio As EnviaMsj
    Private _enviaEmail As Byte
    Private _enviaMsj As Byte
    Private _ultimaFechaServidor As Date
    Private _frmDetalleDispositivo As frmDetalleDispositivos
    ''' <summary>
    ''' Both constants are Integer to match the wMsg and wParam parameters of the SendMessage
    ''' declaration below.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = &H112
    Private Const MOUSE_MOVE As Integer = &HF012
    Public _topeMaximoRetiro As Decimal
    Private _tipoAccion As Integer 'PARA VERIFICAR QUE TIPO DE ACCION SE USARA EN LA RESPUESTA
    Private _mostrarSaldoRetiro As Byte
    Private _topeMaximoPorCarril As Byte
    Private _vigenciaSolicitud As Short 'PARA SABER EL TIEMPO DE VIGENCIA SOLICITUD
    Private _vigenciaSolicitudCarril As Short 'PARA SABER EL TIEMPO DE VIGENCIA SOLICITUD SER CANCELADO POR TIEMPO
    Private _tiempoCaducados As Integer
    Private _validarSesionCR As Integer
    Private _tiempoSincronizacion As Integer
    Private _conteoServidor As Integer
    Private _tiempoDesconectado As Integer

    ''' <summary>
    ''' The Declare statements bind to user32 exports; SendMessage is declared as a Sub, so its
    ''' return value is discarded.
    ''' </summary>
    Private Declare Sub ReleaseCapture Lib "user32.DLL" Alias "ReleaseCapture" ()
    Private Declare Sub SendMessage Lib "user32.DLL" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
End Class

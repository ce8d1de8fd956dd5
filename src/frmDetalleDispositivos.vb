''' <summary>
''' Shows the first table of a DataSet, passed in through the constructor, in a grid, and closes
''' when the close button is clicked.
''' </summary>
Public Class frmDetalleDispositivos

    Private _ds As New DataSet

    Public Sub New(ds As DataSet)
        InitializeComponent()
        _ds = ds
    End Sub

    Private Sub frmDetalleDispositivos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the first table is bound, so the DataSet must hold at least one table by the time
        ' the form loads.
        dgvDetalleDispositivo.DataSource = _ds.Tables(0)
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

End Class

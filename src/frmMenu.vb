''' <summary>
''' Keeps a selection marker across four menu buttons: each button's click handler passes its number
''' to Ocultar, which paints that button lime and the other three with the system desktop color, so
''' only the last clicked button stays lime.
''' </summary>
Public Class frmMenu

    Private Sub frmMenu_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Each Case sets all four colors, so no earlier highlight lingers.
    ''' </summary>
    Private Sub Ocultar(valor As Int16)
        Dim colorFondo As Color = SystemColors.Desktop
        ' Any value other than 1303, 1304, 1107 or 1108 matches no Case and leaves every color as
        ' it was.
        Select Case valor
            Case 1303
                btn1303.BackColor = Color.Lime
                btn1304.BackColor = colorFondo
                btn1107.BackColor = colorFondo
                btn1108.BackColor = colorFondo
            Case 1304
                btn1303.BackColor = colorFondo
                btn1304.BackColor = Color.Lime
                btn1107.BackColor = colorFondo
                btn1108.BackColor = colorFondo
            Case 1107
                btn1303.BackColor = colorFondo
                btn1304.BackColor = colorFondo
                btn1107.BackColor = Color.Lime
                btn1108.BackColor = colorFondo
            Case 1108
                btn1303.BackColor = colorFondo
                btn1304.BackColor = colorFondo
                btn1107.BackColor = colorFondo
                btn1108.BackColor = Color.Lime
        End Select
    End Sub

    ''' <summary>
    ''' For example, clicking btn1304 passes 1304, so btn1304 turns lime and the other three revert.
    ''' </summary>
    Private Sub btn1304_Click(sender As Object, e As EventArgs) Handles btn1304.Click
        Ocultar(1304)
    End Sub

    Private Sub btn1107_Click(sender As Object, e As EventArgs) Handles btn1107.Click
        Ocultar(1107)
    End Sub

    Private Sub btn1108_Click(sender As Object, e As EventArgs) Handles btn1108.Click
        Ocultar(1108)
    End Sub

    Private Sub btn1303_Click(sender As Object, e As EventArgs) Handles btn1303.Click
        Ocultar(1303)
    End Sub

End Class

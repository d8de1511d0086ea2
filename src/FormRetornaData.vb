''' <summary>
''' Escolha de uma data no calendário. xData traz a data escolhida (dd/mm/aaaa) ou "" se cancelado.
''' </summary>
Public Class FormRetornaData
    Public xData As String = ""

    Private Sub FormRetornaData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        xData = ""
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        xData = MonthCalendar1.SelectionStart.ToShortDateString
        Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        xData = ""
        Me.Close()
    End Sub
End Class

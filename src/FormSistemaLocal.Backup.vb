' Two button handlers: one opens a ClasseOleDb connection, runs one SQL command and reports the
' outcome in a message box; the other calls backup_script with True.
Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    Private Sub btnExecutar_Click(sender As Object, e As EventArgs)
        Dim OleDb As ClasseOleDb
        OleDb = New ClasseOleDb
        OleDb.Abrir()
        OleDb.ComandoSQL = "TextBoxSQLComando.Text"
        OleDb.CriaComandoSQL()

        ' Both branches only show a message, so control always reaches Fechar below and the
        ' connection opened by Abrir is closed.
        If OleDb.ExecutaSQL() = False Then
            MsgBox("Falha ao executar comando")
        Else
            MsgBox("Comando executado com sucesso!")
        End If

        OleDb.Fechar()

    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        backup_script(True)
    End Sub
End Class

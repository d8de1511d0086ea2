' Code behind a form for bringing data over from older Access databases and for managing printed
' templates. RecuperarUsuariosAntigos copies old registrations into the estabelecimentos table
' with a single INSERT…SELECT. btnVerConteudo_Click shows any named table from the file path in
' RalsanexMDBTextBox in a grid. The other handlers use ClasseOleDb in a fixed order: Abrir, set
' ComandoSQL, CriaComandoSQL, ExecutaSQL, Fechar.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports System.Net.NetworkInformation

Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    Private Sub RecuperarUsuariosAntigos()
        ' colunas and match are paired by position, so NOME goes to vet1, CRMV to CRMV1, DATAPAG
        ' to data_assinatura and OBS to observacoes. Both lists hold 13 names and must stay in the
        ' same order.
        Dim colunas As String = "NOME,ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,FONE,CLINICA,CRMV,DATAPAG,PROPRIETARIO,EMAIL,OBS"
        Dim match As String = "vet1,ENDERECO,BAIRRO,CIDADE,ESTADO,CEP,FONE,CLINICA,CRMV1,data_assinatura,PROPRIETARIO,EMAIL,observacoes"
        Dim cmdrecuperar As OleDbCommand
        Dim conAntigo As OleDbConnection
        ' The bracketed MS Access prefix lets Jet read the source table from a second file inside
        ' this statement, so one command on one connection does the whole copy.
        Dim sqlComando_recuperar As String = "INSERT INTO [estabelecimentos](" & match & ") SELECT " & colunas & " FROM [MS Access;DATABASE=D:\Clivet\Veterinarios.bkp.mdb].[clivet]"

        conAntigo = New OleDbConnection("Provider=Microsoft.JET.OLEDB.4.0; Data Source=D:\Licenciados_Ralsanex_Local\Arquivos\mdb\antigos\antigos.mdb;")
        conAntigo.Open()
        cmdrecuperar = New OleDbCommand(sqlComando_recuperar, conAntigo)

        ' The command text goes to the clipboard before it runs, so it can still be pasted if the
        ' execution fails.
        Clipboard.SetText(sqlComando_recuperar)
        MsgBox("Copiado comando para a memória")

        ' ExecuteNonQuery returns the count of affected rows. Inside the If, any nonzero count is
        ' True, so copying zero rows shows the failure message.
        If cmdrecuperar.ExecuteNonQuery() Then
            MsgBox("Término da recuperação do banco de dados.")
        Else
            MsgBox("Falha na recuperação" & vbNewLine & "Copiado comando para a memória")
        End If

        conAntigo.Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RecuperarUsuariosAntigos()
    End Sub

    Private Sub btnVerConteudo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerConteudo.Click

        Dim con As OleDbConnection = Nothing
        Try
            Dim tabela As DataTable
            Dim restaurado As OleDbDataAdapter
            Dim restaurando As OleDbCommand
            Dim cmd As OleDbCommand
            Dim strconAntiga As String
            Dim sql As String
            Dim strsql As String
            Dim tabela_a_restaurar As String = ""
            tabela_a_restaurar = InputBox("Informe o nome da pasta", "Registros da Versão Anterior", "Clientes")
            strconAntiga = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Me.RalsanexMDBTextBox.Text
            con = New OleDbConnection(strconAntiga)
            con.Open()
            ' Doubling "]" keeps a typed name such as a]b inside the brackets as [a]]b], so it is
            ' read as one table name.
            sql = "SELECT * FROM [" & tabela_a_restaurar.Replace("]", "]]") & "]"
            cmd = New OleDbCommand(sql, con)
            tabela = New DataTable
            tabela.Clear()

            restaurado = New OleDbDataAdapter
            strsql = sql
            restaurando = New OleDbCommand(strsql, con)
            restaurado.SelectCommand = restaurando
            restaurado.Fill(tabela)
            Me.DataGridView1.DataSource = tabela
            con.Close()
        Catch ex As Exception
            ' con is still Nothing when the failure came before the connection was created, so the
            ' check avoids a second error inside the handler.
            If con IsNot Nothing Then con.Close()
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnStoredProcedures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim cnx As ClasseOleDb
        Dim comando As String
        Dim sql As String = ""
        ' Counts animals per owner Bairro by joining on Codigo_Proprietario, then lists the
        ' bairros with the most matches first.
        comando = "CREATE PROC IncidenciaPorBairro(OCOR VARCHAR(25)) AS SELECT COUNT(a.Codigo_Animal) AS Incidência, Bairro FROM animais AS a INNER JOIN clientes AS c ON c.Codigo_Proprietario = a.Codigo_Proprietario WHERE a.RelatorioClinico LIKE '*[OCOR]*' GROUP BY Bairro ORDER BY Incidência DESC ; "

        sql = comando
        'Atualiza no BD
        cnx = New ClasseOleDb
        cnx.Abrir()
        cnx.ComandoSQL = sql
        cnx.CriaComandoSQL()
        If Not cnx.ExecutaSQL() Then
            MsgBox("Falha ao editar registro.")
        Else
            MsgBox("Registro editado com sucesso", , "Assinante - Cadastro")
        End If
        cnx.Fechar()
    End Sub

    Private Sub btnCadastrarImpresso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCadastrarImpresso.Click

        Dim cnx As ClasseOleDb
        Dim NomeDoImpresso As String
        Dim comando As String
        Dim sql As String
        Dim consulta As String

        ' In demo mode the handler stops before asking for input or writing anything.
        If rotinas.EDemo Then
            MsgBox("Ação não permitida.", MsgBoxStyle.Information, "Ralsanex Demonstrativo")
            Exit Sub
        End If
        NomeDoImpresso = InputBox("Nome: ", "Informe o nome do impresso", "")
        ' Doubling single quotes keeps a name like D'Ávila inside the SQL literal. Each new
        ' template starts with a placeholder RTF body.
        comando = "INSERT INTO impressos (id_assinante, nome, rtf) VALUES (" & Id_do_Assinante & ",'" & NomeDoImpresso.Replace("'", "''") & "','{~rtf1 Escreva aqui o texto do novo impresso.~par}')"
        sql = comando
        'Atualiza no BD
        cnx = New ClasseOleDb
        cnx.Abrir()
        cnx.ComandoSQL = sql
        cnx.CriaComandoSQL()
        If Not cnx.ExecutaSQL() Then
            MsgBox("Falha ao inserir registro.")
        Else
            MsgBox("Registro cadastrado com sucesso", , "Assinante - Cadastro")
        End If
        cnx.Fechar()

        ' Limited to the current subscriber, this leaves out 'Cabeçalho' and any name starting
        ' with Hemograma. A new template with such a name is stored but is not listed.
        consulta = "SELECT nome AS Impresso, id_impresso FROM impressos WHERE nome <> 'Cabeçalho' AND (nome NOT LIKE 'Hemograma%') AND id_assinante = " & Id_do_Assinante & " ORDER BY nome"
        ' The same ClasseOleDb is reopened after Fechar so it can run the reload query.
        cnx.Abrir()
        Try

            With Me.ImpressosDataGridView
                .DataSource = cnx.RetornaTable(consulta)
                .Columns(0).Width = 250
                ' The column indexes follow the SELECT order. Hiding it keeps id_impresso in each
                ' row but out of view.
                .Columns(1).Visible = False
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    Private Sub btnVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVideo.Click
        ' This local rotinas hides the rotinas used by btnCadastrarImpresso_Click, but only inside
        ' this method.
        Dim rotinas As New ClasseRotinasDiversas
        rotinas.ExecutarArquivo("http://tutoriais.example/tutorial/desktop/atualizacao.html")
    End Sub

End Class

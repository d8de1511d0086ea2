' Adds or edits one procedure record in the btprocedimentos table for the current subscriber. On
' load, the form copies the record code and the action from FormProcedBtListagem, so that form
' must set them first. With "EDITAR" it fills the text box from the database; with any other
' action it clears the fields. The OK button uses the same action to build an INSERT or an UPDATE
' and runs it through ClasseOleDb. The form closes only when that command reports success.
Imports MySql.Data.MySqlClient

Public Class FormProcedBtCadastro

    Dim rotinas As New ClasseRotinasDiversas

    ' Carrega variaveis de Registro e Ação da Listagem de Procedimentos
    Dim strValorCodRegistro As String = ""
    Dim acao As String = ""

    Private Sub FormProcedimentosCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Carrega variaveis de Selecao
        Try
            strValorCodRegistro = FormProcedBtListagem.StrCodigoRegistro
            acao = FormProcedBtListagem.acao
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Erro ao pegar código do registro ou ação")
            Me.Close()
        End Try

        If acao = "EDITAR" Then
            Call PreencherCampos()
        Else
            Call rotinas.LimparCampos(Me)
        End If

    End Sub

    Private Sub PreencherCampos()

        Dim Conec_BD_F_Documento As New ClasseOleDb
        Conec_BD_F_Documento.Abrir()

        ' With an empty code no query runs, so the text box keeps whatever it already shows.
        If strValorCodRegistro <> "" Then
            Try

                ' Long.Parse turns the code into a number before it goes into the SQL text, so a
                ' non-numeric code throws and is shown by the Catch.
                Dim f As String = "SELECT * FROM btprocedimentos WHERE id_assinante = " & Id_do_Assinante & " AND " & _
                                                                    "Codigo_Procedimento = " & Long.Parse(strValorCodRegistro).ToString()

                Conec_BD_F_Documento.AtivaRdrRegistro(f)
                ' The result of Read() is not checked, so when no row matches, the column read
                ' below throws and the Catch shows the error.
                Conec_BD_F_Documento.rdrRegistro.Read()

                ProcedimentoTextBox.Text = Conec_BD_F_Documento.rdrRegistro("Procedimento").ToString()

            Catch ex As Exception

                MsgBox(ex.ToString, , "Erro ao carregar campos")

            End Try
        End If

        ' Runs whether or not loading succeeded, so the connection is always released.
        Conec_BD_F_Documento.Fechar()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim sucesso As Boolean = False

        Dim f As String

        Dim Conect As New ClasseOleDb

        Conect.Abrir()

        Try

            If acao = "ADICIONAR" Then

                f = "INSERT INTO btprocedimentos ("
                f = f & "id_assinante, Procedimento"
                f = f & ") VALUES ("

                f = f & (Id_do_Assinante.ToString + ", ")

                ' EscapeString escapes quotes in the typed text so that it fits inside the
                ' single-quoted SQL literal.
                f = f & ("'" + MySqlHelper.EscapeString(ProcedimentoTextBox.Text) + "' ")

                f = f & ")"

                Conect.ComandoSQL = f

            ElseIf acao = "EDITAR" Then

                f = "UPDATE btprocedimentos SET "

                f = f & "Procedimento = '" + MySqlHelper.EscapeString(ProcedimentoTextBox.Text) + "' "

                ' Filtering by subscriber as well as by code limits the update to this
                ' subscriber's row, the same key PreencherCampos reads.
                f = f & " WHERE id_assinante = " & Id_do_Assinante & " AND " & _
                                                                    "Codigo_Procedimento = " & Long.Parse(strValorCodRegistro).ToString()

                Conect.ComandoSQL = f
            End If

            ' Builds the command from ComandoSQL, so it must come after that text is set.
            Conect.CriaComandoSQL()
            If Conect.ExecutaSQL() = True Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", , "Procedimento - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", , "Procedimento - Cadastro")
                End If
                sucesso = True
            Else
                MsgBox("Falha ao executar comando.")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Conect.Fechar()

        ' After any failure the form stays open, and the user can retry or cancel.
        If sucesso = True Then
            Me.Close()
        End If

    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Lists the subscriber's convenio records in a grid, filtered by a LIKE pattern built from the
''' toolbar text box, and lets the user add, edit or delete them. The database connection is opened
''' once on load and reused by every query and by the delete command. Adding and editing open
''' FormConveniosCadastro, with the public fields acao and StrCodigoRegistro holding the mode and
''' the selected record's code. Adding waits for the modal dialog and then reloads the grid, while
''' editing opens the form modelessly.
''' </summary>
Public Class FormConveniosListagem
    Dim bancodados As ClasseOleDb
    Dim rotinas As ClasseRotinasDiversas = New ClasseRotinasDiversas
    Public acao As String = ""
    Public StrCodigoRegistro As String = ""


    Private Sub FormConveniosListagem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bancodados = New ClasseOleDb
        bancodados.Abrir()

        Selecionar()

    End Sub

    Private Sub FillToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FillToolStripButton.Click
        Selecionar()

    End Sub

    Private Sub Selecionar()
        ' An empty search box gives "%", which matches every convenio of the subscriber; typing
        ' "abc" gives "%abc%", a contains match.
        Dim termo As String = rotinas.SanitizaCampo(IIf(ToolStripTextBox1.Text.Length > 0, "%" & ToolStripTextBox1.Text & "%", "%"))

        Dim strSQL As String = "SELECT Convenio, Codigo_Convenio FROM convenios " & _
            "WHERE id_assinante = " & Id_do_Assinante & " " & _
            "AND Convenio like '" & termo & "' " & _
            "ORDER BY Convenio"

        With Me.DataGridView1
            ' Column 0 is Convenio and column 1 is Codigo_Convenio, following the SELECT order;
            ' Editar and btnExcluir_Click read the code from Cells(1), so this order must stay.
            .DataSource = bancodados.RetornaTable(strSQL)

            .Columns(0).Width = 500


        End With
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right-click anywhere in the grid edits the current row, which may not be the row
            ' under the cursor.
            Editar()
        End If


    End Sub

    Private Sub btnAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdicionar.Click
        acao = "ADICIONAR"
        Try
            FormConveniosCadastro.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' acao is reset only after the modal dialog closes, so it reads "ADICIONAR" the whole time
        ' the form is open.
        acao = ""
        rotinas.DaUmTempo(2)
        Selecionar()
    End Sub

    Private Sub btnEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditar.Click
        Editar()

    End Sub
    Private Sub Editar()
        If Me.DataGridView1.Rows.Count = 0 Then
            MsgBox("É necessário selecionar um registro")
            Exit Sub
        End If

        Try
            ' When no row is current, CurrentRow is Nothing, so this line throws and the Catch
            ' shows the search hint instead.
            StrCodigoRegistro = Me.DataGridView1.CurrentRow.Cells(1).Value.ToString
            acao = "EDITAR"
            ' Show returns at once, so acao stays "EDITAR" and this form does not reload the grid
            ' after editing.
            FormConveniosCadastro.Show()
        Catch ex As Exception
            MsgBox("Preencha um campo de pesquisa e clique no botão à direita da barra de ferramentas")
        End Try
    End Sub

    Private Sub btnExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluir.Click
        Try

            ' A row with an empty code is skipped, and any exception in this block ends the delete
            ' without a message.
            If Me.DataGridView1.CurrentRow.Cells(1).Value.ToString <> "" Then
                Dim R As Boolean = MsgBox("Confirma a exclusão desse registro?", MsgBoxStyle.YesNo, Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) = MsgBoxResult.Yes
                If R = True Then
                    bancodados.ComandoSQL = "DELETE FROM convenios " & _
                            "WHERE id_assinante = " & Id_do_Assinante & " " & _
                            "AND Codigo_Convenio = @CodigoRegistro"
                    ' The command text is set first, then the command is created, then the
                    ' parameter is added before execution.
                    bancodados.CriaComandoSQL()
                    bancodados.AdicionaParametros("@CodigoRegistro", Me.DataGridView1.CurrentRow.Cells(1).Value.ToString)
                    ' The Boolean from ExecutaSQL decides whether the grid is reloaded or a
                    ' failure message is shown.
                    R = bancodados.ExecutaSQL
                    If R = True Then

                        rotinas.DaUmTempo(2)
                        Selecionar()
                    Else
                        MsgBox("Falha ao executar comando.")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManual.Click
        rotinas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        Select Case e.KeyChar
            ' Only Enter (Chr(13)) starts a search; other keys are left as they are.
            Case Chr(13)
                Selecionar()
            Case Else

        End Select
    End Sub


End Class

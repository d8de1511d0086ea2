''' <summary>
''' Searches the current subscriber's clients by a field chosen in a combo box and the typed text,
''' and shows the matches in a grid. Enter in the text box or the Localizar button runs the search.
''' OK or a right-click on the grid takes the owner code of the current row into
''' strCodigoDoProprietario and closes the form. The caller reads that field after the form closes,
''' and an empty string means no client was chosen.
''' </summary>
Public Class FormClientesLocalizar

    ''' <summary>
    ''' Cleared on Load and on Cancel, and set only by SairComValor, so it stays empty unless a row
    ''' with a non-empty code was taken.
    ''' </summary>
    Public strCodigoDoProprietario As String = ""

    Private Sub FormclientesLocalizar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.strCodigoDoProprietario = ""
        Me.txtInformacao.Text = ""
        Me.txtInformacao.Focus()

    End Sub

    Private Sub txtInformacao_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtInformacao.Enter
        Dim CoresTextbox As New ClasseRotinasDiversas
        CoresTextbox.CorEntrada(sender)
    End Sub

    Private Sub txtInformacao_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInformacao.KeyPress
        If e.KeyChar = Chr(13) Then
            Localizar()
        End If
    End Sub

    Private Sub txtInformacao_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtInformacao.Leave
        Dim CoresTextbox As New ClasseRotinasDiversas
        CoresTextbox.CorSaida(sender)
    End Sub

    Private Sub Localizar()
        Dim rotina As New ClasseRotinasDiversas
        Dim campoBD As String = Me.ComboBoxCamposPesq.Text
        Dim valorBD As String = Me.txtInformacao.Text.Trim

        ' Turns combo captions into column names, so "Endereço Comercial" becomes EndComercial.
        ' For Devedor the typed text is ignored and "S" is searched instead. Any other caption, or
        ' no selection, stops the search before the query runs.
        Select Case ComboBoxCamposPesq.Text
            Case Is = "Proprietário"
                campoBD = "NomeCompleto"
            Case Is = "Endereço"
                campoBD = "Endereco"
            Case Is = "Endereço Comercial"
                campoBD = "EndComercial"
            Case Is = "Data Alteração"
                Try
                    campoBD = "DataAlteracao"
                    ' CDate throws on text that isn't a date, and the Catch then ends the search
                    ' without touching the grid.
                    valorBD = rotina.DataInvertida(CDate(valorBD), False)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                    MsgBox("Digite a data no formato dd/mm/aaaa.", MsgBoxStyle.OkCancel, "Selecionar clientes pela data da consulta")
                    Exit Sub
                End Try
            Case Is = "Devedor"
                campoBD = "Devedor"
                valorBD = "S"
            Case "CPF", "Cidade", "Estado", "Bairro", "cep", "Fone", "Lembrete"
                campoBD = ComboBoxCamposPesq.Text
            Case Else
                MsgBox("Selecione um campo")
                Exit Sub
        End Select

        Dim strSQL As String
        ' The column order matters: AcertaData reads the date at index 5 and SairComValor reads
        ' the owner code at index 7. LIKE '%value%' matches anywhere in the field, so an empty
        ' value lists every client of the subscriber.
        strSQL = "SELECT clientes.NomeCompleto, clientes.Endereco, clientes.Bairro, clientes.fone, clientes.Devedor, clientes.DataAlteracao, clientes.CPF, clientes.Codigo_Proprietario FROM clientes  WHERE id_assinante = " & Id_do_Assinante.ToString & " AND " & rotina.SanitizaCampo(campoBD) & " LIKE '%" & rotina.SanitizaCampo(valorBD) & "%' ORDER BY NomeCompleto"
        Dim bd As New ClasseOleDb
        bd.Abrir()
        Me.DataGridView1.DataSource = bd.RetornaTable(strSQL)
        bd.Fechar()
        Me.DataGridView1.Focus()
        ' Runs only after the grid is bound, because the dates come back in stored form and are
        ' rewritten cell by cell for display.
        AcertaData()
    End Sub

    Private Sub AcertaData()
        Dim rotina As New ClasseRotinasDiversas
        ' Each row's column-5 cell is made current and then converted. A failing row is skipped
        ' and keeps its value.
        For I As Integer = 0 To DataGridView1.RowCount - 1
            Try
                Me.DataGridView1.CurrentCell = Me.DataGridView1(5, I)
                Dim strDataInvertida As String = CStr(Me.DataGridView1.CurrentCell.Value)
                Me.DataGridView1.CurrentCell.Value = rotina.DesinverteData(strDataInvertida)
            Catch ex As Exception
            End Try
        Next
        Try
            ' With an empty grid this cell does not exist, and the exception is swallowed.
            Me.DataGridView1.CurrentCell = Me.DataGridView1(0, 0)
        Catch ex As Exception

        End Try
    End Sub


    Private Sub btnLocalizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLocalizar.Click
        Localizar()
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        SairComValor()
    End Sub

    Private Sub SairComValor()

        strCodigoDoProprietario = ""
        Try
            ' If no row is current, the exception path asks the user to select a record. An empty
            ' code leaves the form open.
            strCodigoDoProprietario = DataGridView1.CurrentRow.Cells(7).Value.ToString
            If Len(strCodigoDoProprietario) > 0 Then Me.Close()
        Catch ex As Exception
            MsgBox("Selecione um registro")
        End Try
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        strCodigoDoProprietario = ""
        Me.Close()
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseDown
        ' A right-click works as a shortcut for OK on the row that is current.
        If e.Button = MouseButtons.Right Then
            SairComValor()
        End If
    End Sub

End Class

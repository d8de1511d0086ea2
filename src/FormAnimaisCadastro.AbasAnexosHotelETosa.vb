Imports System.IO

Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

#Region "Anexos e imagens"

    Private Sub BtnVisualizarAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVisualizarAnexo.Click
        VisualizarAnexo()
    End Sub

    Private Sub btnInserirAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserirAnexo.Click
        InserirAnexo()
    End Sub

    Private Sub btnExcluirAnexo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirAnexo.Click
        ExcluirAnexo()
    End Sub

    ''' <summary>
    ''' Como InserirAnexo: a imagem é copiada para DiretorioFotos com o código do animal na frente
    ''' do nome, que é o que CarregaComboImagens procura.
    ''' </summary>
    Private Sub btnInserirImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserirImagem.Click
        Dim ImagemNovoNome As String

        ' Outside edit mode the record is saved before the copy so that strCodigoAnimal is current
        ' when the new name is built; the result of the save is not checked here.
        If Not acao = "EDITAR" Then
            SalvarAlteracoes()
        End If
        Try
            With OpenFileDialog1
                .Title = "Inserir imagens de " & NomeAnimalTextBox.Text
                .InitialDirectory = DiretorioFotos
                ' Setting FileName to a pattern list only prefills the dialog's name box; it is
                ' not a Filter, so the user can still pick a file of any type.
                .FileName = "*.png;*.jpg;*.JPEG"
                If .ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If

                ' SafeFileName is the name without its folder, so with animal code 12 and
                ' "C:\x\raio.png" the copy becomes "12_raio.png".
                ImagemNovoNome = strCodigoAnimal & "_" & .SafeFileName

                If MsgBoxResult.Yes = MsgBox("Salvar a imagem " & .SafeFileName & " como " & DiretorioFotos & "\" & ImagemNovoNome & "?", MsgBoxStyle.YesNo, "Copiar imagem") Then
                    FileCopy(.FileName, DiretorioFotos & "\" & ImagemNovoNome)
                    ' CarregarAnexos ends by calling CarregaComboImagens, so the new image shows
                    ' up in the image list as well as in the attachment list.
                    CarregarAnexos()
                End If
            End With
        Catch ex As Exception
            ' Any failure from the dialog or the copy, such as an unreadable source file, ends
            ' here with its message.
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub btnVisualizarImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarImagem.Click
        Dim obj As New ClasseRotinasDiversas
        ' The path is the photo folder joined to the name chosen in the image list. An empty list
        ' therefore leaves only the folder followed by "\".
        obj.ExecutarArquivo(DiretorioFotos & "\" & ComboBoxImagens.Text)
    End Sub

    Private Sub btnExcluirImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirImagem.Click
        ' Só Sim exclui a imagem escolhida na lista.
        If MsgBoxResult.Yes = MsgBox("Excluir " & ComboBoxImagens.Text, MsgBoxStyle.YesNoCancel, "Imagens de " & NomeAnimalTextBox.Text) Then
            Try
                ' A failed delete shows its message, but the lists are still reloaded below.
                File.Delete(DiretorioFotos & "\" & ComboBoxImagens.Text)
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
            CarregarAnexos()
        End If
    End Sub
#End Region

#Region "Hotel"

    Private Sub btnHotelAdicionar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHotelAdicionar.Click
        Dim rotinas As New ClasseRotinasDiversas
        ' Val turns an empty or non-numeric code into 0, so an animal not yet saved is saved
        ' first. AndAlso means the save runs only in that case. If the save returns False, nothing
        ' is added.
        If Val(strCodigoAnimal) < 1 AndAlso Not SalvarAlteracoes() Then Exit Sub
        ' The permission check comes after the save. Code "0" with empty defaults makes
        ' GravarHotel insert, and every prompt starts blank.
        If rotinas.PodeCadastrar("hotel") Then GravarHotel("0", "", "", "")
    End Sub

    Private Sub btnHotelEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHotelEditar.Click
        Dim idHotel As String
        Try
            ' Sem linha escolhida (ou na linha nova) a leitura falha e cai na mesma mensagem.
            idHotel = DataGridViewHotel.CurrentRow.Cells("Id").Value.ToString
        Catch ex As Exception
            ' An empty id gives Val 0, which leads to the "Selecione um registro" message.
            idHotel = ""
        End Try
        If Val(idHotel) > 0 Then
            With DataGridViewHotel.CurrentRow
                ' The row's current values become the defaults. A cancelled calendar keeps the
                ' stored date, and the InputBox opens with the stored value.
                GravarHotel(idHotel, .Cells("Entrada").Value.ToString, .Cells("Saida").Value.ToString, .Cells("Valor").Value.ToString)
            End With
        Else
            MsgBox("Selecione um registro")
        End If
    End Sub

    ''' <summary>
    ''' Entrada e saída pelo calendário (FormRetornaData, como as datas das vacinas; cancelar mantém
    ''' a data que havia, e sem entrada nada é gravado), valor pela InputBox e pago pela pergunta
    ''' Sim/Não. As datas vão invertidas (aaaammdd), como as das vacinas. Codigo_Hotel "0" adiciona.
    ''' </summary>
    Private Sub GravarHotel(ByVal Codigo_Hotel As String, ByVal Entrada As String, ByVal Saida As String, ByVal Valor As String)
        Dim rotinas As New ClasseRotinasDiversas
        Dim Titulo As String = "Hotel - " & NomeAnimalTextBox.Text

        Entrada = DataDoHotel("Entrada", Entrada)
        ' Without an entry date the routine stops before any other prompt or any database work.
        If Entrada.Length = 0 Then Exit Sub
        ' Saida may stay empty. It is then stored as an empty string, because it is only converted
        ' when it holds a date.
        Saida = DataDoHotel("Saída", Saida)
        ' Cancelling the InputBox returns an empty string, so the value is stored blank.
        Valor = InputBox("Valor:", Titulo, Valor)
        Dim Pago As String = IIf(MsgBox("Pago?", MsgBoxStyle.YesNo, Titulo) = MsgBoxResult.Yes, "S", "N")
        Entrada = rotinas.DataInvertida(Entrada, False)
        If Saida.Length > 0 Then Saida = rotinas.DataInvertida(Saida, False)

        Dim cnx As New ClasseOleDb
        cnx.Abrir()
        ' Both the insert and the update are limited to the current subscriber. The update also
        ' needs the hotel id taken from the grid.
        If Codigo_Hotel = "0" Then
            cnx.ComandoSQL = "INSERT INTO hotel (Codigo_Animal, id_assinante, Entrada, Saida, Valor, Pago) VALUES (@Codigo_Animal, @id_assinante, @Entrada, @Saida, @Valor, @Pago)"
        Else
            cnx.ComandoSQL = "UPDATE hotel SET Entrada = @Entrada, Saida = @Saida, Valor = @Valor, Pago = @Pago WHERE id_assinante = @id_assinante AND Codigo_Hotel = @Codigo_Hotel"
        End If
        ' The same seven parameters are added for either statement. The insert does not use
        ' @Codigo_Hotel, and the update does not use @Codigo_Animal.
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.AdicionaParametros("@Entrada", Entrada)
        cnx.AdicionaParametros("@Saida", Saida)
        ' Only the first 10 characters of the typed value are kept; for example, "1234567,891" (11
        ' characters) is stored as "1234567,89".
        cnx.AdicionaParametros("@Valor", Mid(Valor, 1, 10))
        cnx.AdicionaParametros("@Pago", Pago)
        cnx.AdicionaParametros("@Codigo_Hotel", Codigo_Hotel)
        ' A failed command only shows a message. The connection is still closed and the grid
        ' reloaded.
        If Not cnx.ExecutaSQL() Then MsgBox("Falha na execução do comando.")
        cnx.Fechar()
        CarregaTabelaHotel()
    End Sub

    Private Function DataDoHotel(ByVal Titulo As String, ByVal DataAtual As String) As String
        FormRetornaData.Text = Titulo
        ' FormRetornaData is the form's default instance, and its caption tells the user which
        ' date is being asked for.
        FormRetornaData.ShowDialog()
        Dim xData As String = FormRetornaData.xData
        ' The instance is disposed after xData is read, so the next call through the default
        ' instance opens a new calendar form.
        FormRetornaData.Dispose()
        ' An empty xData, meaning no date was chosen, falls back to the date passed in.
        If xData.Length > 0 Then Return xData
        Return DataAtual
    End Function

    Private Sub btnHotelExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHotelExcluir.Click
        Dim idHotel As String
        Try
            idHotel = DataGridViewHotel.CurrentRow.Cells("Id").Value.ToString
        Catch ex As Exception
            idHotel = ""
        End Try
        If Val(idHotel) > 0 Then
            ' The confirmation names the entry date shown in the grid row, so the user can see
            ' which stay will be removed.
            If MsgBox("Excluir a hospedagem de " & DataGridViewHotel.CurrentRow.Cells("Entrada").Value.ToString & "?", MsgBoxStyle.YesNo, "Hotel - Exclusão registro") = MsgBoxResult.Yes Then
                Dim cnx As New ClasseOleDb
                cnx.Abrir()
                ' The delete is limited to this subscriber, so an id belonging to another
                ' subscriber removes nothing.
                cnx.ComandoSQL = "DELETE FROM hotel WHERE id_assinante = @id_assinante AND Codigo_Hotel = @Codigo_Hotel"
                cnx.CriaComandoSQL()
                cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
                cnx.AdicionaParametros("@Codigo_Hotel", idHotel)
                If Not cnx.ExecutaSQL() Then MsgBox("Falha ao executar comando.")
                cnx.Fechar()
                CarregaTabelaHotel()
            End If
        Else
            MsgBox("Selecione um registro")
        End If
    End Sub

    Private Sub btnHotelExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHotelExcel.Click
        Dim rotinas As New ClasseRotinasDiversas
        rotinas.DataGridParaExcel(DataGridViewHotel)
    End Sub
#End Region

#Region "Tosa"

    ''' <summary>
    ''' Como FormBtListagem agenda, mas o horário novo já vem com este animal e o seu proprietário.
    ''' </summary>
    Private Sub btnTosaCadastrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTosaCadastrar.Click
        Dim rotinas As New ClasseRotinasDiversas
        ' Permission is checked before the save, so a refused add leaves the animal record
        ' untouched.
        If rotinas.PodeCadastrar("bthorarios") = False Then Exit Sub
        If Val(strCodigoAnimal) < 1 AndAlso Not SalvarAlteracoes() Then Exit Sub
        ' Today's date is given as the default for the new appointment.
        Dim objCadastro As New FormBtCadastro(strCodigoAnimal, "0", Today.ToShortDateString, "ADICIONAR", "0", strCodigoCliente)
        ' The dialog is modal, so the grid below is reloaded only after it closes, whether or not
        ' anything was saved.
        objCadastro.ShowDialog()
        objCadastro.Dispose()
        CarregaTabelaTosa()
    End Sub

    Private Sub btnTosaEditar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTosaEditar.Click
        Dim idHorario As String = IdDaTosa()
        If Val(idHorario) > 0 Then
            ' The selected row's Codigo_Tosador is passed along with the appointment id, so the
            ' editor opens with the same groomer.
            Dim objDialogoHorarios As New FormBtCadastro(strCodigoAnimal, idHorario, "", "EDITAR", DataGridViewTosa.CurrentRow.Cells("Codigo_Tosador").Value.ToString, strCodigoCliente)
            objDialogoHorarios.ShowDialog()
            objDialogoHorarios.Dispose()
            CarregaTabelaTosa()
        Else
            MsgBox("Selecione um registro")
        End If
    End Sub

    ''' <summary>Exclui o horário escolhido, só deste assinante, como FormBtListagem.</summary>
    Private Sub btnTosaExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTosaExcluir.Click
        Dim idHorario As String = IdDaTosa()
        If Val(idHorario) > 0 Then
            ' The row's Procedimento is shown as the title, so the user can see which appointment
            ' is about to be deleted.
            If MsgBox("Excluir registro?", MsgBoxStyle.YesNo, DataGridViewTosa.CurrentRow.Cells("Procedimento").Value.ToString) = MsgBoxResult.Yes Then
                Dim cnx As New ClasseOleDb
                cnx.Abrir()
                cnx.ComandoSQL = "DELETE FROM bthorarios WHERE id_assinante = @id_assinante AND Codigo_Horarios = @Codigo_Horarios"
                cnx.CriaComandoSQL()
                cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
                cnx.AdicionaParametros("@Codigo_Horarios", idHorario)
                If Not cnx.ExecutaSQL() Then MsgBox("Erro ao excluir registro")
                cnx.Fechar()
                CarregaTabelaTosa()
            End If
        Else
            MsgBox("Selecione um registro")
        End If
    End Sub

    ''' <summary>O Codigo_Horarios da linha escolhida; "" sem linha (ou na linha nova).</summary>
    Private Function IdDaTosa() As String
        Try
            ' Reading Value on the new row, or with no current row, throws, and the Catch below
            ' turns that into "".
            Return DataGridViewTosa.CurrentRow.Cells("Id").Value.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Sub btnTosaExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTosaExcel.Click
        Dim rotinas As New ClasseRotinasDiversas
        rotinas.DataGridParaExcel(DataGridViewTosa)
    End Sub
#End Region

#Region "Impressos"

    Private Sub btnVisualizarImpresso_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarImpresso.Click
        ' The print form is chosen by the name shown in the combo.
        VisualizarImpresso(ComboBoxImpressos.Text)
    End Sub

    ''' <summary>
    ''' O aviso de vencimento das vacinas, montado como o impresso, vai como texto para a área de
    ''' transferência (o ramo Memoria de MontarArqImp).
    ''' </summary>
    Private Sub VencimentoCopiarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VencimentoCopiarToolStripMenuItem.Click
        ' The notice is only built after a successful save.
        If SalvarAlteracoes() Then
            MontarArqImp("Aviso de Vencimento de Vacinas", True, False, Today.ToShortDateString, "", "", "rtf", True)
        End If
    End Sub
#End Region

End Class

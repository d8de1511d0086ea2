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

        If Not acao = "EDITAR" Then
            SalvarAlteracoes()
        End If
        Try
            With OpenFileDialog1
                .Title = "Inserir imagens de " & NomeAnimalTextBox.Text
                .InitialDirectory = DiretorioFotos
                .FileName = "*.png;*.jpg;*.JPEG"
                If .ShowDialog() <> DialogResult.OK Then
                    Exit Sub
                End If

                ImagemNovoNome = strCodigoAnimal & "_" & .SafeFileName

                If MsgBoxResult.Yes = MsgBox("Salvar a imagem " & .SafeFileName & " como " & DiretorioFotos & "\" & ImagemNovoNome & "?", MsgBoxStyle.YesNo, "Copiar imagem") Then
                    FileCopy(.FileName, DiretorioFotos & "\" & ImagemNovoNome)
                    CarregarAnexos()
                End If
            End With
        Catch ex As Exception
            MsgBox(Err.Description)
        End Try
    End Sub

    Private Sub btnVisualizarImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVisualizarImagem.Click
        Dim obj As New ClasseRotinasDiversas
        obj.ExecutarArquivo(DiretorioFotos & "\" & ComboBoxImagens.Text)
    End Sub

    Private Sub btnExcluirImagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcluirImagem.Click
        ' Só Sim exclui a imagem escolhida na lista.
        If MsgBoxResult.Yes = MsgBox("Excluir " & ComboBoxImagens.Text, MsgBoxStyle.YesNoCancel, "Imagens de " & NomeAnimalTextBox.Text) Then
            Try
                File.Delete(DiretorioFotos & "\" & ComboBoxImagens.Text)
            Catch ex As Exception
                MsgBox(Err.Description)
            End Try
            CarregarAnexos()
        End If
    End Sub
#End Region

End Class

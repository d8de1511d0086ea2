''' <summary>
''' Posição (X, Y) de cada campo que FormAnimaisCadastro preenche na carteira de vacinas. Lê e grava
''' Arquivos\SVT\CartVacPosCampos.svt como PosicaoCampos o lê: um valor por linha, os onze X e depois
''' os onze Y, na ordem dos campos de PrintDocument1_PrintPage.
''' </summary>
Public Class FormCartVacPosCampos
    Dim Arquivo As String = My.Application.Info.DirectoryPath & "\Arquivos\SVT\CartVacPosCampos.svt"
    Dim Campos() As String = {"Nome do animal", "Espécie", "Raça", "Sexo", "Nascimento", "Pelagem", "Proprietário", "Endereço", "Cidade / Estado", "Fone", "Nome do animal (2ª vez)"}
    'Posições padrão de PosicaoCampos, usadas sem o arquivo
    Dim PosX() As String = {"40", "40", "180", "40", "180", "40", "40", "40", "40", "40", "894"}
    Dim PosY() As String = {"73", "108", "108", "144", "144", "179", "214", "250", "285", "321", "630"}

    Private Sub FormCartVacPosCampos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If IO.File.Exists(Arquivo) Then
            Dim txtArquivo As New IO.StreamReader(Arquivo, System.Text.Encoding.Default)
            Try
                For i As Integer = 0 To 10
                    PosX(i) = txtArquivo.ReadLine.Trim
                Next
                For i As Integer = 0 To 10
                    PosY(i) = txtArquivo.ReadLine.Trim
                Next
            Catch ex As Exception
            End Try
            txtArquivo.Close()
        End If
        For i As Integer = 0 To 10
            DataGridView1.Rows.Add(Campos(i), PosX(i), PosY(i))
        Next
    End Sub

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        Dim txtArquivo As New IO.StreamWriter(Arquivo, False, System.Text.Encoding.Default)
        'coluna 1: X de cada campo; coluna 2: Y
        For Coluna As Integer = 1 To 2
            For Each Linha As DataGridViewRow In DataGridView1.Rows
                txtArquivo.WriteLine(CInt(Val(Linha.Cells(Coluna).Value & "")).ToString)
            Next
        Next
        txtArquivo.Close()
        MsgBox("Posições gravadas.", MsgBoxStyle.Information, "Carteira de vacinas")
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Editor de receitas (receitas: Nome e Receita, o texto como FormRecRapida o grava), com o animal
''' e o proprietário no cabeçalho. Salva e imprime: um .rtf em Arquivos\Impressos com o
''' 'Cabeçalho' do assinante (RetornaTextoCabecalho), aberto por ExecutarArquivo.
''' </summary>
Public Class FormreceitasCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Codigo_Receita being edited. After the first successful insert it is replaced by the new id.
    ''' </summary>
    Dim strCodigoReceita As String
    ''' <summary>
    ''' Used only in Load, to look up the animal and owner names for the header.
    ''' </summary>
    Dim xId_Animal As String
    ''' <summary>
    ''' SalvarReceita switches this to EDITAR after the first insert, so later saves update the same
    ''' row.
    ''' </summary>
    Dim acao As String
    ''' <summary>
    ''' Filled in Load and reused by btnImprimir, so the printed header matches the label.
    ''' </summary>
    Dim strAnimal As String = ""
    Dim strProprietario As String = ""

    ''' <summary>Com funcao "EDITAR" abre a receita codReceita; senão começa uma receita nova.</summary>
    Public Sub New(ByVal codReceita As String, ByVal idAnimal As String, ByVal funcao As String)
        InitializeComponent()
        strCodigoReceita = codReceita
        xId_Animal = idAnimal
        ' IIf maps every value other than exactly "EDITAR", including "" and "editar", to
        ' "ADICIONAR".
        acao = IIf(funcao = "EDITAR", "EDITAR", "ADICIONAR")
    End Sub

    ''' <summary>
    ''' One connection serves two queries: first the animal and owner names, then, when editing, the
    ''' stored recipe.
    ''' </summary>
    Private Sub FormreceitasCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        ' The LEFT JOIN keeps the animal even when no client matches. NomeCompleto then comes back
        ' as DBNull, whose ToString gives an empty owner name.
        conexao.ComandoSQL = "SELECT animais.NomeAnimal, clientes.NomeCompleto FROM animais " & _
            "LEFT JOIN clientes ON clientes.Codigo_Proprietario = animais.Codigo_Proprietario " & _
            "WHERE animais.id_assinante = @id_assinante AND animais.Codigo_Animal = @Codigo_Animal"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Codigo_Animal", xId_Animal)
        conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
        If conexao.rdrRegistro.Read() Then
            strAnimal = conexao.rdrRegistro("NomeAnimal").ToString
            strProprietario = conexao.rdrRegistro("NomeCompleto").ToString
        End If
        conexao.rdrRegistro.Close()
        ' If the animal is not found, both names stay "" and the label shows only its fixed
        ' prefixes.
        LabelAnimal.Text = "Proprietário: " & strProprietario & "    Animal: " & strAnimal
        If acao = "EDITAR" Then
            conexao.ComandoSQL = "SELECT Nome, Receita FROM receitas WHERE id_assinante = @id_assinante AND Codigo_Receita = @Codigo_Receita"
            conexao.CriaComandoSQL()
            conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
            conexao.AdicionaParametros("@Codigo_Receita", strCodigoReceita)
            conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
            If conexao.rdrRegistro.Read() Then
                NomeTextBox.Text = conexao.rdrRegistro("Nome").ToString
                ReceitaTextBox.Text = conexao.rdrRegistro("Receita").ToString
            End If
        Else
            ' A new recipe is named after the animal by default.
            NomeTextBox.Text = strAnimal
        End If
        conexao.Fechar()
    End Sub

    ''' <summary>
    ''' A refused PodeCadastrar returns False before any connection is opened. Otherwise the result
    ''' is what ExecutaSQL reports.
    ''' </summary>
    Private Function SalvarReceita() As Boolean
        Dim conexao As New ClasseOleDb
        If acao = "ADICIONAR" Then
            If Not rotinas.PodeCadastrar("receitas") Then Return False
            conexao.ComandoSQL = "INSERT INTO receitas (id_assinante, Nome, Receita) VALUES (@id_assinante, @Nome, @Receita)"
        Else
            conexao.ComandoSQL = "UPDATE receitas SET Nome = @Nome, Receita = @Receita WHERE id_assinante = @id_assinante AND Codigo_Receita = @Codigo_Receita"
        End If
        conexao.Abrir()
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Nome", NomeTextBox.Text)
        conexao.AdicionaParametros("@Receita", ReceitaTextBox.Text)
        conexao.AdicionaParametros("@Codigo_Receita", strCodigoReceita)
        ' Assigning to the function name sets the return value, while the rest of the method still
        ' runs.
        SalvarReceita = conexao.ExecutaSQL
        If SalvarReceita And acao = "ADICIONAR" Then
            ' As próximas gravações alteram a receita criada agora.
            strCodigoReceita = conexao.UltimoId
            acao = "EDITAR"
        End If
        conexao.Fechar()
    End Function

    Private Sub btnSalvar_Click(sender As Object, e As EventArgs) Handles btnSalvar.Click
        ' Saving and printing are independent. btnImprimir writes the on-screen text without
        ' saving it.
        If SalvarReceita() Then MsgBox("Receita salva.", , "Receituário")
    End Sub

    Private Sub btnImprimir_Click(sender As Object, e As EventArgs) Handles btnImprimir.Click
        ' The file name is always the same, so each print overwrites the previous Receita.rtf.
        Dim strArquivo As String = My.Application.Info.DirectoryPath & "\Arquivos\Impressos\Receita.rtf"
        ' The body is: owner, animal, a blank line, the recipe, a blank line, then today's date in
        ' the current culture's short format.
        Dim strTexto As String = "Proprietário: " & strProprietario & vbCrLf & "Animal: " & strAnimal & vbCrLf & vbCrLf & _
            ReceitaTextBox.Text & vbCrLf & vbCrLf & Today.ToShortDateString
        ' Trim makes the closing brace the last character. The next line relies on the header
        ' ending in "}".
        Dim strCab As String = rotinas.RetornaTextoCabecalho().Trim
        ' O cabeçalho perde o "}" final para a receita entrar no mesmo documento, fechado depois dela.
        If strCab.Length > 0 Then strCab = Mid(strCab, 1, strCab.Length - 1) Else strCab = "{\rtf1\ansi"
        ' Cada quebra de linha, vbCrLf ou só vbLf, vira \par.
        strTexto = Replace(Replace(strTexto, vbCrLf, vbLf), vbLf, "\par ")
        ' For example, "A" & vbCrLf & "B" becomes "A\par B" before TransformaRtf runs.
        ' StreamWriter(path) overwrites any existing file and writes UTF-8.
        Dim arquivo As New IO.StreamWriter(strArquivo)
        arquivo.Write(strCab & "\par " & rotinas.TransformaRtf(strTexto) & "}")
        arquivo.Close()
        ' Opened only after Close, so the file is complete on disk.
        rotinas.ExecutarArquivo(strArquivo)
    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class

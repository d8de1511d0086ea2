''' <summary>
''' Uma entrada do livro caixa: funcao "ADICIONAR" grava uma nova (do cliente codigoCliente, ou "0"
''' para nenhum), "EDITAR" altera a de codigoReferente. Com um código de cliente, o nome e a cidade
''' vêm do cadastro do cliente. Data no formato do livro caixa (aaaammdd, DataInvertida).
''' </summary>
Public Class FormlivrocaixaCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Codigo_Referente of the entry to edit. It is used in the WHERE of PreencherCampos and of the
    ''' UPDATE.
    ''' </summary>
    Dim strCodigoReferente As String = "0"
    ''' <summary>
    ''' The client code is kept as text. Val turns it into a number, so "0", "" and non-numeric text
    ''' all count as no client.
    ''' </summary>
    Dim strCodigoCliente As String = "0"
    ''' <summary>
    ''' btnOK treats every value other than "ADICIONAR" as an edit and runs the UPDATE.
    ''' </summary>
    Dim acao As String = ""

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist. The three values are stored for Load
    ''' and btnOK, which run later.
    ''' </summary>
    Public Sub New(ByVal codigoReferente As String, ByVal codigoCliente As String, ByVal funcao As String)
        InitializeComponent()
        strCodigoReferente = codigoReferente
        strCodigoCliente = codigoCliente
        acao = funcao
    End Sub

    Private Sub FormlivrocaixaCadastro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Today is the default date. PreencherCampos replaces it when it loads an entry with a
        ' readable date.
        DataDateTimePicker.Value = Today
        ' Order matters here. The client lookup runs after the entry is loaded, so for an edit
        ' with a client code, the client's current name and city replace the ones saved in the
        ' entry.
        If acao = "EDITAR" Then PreencherCampos()
        If Val(strCodigoCliente) > 0 Then PreencherCliente()
    End Sub

    ''' <summary>
    ''' Reads the entry with a DataReader and copies each column into its control. If no row
    ''' matches, the controls keep their defaults.
    ''' </summary>
    Private Sub PreencherCampos()
        Dim bancodados As New ClasseOleDb
        bancodados.Abrir()
        bancodados.ComandoSQL = "SELECT * FROM livrocaixa WHERE id_assinante = @id_assinante AND Codigo_Referente = @CodigoReferente"
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bancodados.AdicionaParametros("@CodigoReferente", strCodigoReferente)
        Try
            bancodados.rdrRegistro = bancodados.Comandos.ExecuteReader()
            If bancodados.rdrRegistro.Read() Then
                Dim data As String = bancodados.rdrRegistro("Data").ToString
                Try
                    ' The first four characters are the year, the next two the month and the last
                    ' two the day. A value DateSerial or the picker rejects is dropped by the
                    ' empty Catch, leaving Today.
                    DataDateTimePicker.Value = DateSerial(Val(Mid(data, 1, 4)), Val(Mid(data, 5, 2)), Val(Mid(data, 7, 2)))
                Catch ex As Exception
                End Try
                ClienteTextBox.Text = bancodados.rdrRegistro("Cliente").ToString
                CidadeTextBox.Text = bancodados.rdrRegistro("Cidade").ToString
                ReferenteTextBox.Text = bancodados.rdrRegistro("Referente").ToString
                VeterinarioTextBox.Text = bancodados.rdrRegistro("Veterinario").ToString
                ' Entrada, Saida and Haver are shown as the stored text, with no number
                ' formatting.
                EntradaTextBox.Text = bancodados.rdrRegistro("Entrada").ToString
                SaidaTextBox.Text = bancodados.rdrRegistro("Saida").ToString
                HaverTextBox.Text = bancodados.rdrRegistro("Haver").ToString
                FormaDePgtoComboBox.Text = bancodados.rdrRegistro("FormaDePgto").ToString
            End If
            bancodados.rdrRegistro.Close()
        Catch ex As Exception
            ' Any error from the query or a missing column is shown in full under this title.
            MsgBox(ex.ToString, , "Erro ao carregar campos")
        End Try
        bancodados.Fechar()
    End Sub

    ''' <summary>
    ''' Looks the client up by Codigo_Proprietario, the same code the entry stores, and fills only
    ''' name and city. With no match, both fields stay as they were.
    ''' </summary>
    Private Sub PreencherCliente()
        Dim bancodados As New ClasseOleDb
        bancodados.Abrir()
        bancodados.ComandoSQL = "SELECT NomeCompleto, Cidade FROM clientes WHERE id_assinante = @id_assinante AND Codigo_Proprietario = @CodigoCliente"
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bancodados.AdicionaParametros("@CodigoCliente", strCodigoCliente)
        Try
            bancodados.rdrRegistro = bancodados.Comandos.ExecuteReader()
            If bancodados.rdrRegistro.Read() Then
                ClienteTextBox.Text = bancodados.rdrRegistro("NomeCompleto").ToString
                CidadeTextBox.Text = bancodados.rdrRegistro("Cidade").ToString
            End If
            bancodados.rdrRegistro.Close()
        Catch ex As Exception
            MsgBox(ex.ToString, , "Erro ao carregar campos")
        End Try
        bancodados.Fechar()
    End Sub

    ''' <summary>
    ''' Picks one of two statements and adds the same parameter set for either. The form closes only
    ''' when ExecutaSQL reports success, so a failed save leaves the typed data on screen.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim bancodados As New ClasseOleDb
        Dim fechar As Boolean = False
        bancodados.Abrir()
        If acao = "ADICIONAR" Then
            ' The new entry is linked to its client through Codigo_Proprietario. Codigo_Referente
            ' is not among the inserted columns.
            bancodados.ComandoSQL = "INSERT INTO livrocaixa (id_assinante, Codigo_Proprietario, Data, Cliente, Cidade, Referente, Veterinario, Entrada, Saida, Haver, FormaDePgto) " & _
                "VALUES (@id_assinante, @Codigo_Proprietario, @Data, @Cliente, @Cidade, @Referente, @Veterinario, @Entrada, @Saida, @Haver, @FormaDePgto)"
        Else
            ' The UPDATE never changes Codigo_Proprietario and touches only this subscriber's
            ' entry with this Codigo_Referente.
            bancodados.ComandoSQL = "UPDATE livrocaixa SET Data = @Data, Cliente = @Cliente, Cidade = @Cidade, Referente = @Referente, Veterinario = @Veterinario, " & _
                "Entrada = @Entrada, Saida = @Saida, Haver = @Haver, FormaDePgto = @FormaDePgto WHERE id_assinante = @id_assinante AND Codigo_Referente = @Codigo_Referente"
        End If
        bancodados.CriaComandoSQL()
        bancodados.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' Val turns the client code into a number, so an entry with no client stores 0.
        bancodados.AdicionaParametros("@Codigo_Proprietario", Val(strCodigoCliente))
        bancodados.AdicionaParametros("@Codigo_Referente", strCodigoReferente)
        ' DataInvertida produces the stored date text that PreencherCampos later splits back into
        ' year, month and day.
        bancodados.AdicionaParametros("@Data", rotinas.DataInvertida(DataDateTimePicker.Value, False))
        bancodados.AdicionaParametros("@Cliente", ClienteTextBox.Text)
        bancodados.AdicionaParametros("@Cidade", CidadeTextBox.Text)
        bancodados.AdicionaParametros("@Referente", ReferenteTextBox.Text)
        bancodados.AdicionaParametros("@Veterinario", VeterinarioTextBox.Text)
        ' The amounts are sent as the text typed, not converted to numbers.
        bancodados.AdicionaParametros("@Entrada", EntradaTextBox.Text)
        bancodados.AdicionaParametros("@Saida", SaidaTextBox.Text)
        bancodados.AdicionaParametros("@Haver", HaverTextBox.Text)
        bancodados.AdicionaParametros("@FormaDePgto", FormaDePgtoComboBox.Text)
        If bancodados.ExecutaSQL Then
            If acao = "ADICIONAR" Then
                MsgBox("Registro adicionado com sucesso", , "Livro Caixa - Cadastro")
            Else
                MsgBox("Registro editado com sucesso", , "Livro Caixa - Cadastro")
            End If
            ' The flag delays Close until after Fechar, so the connection is released before the
            ' form goes away.
            fechar = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        bancodados.Fechar()
        If fechar Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class

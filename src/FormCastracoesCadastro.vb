''' <summary>
''' Registra uma castração do animal em castracoes (as colunas de ClasseOleDb.Campos26): a data
''' prevista, a data em que foi feita (se já foi), a data do cadastro e observações.
''' </summary>
Public Class FormCastracoesCadastro
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Only the animal code from the constructor is kept. The id and action arguments are not
    ''' stored, so OK always inserts a new row.
    ''' </summary>
    Dim strCodigoAnimal As String

    ''' <summary>A ficha do animal abre com ("0", animal, "ADICIONAR"): esta janela registra uma castração nova.</summary>
    Public Sub New(ByVal id As String, ByVal codAnimal As String, ByVal xAcao As String)
        InitializeComponent()
        strCodigoAnimal = codAnimal
    End Sub

    Private Sub FormCastracoesCadastro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        conexao.ComandoSQL = "SELECT animais.NomeAnimal, clientes.NomeCompleto FROM animais " & _
            "LEFT JOIN clientes ON clientes.Codigo_Proprietario = animais.Codigo_Proprietario " & _
            "WHERE animais.id_assinante = @id_assinante AND animais.Codigo_Animal = @Codigo_Animal"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        ' A reader fetches the animal and owner names. If no row matches, the label keeps its
        ' designer text.
        conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
        If conexao.rdrRegistro.Read() Then
            LabelAnimal.Text = "Proprietário: " & conexao.rdrRegistro("NomeCompleto").ToString & "    Animal: " & conexao.rdrRegistro("NomeAnimal").ToString
        End If
        conexao.Fechar()
        ' Both pickers start on today, so an unchanged form records today as the planned date.
        DataPrevistaPicker.Value = Today
        DataCastracaoPicker.Value = Today
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnFechar As Boolean = False
        ' The quota check for castracoes runs before any connection is opened, and a refusal
        ' leaves the form open.
        If Not rotinas.PodeCadastrar("castracoes") Then Exit Sub
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        conexao.ComandoSQL = "INSERT INTO castracoes (Codigo_Animal, DataCastracao, DataPrevista, DataCadastro, Obs, id_assinante) " & _
            "VALUES (@Codigo_Animal, @DataCastracao, @DataPrevista, @DataCadastro, @Obs, @id_assinante)"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        ' Ainda não feita, a castração fica sem DataCastracao.
        conexao.AdicionaParametros("@DataCastracao", If(RealizadaCheckBox.Checked, rotinas.DataInvertida(DataCastracaoPicker.Value, False), ""))
        conexao.AdicionaParametros("@DataPrevista", rotinas.DataInvertida(DataPrevistaPicker.Value, False))
        ' DataCadastro is always today, whatever the pickers show.
        conexao.AdicionaParametros("@DataCadastro", rotinas.DataInvertida(Today, False))
        conexao.AdicionaParametros("@Obs", ObsTextBox.Text)
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        If conexao.ExecutaSQL Then
            MsgBox("Castração registrada", , "Castrações")
            blnFechar = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        conexao.Fechar()
        ' The window closes only after the connection is closed and only when the insert
        ' succeeded; after a failure it stays open with the typed data.
        If blnFechar Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class

' Opens an animal record for adding or editing, using the animal id, owner id and action string
' that the constructor stores. On load, the form clears its fields and fills its lists: photos
' come from image files in the application's Arquivos\BMP folder, and the veterinarian, agreement,
' print, vaccine, species and breed lists come from the configuration and the database. The action
' string then picks add or edit mode, and the dependent tables and the owner label are loaded
' last.
Imports System.IO.Directory
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient.MySqlConnection


Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label

    Public Sub New(ByVal id_Animal As String, ByVal id_Prop As String, ByVal xAcao As String)

        ' Esta chamada é obrigatória pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        strCodigoAnimal = id_Animal
        strCodigoCliente = id_Prop
        acao = xAcao

    End Sub

    Private Sub FormCadanimais_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim strsql As String
        Dim DadosConfig As ClasseRotinasDiversas.DadosConfig = New ClasseRotinasDiversas.DadosConfig
        Dim ClasseRotinas As ClasseRotinasDiversas = New ClasseRotinasDiversas

        ClasseRotinas = New ClasseRotinasDiversas
        ClasseRotinas.LimparCampos(Me)
        Mensagem("Utilize duplo clique do mouse para preenchimento automático de campos - Tecle em GRAVAR para salvar alterações.")
        SalvoAlteracoes = "N"
        Me.TabControlanimais.SelectedIndex = 0
        For Each arquivo As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath & "\Arquivos\BMP")
            ' Scans backwards from five characters before the end to find the last backslash, then
            ' keeps only the file name. A file qualifies when the two characters at Length-5 are
            ' "FT", ignoring case. For "C:\a\dogFT.bmp" (14 characters), positions 9 and 10 hold
            ' "FT", so "dogFT.bmp" is added.
            For i As Integer = 5 To arquivo.Length
                ' When i reaches the full length, Mid gets a start of 0 and throws; the empty
                ' Catch ignores that.
                Try
                    If Mid(arquivo, arquivo.Length - i, 1) = "\" And Mid(arquivo, arquivo.Length - 5, 2).ToUpper = "FT" Then
                        FotoAnimalComboBox.Items.Add(Mid(arquivo, arquivo.Length - i + 1))
                        Exit For
                    End If
                Catch ex As Exception

                End Try
            Next
        Next

        CarregaFoto()

        DadosConfig = ClasseRotinas.CarregaConfig

        ' The first veterinarian is always added, in upper case; the second and third are added
        ' only when not empty, with their case unchanged.
        VeterinarioComboBox.Items.Add(DadosConfig.Vet1.ToUpper)
        If DadosConfig.Vet2.Length > 0 Then
            VeterinarioComboBox.Items.Add(DadosConfig.Vet2)
        End If
        If DadosConfig.Vet3.Length > 0 Then
            VeterinarioComboBox.Items.Add(DadosConfig.Vet3)
        End If

        ClasseRotinas.CarregaCombo(ConvenioComboBox, "SELECT Convenio, Codigo_Convenio FROM convenios WHERE id_assinante = " & Id_do_Assinante)
        ClasseRotinas.CarregaCombo(ComboBoxImpressos, "SELECT nome, id_impresso FROM impressos WHERE id_assinante = " & Id_do_Assinante & " ORDER BY nome")

        ' One array feeds all four vaccine lists. Each AddRange has its own Try, so a failure on
        ' one list does not skip the others.
        Dim vacinas() As String = ClasseRotinas.CriaVetorCampo("vacinas", "vacina", True)

        Try
            ProximaVacina1ComboBox.Items.AddRange(vacinas)
        Catch ex As Exception

        End Try
        Try
            ProximaVacina2ComboBox.Items.AddRange(vacinas)
        Catch ex As Exception

        End Try
        Try
            UltimaVacina1ComboBox.Items.AddRange(vacinas)
        Catch ex As Exception

        End Try
        Try
            UltimaVacina2ComboBox.Items.AddRange(vacinas)
        Catch ex As Exception

        End Try


        ' Faz Carga dos dados de Especie
        strsql = "SELECT DISTINCT Especie, 0 FROM racas ORDER BY ESPECIE"
        ClasseRotinas.CarregaCombo(EspecieComboBox, strsql)

        ' Faz carga dos dados de RACA
        strsql = "SELECT Raca, Codigo_Raca FROM racas WHERE Especie = '" & EspecieComboBox.Text.Replace("\", "\\").Replace("'", "''") & "' ORDER BY Raca"
        ClasseRotinas.CarregaCombo(RacaComboBox, strsql)
        CarregarAnexos()
        Call PreencherDiaMesAno(False)

        ' TABELA ADD e ADICIONAR MAIS 
        If acao <> "ADICIONAR" Then
            Mensagem("Edição de registro - Utilize duplo clique do mouse para preenchimento automático de campos - Tecle em GRAVAR para salvar alterações.")
        End If

        ' After adding, execution still falls through to the checks below.
        If acao = "ADICIONARNOVOPROPRIETARIO" Then
            Call Adicionar(False)
        End If
        ' An edit request with animal id "0" is treated as an add. The action is rewritten to
        ' "ADICIONAR", so later code sees plain add mode, and the owner's data is filled in again
        ' after the fields are cleared.
        If acao = "ADICIONARMAIS" Or (acao = "EDITAR" And strCodigoAnimal = "0") Then
            acao = "ADICIONAR"
            strCodigoAnimal = "0"
            ClasseRotinas.LimparCampos(Me)
            Call PreencherDadosDoProprietario()
            Mensagem("Adição de registro - Utilize duplo clique do mouse para preenchimento automático de campos - Tecle em GRAVAR para salvar alterações.")
            Call Desbloquear()
            Call PreencheTabelaanimais()
        Else
            If acao = "EDITAR" And strCodigoAnimal <> 0 Then
                acao = "EDITAR"
                Mensagem("Edição de regristro - Utilize duplo clique do mouse para preenchimento automático de campos - Tecle em GRAVAR para salvar alterações.")
                Call PreencherDados()
                Call PreencheTabelaanimais()
                Call EditarRegistro()
            End If

        End If
        ' These tables load after the mode is chosen, whichever branch ran.
        Call CarregaTabelaVacAplic()
        Call CarregaTabelaRelatFinanc()
        Call CarregaTabelaHotel()
        Call CarregaTabelaTosa()
        Call PreencheLabelProp()
    End Sub

    Dim acao As String = ""
    Public SalvoAlteracoes As String = "N"

    ''' <summary>
    ''' Folder for animal photos, inside the same Arquivos\BMP tree that is scanned on load.
    ''' </summary>
    Dim DiretorioFotos As String = My.Application.Info.DirectoryPath & "\Arquivos\BMP\fotos"


End Class

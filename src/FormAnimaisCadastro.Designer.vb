Partial Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnimaisCadastro))
        Dim NomeAnimalLabel As System.Windows.Forms.Label
        Dim SexoLabel As System.Windows.Forms.Label
        Dim EspecieLabel As System.Windows.Forms.Label
        Dim RacaLabel As System.Windows.Forms.Label
        Dim PesoLabel As System.Windows.Forms.Label
        Dim PelagemLabel As System.Windows.Forms.Label
        Dim IdentificacaoLabel As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim VeterinarioLabel As System.Windows.Forms.Label
        Dim CreditoLabel As System.Windows.Forms.Label
        Dim RelatFinanceiroLabel As System.Windows.Forms.Label
        Dim ConvenioLabel As System.Windows.Forms.Label
        Dim RelatorioDevacinasLabel As System.Windows.Forms.Label
        Dim RetornoParaLabel As System.Windows.Forms.Label
        Dim RelatorioClinicoLabel As System.Windows.Forms.Label
        Dim DataRetornoLabel As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim CategoriaLabel As System.Windows.Forms.Label
        Dim LembreteLabel As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim CPFLabel As System.Windows.Forms.Label
        Dim CidadeLabel As System.Windows.Forms.Label
        Dim EstadoLabel As System.Windows.Forms.Label
        Dim EnderecoLabel As System.Windows.Forms.Label
        Dim EndComercialLabel As System.Windows.Forms.Label
        Dim BairroLabel As System.Windows.Forms.Label
        Dim cepLabel As System.Windows.Forms.Label
        Dim FoneLabel As System.Windows.Forms.Label
        Dim UltimaVacina1Label As System.Windows.Forms.Label
        Dim ProximaVacina1Label As System.Windows.Forms.Label
        Dim DataDaUltimaVacina1Label As System.Windows.Forms.Label
        Dim DataDaProximaVacina1Label As System.Windows.Forms.Label
        Dim UltimaVacina2Label As System.Windows.Forms.Label
        Dim DataDaUltimaVacina2Label As System.Windows.Forms.Label
        Dim DataDaProximaVacina2Label As System.Windows.Forms.Label
        Dim ProximaVacina2Label As System.Windows.Forms.Label
        Me.TabPageAnimal = New System.Windows.Forms.TabPage()
        Me.LabelNomeProp0 = New System.Windows.Forms.Label()
        Me.btnCastracoes = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuperficieCorporeaTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.EspecieComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbAnos = New System.Windows.Forms.ComboBox()
        Me.txtIdade = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FotoAnimalComboBox = New System.Windows.Forms.ComboBox()
        Me.PelagemComboBox = New System.Windows.Forms.ComboBox()
        Me.ObitoCheckBox = New System.Windows.Forms.CheckBox()
        Me.RacaComboBox = New System.Windows.Forms.ComboBox()
        Me.NomeAnimalTextBox = New System.Windows.Forms.TextBox()
        Me.SexoTextBox = New System.Windows.Forms.TextBox()
        Me.NascDiaTextBox = New System.Windows.Forms.TextBox()
        Me.NascMesTextBox = New System.Windows.Forms.TextBox()
        Me.NascAnoTextBox = New System.Windows.Forms.TextBox()
        Me.PesoTextBox = New System.Windows.Forms.TextBox()
        Me.IdentificacaoTextBox = New System.Windows.Forms.TextBox()
        Me.FotoAnimalPictureBox = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LabelNomeProp4 = New System.Windows.Forms.Label()
        Me.CreditoTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ButtonRelatAtend = New System.Windows.Forms.Button()
        Me.ButtonExcluiLivroCaixa = New System.Windows.Forms.Button()
        Me.ButtonCadastraLivroCaixa = New System.Windows.Forms.Button()
        Me.ButtonEditaLivroCaixa = New System.Windows.Forms.Button()
        Me.DataGridViewRelatFinanc = New System.Windows.Forms.DataGridView()
        Me.LabelNomeProp5 = New System.Windows.Forms.Label()
        Me.LabelSaldoRS = New System.Windows.Forms.Label()
        Me.LabelDividaEm = New System.Windows.Forms.Label()
        Me.ConvenioComboBox = New System.Windows.Forms.ComboBox()
        Me.FormaPagComboBox = New System.Windows.Forms.ComboBox()
        Me.DataDividaTextBox = New System.Windows.Forms.TextBox()
        Me.SaldoDevedorTextBox = New System.Windows.Forms.TextBox()
        Me.DevedorCheckBox = New System.Windows.Forms.CheckBox()
        Me.VeterinarioComboBox = New System.Windows.Forms.ComboBox()
        Me.RelatFinanceiroTextBox = New System.Windows.Forms.TextBox()
        Me.DataAlteracaoTextBox = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ButtonVacExcluir = New System.Windows.Forms.Button()
        Me.ButtonVacAdicionar = New System.Windows.Forms.Button()
        Me.ButtonVacAplicEditar = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnCalendario2 = New System.Windows.Forms.Button()
        Me.DataDaProximaVacina2TextBox = New System.Windows.Forms.TextBox()
        Me.ProximaVacina2ComboBox = New System.Windows.Forms.ComboBox()
        Me.UltimaVacina2ComboBox = New System.Windows.Forms.ComboBox()
        Me.DataDaUltimaVacina2TextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnCalendario1 = New System.Windows.Forms.Button()
        Me.DataDaProximaVacina1TextBox = New System.Windows.Forms.TextBox()
        Me.ProximaVacina1ComboBox = New System.Windows.Forms.ComboBox()
        Me.UltimaVacina1ComboBox = New System.Windows.Forms.ComboBox()
        Me.DataDaUltimaVacina1TextBox = New System.Windows.Forms.TextBox()
        Me.LabelNomeProp2 = New System.Windows.Forms.Label()
        Me.DataGridViewRelatVac = New System.Windows.Forms.DataGridView()
        Me.VacinaAplicadaDomicilioCheckBox = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnHotelExcluir = New System.Windows.Forms.Button()
        Me.btnHotelAdicionar = New System.Windows.Forms.Button()
        Me.btnHotelEditar = New System.Windows.Forms.Button()
        Me.DataGridViewHotel = New System.Windows.Forms.DataGridView()
        Me.LabelNomeProp3 = New System.Windows.Forms.Label()
        Me.RetornoParaTextBox = New System.Windows.Forms.TextBox()
        Me.DataRetornoTextBox = New System.Windows.Forms.TextBox()
        Me.TabControlanimais = New System.Windows.Forms.TabControl()
        Me.TabPageProprietario = New System.Windows.Forms.TabPage()
        Me.GroupBoxProprietario = New System.Windows.Forms.GroupBox()
        Me.ClienteBanhoTosaCheckBox = New System.Windows.Forms.CheckBox()
        Me.CategoriaTextBox = New System.Windows.Forms.TextBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LembreteTextBox = New System.Windows.Forms.TextBox()
        Me.NomeCompletoTextBox = New System.Windows.Forms.TextBox()
        Me.CPFTextBox = New System.Windows.Forms.TextBox()
        Me.CidadeTextBox = New System.Windows.Forms.TextBox()
        Me.EstadoTextBox = New System.Windows.Forms.TextBox()
        Me.EnderecoTextBox = New System.Windows.Forms.TextBox()
        Me.EndComercialTextBox = New System.Windows.Forms.TextBox()
        Me.BairroTextBox = New System.Windows.Forms.TextBox()
        Me.cepTextBox = New System.Windows.Forms.TextBox()
        Me.FoneTextBox = New System.Windows.Forms.TextBox()
        Me.TabPageAnamnese = New System.Windows.Forms.TabPage()
        Me.btnHoraMarcada = New System.Windows.Forms.Button()
        Me.LabelNomeProp1 = New System.Windows.Forms.Label()
        Me.RelatorioClinicoTextBox = New System.Windows.Forms.TextBox()
        Me.TabPageAnexos = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnVisualizarImpresso = New System.Windows.Forms.Button()
        Me.ComboBoxImpressos = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnExcluirImagem = New System.Windows.Forms.Button()
        Me.btnInserirImagem = New System.Windows.Forms.Button()
        Me.btnVisualizarImagem = New System.Windows.Forms.Button()
        Me.ComboBoxImagens = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnExcluirAnexo = New System.Windows.Forms.Button()
        Me.btnInserirAnexo = New System.Windows.Forms.Button()
        Me.BtnVisualizarAnexo = New System.Windows.Forms.Button()
        Me.ComboBoxAnexos = New System.Windows.Forms.ComboBox()
        Me.TabPageTabela = New System.Windows.Forms.TabPage()
        Me.GroupBoxanimais = New System.Windows.Forms.GroupBox()
        Me.btnProximo = New System.Windows.Forms.Button()
        Me.btnAnterior = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.AnimaisTextBox = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdicionarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdicionarMaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GravarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlterarProprietárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CEPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpressosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarteiraDevacinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarteiraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreencherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescartávelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RaivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtestadoVacRaivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartidaVacRaivaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VencimentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VencimentoCopiarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReciboToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotaPromissóriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CobrançaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HonoráriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CartaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JudicialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComNotaPromissóriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SemNotaPromissóriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtestadoDevacinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CirurgiasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EutanásiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VencimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnderecementoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemetenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtestadoDeSaúdeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HemogramasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HemogramaCaesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HemogramaGatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AuxDeAnamneseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.receitasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.medicamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DietaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExLaboratóriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DosesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaDeHonoráriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.livrocaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatóriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.vacinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnexosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcluirImagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SobreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.pnlMensagens = New System.Windows.Forms.Panel()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAdicionarProprietario = New System.Windows.Forms.Button()
        Me.btncep = New System.Windows.Forms.Button()
        Me.btnAdicionarMais = New System.Windows.Forms.Button()
        Me.btnTabHonor = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnGravar = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnRelatFinac = New System.Windows.Forms.Button()
        Me.btnLivoCaixa = New System.Windows.Forms.Button()
        Me.btnEmailVac = New System.Windows.Forms.Button()
        Me.btnPreencCartVac = New System.Windows.Forms.Button()
        Me.btnExLab = New System.Windows.Forms.Button()
        Me.btnpetshop = New System.Windows.Forms.Button()
        Me.btnAuxAnam = New System.Windows.Forms.Button()
        Me.btnDieta = New System.Windows.Forms.Button()
        Me.btnEstudos = New System.Windows.Forms.Button()
        Me.btnReceituario = New System.Windows.Forms.Button()
        Me.btnDoses = New System.Windows.Forms.Button()
        Me.btnmedicamentos = New System.Windows.Forms.Button()
        Me.btnRelatorios = New System.Windows.Forms.Button()
        Me.btnTosaExcluir = New System.Windows.Forms.Button()
        Me.btnTosaCadastrar = New System.Windows.Forms.Button()
        Me.btnTosaEditar = New System.Windows.Forms.Button()
        Me.DataGridViewTosa = New System.Windows.Forms.DataGridView()
        Me.btnTosaExcel = New System.Windows.Forms.Button()
        Me.btnHotelExcel = New System.Windows.Forms.Button()
        NomeAnimalLabel = New System.Windows.Forms.Label()
        SexoLabel = New System.Windows.Forms.Label()
        EspecieLabel = New System.Windows.Forms.Label()
        RacaLabel = New System.Windows.Forms.Label()
        PesoLabel = New System.Windows.Forms.Label()
        PelagemLabel = New System.Windows.Forms.Label()
        IdentificacaoLabel = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        VeterinarioLabel = New System.Windows.Forms.Label()
        CreditoLabel = New System.Windows.Forms.Label()
        RelatFinanceiroLabel = New System.Windows.Forms.Label()
        ConvenioLabel = New System.Windows.Forms.Label()
        RelatorioDevacinasLabel = New System.Windows.Forms.Label()
        RetornoParaLabel = New System.Windows.Forms.Label()
        RelatorioClinicoLabel = New System.Windows.Forms.Label()
        DataRetornoLabel = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        CategoriaLabel = New System.Windows.Forms.Label()
        LembreteLabel = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        CPFLabel = New System.Windows.Forms.Label()
        CidadeLabel = New System.Windows.Forms.Label()
        EstadoLabel = New System.Windows.Forms.Label()
        EnderecoLabel = New System.Windows.Forms.Label()
        EndComercialLabel = New System.Windows.Forms.Label()
        BairroLabel = New System.Windows.Forms.Label()
        cepLabel = New System.Windows.Forms.Label()
        FoneLabel = New System.Windows.Forms.Label()
        UltimaVacina1Label = New System.Windows.Forms.Label()
        ProximaVacina1Label = New System.Windows.Forms.Label()
        DataDaUltimaVacina1Label = New System.Windows.Forms.Label()
        DataDaProximaVacina1Label = New System.Windows.Forms.Label()
        UltimaVacina2Label = New System.Windows.Forms.Label()
        DataDaUltimaVacina2Label = New System.Windows.Forms.Label()
        DataDaProximaVacina2Label = New System.Windows.Forms.Label()
        ProximaVacina2Label = New System.Windows.Forms.Label()
        Me.TabPageAnimal.SuspendLayout()
        CType(Me.FotoAnimalPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridViewRelatFinanc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridViewRelatVac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridViewHotel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlanimais.SuspendLayout()
        Me.TabPageProprietario.SuspendLayout()
        Me.GroupBoxProprietario.SuspendLayout()
        Me.TabPageAnamnese.SuspendLayout()
        Me.TabPageAnexos.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPageTabela.SuspendLayout()
        Me.GroupBoxanimais.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlMensagens.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DataGridViewTosa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NomeAnimalLabel
        '
        NomeAnimalLabel.AutoSize = True
        NomeAnimalLabel.Location = New System.Drawing.Point(53, 67)
        NomeAnimalLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        NomeAnimalLabel.Name = "NomeAnimalLabel"
        NomeAnimalLabel.Size = New System.Drawing.Size(127, 20)
        NomeAnimalLabel.TabIndex = 136
        NomeAnimalLabel.Text = "Nome do animal:"
        '
        'SexoLabel
        '
        SexoLabel.AutoSize = True
        SexoLabel.Location = New System.Drawing.Point(53, 232)
        SexoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        SexoLabel.Name = "SexoLabel"
        SexoLabel.Size = New System.Drawing.Size(49, 20)
        SexoLabel.TabIndex = 138
        SexoLabel.Text = "Sexo:"
        '
        'EspecieLabel
        '
        EspecieLabel.AutoSize = True
        EspecieLabel.Location = New System.Drawing.Point(53, 105)
        EspecieLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        EspecieLabel.Name = "EspecieLabel"
        EspecieLabel.Size = New System.Drawing.Size(70, 20)
        EspecieLabel.TabIndex = 146
        EspecieLabel.Text = "Espécie:"
        '
        'RacaLabel
        '
        RacaLabel.AutoSize = True
        RacaLabel.Location = New System.Drawing.Point(53, 145)
        RacaLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        RacaLabel.Name = "RacaLabel"
        RacaLabel.Size = New System.Drawing.Size(51, 20)
        RacaLabel.TabIndex = 148
        RacaLabel.Text = "Raça:"
        '
        'PesoLabel
        '
        PesoLabel.AutoSize = True
        PesoLabel.Location = New System.Drawing.Point(304, 232)
        PesoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        PesoLabel.Name = "PesoLabel"
        PesoLabel.Size = New System.Drawing.Size(49, 20)
        PesoLabel.TabIndex = 150
        PesoLabel.Text = "Peso:"
        '
        'PelagemLabel
        '
        PelagemLabel.AutoSize = True
        PelagemLabel.Location = New System.Drawing.Point(53, 191)
        PelagemLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        PelagemLabel.Name = "PelagemLabel"
        PelagemLabel.Size = New System.Drawing.Size(75, 20)
        PelagemLabel.TabIndex = 152
        PelagemLabel.Text = "Pelagem:"
        '
        'IdentificacaoLabel
        '
        IdentificacaoLabel.AutoSize = True
        IdentificacaoLabel.Location = New System.Drawing.Point(365, 67)
        IdentificacaoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        IdentificacaoLabel.Name = "IdentificacaoLabel"
        IdentificacaoLabel.Size = New System.Drawing.Size(80, 20)
        IdentificacaoLabel.TabIndex = 154
        IdentificacaoLabel.Text = "Microchip:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(316, 58)
        Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(31, 20)
        Label5.TabIndex = 169
        Label5.Text = "em"
        '
        'VeterinarioLabel
        '
        VeterinarioLabel.AutoSize = True
        VeterinarioLabel.Location = New System.Drawing.Point(26, 101)
        VeterinarioLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        VeterinarioLabel.Name = "VeterinarioLabel"
        VeterinarioLabel.Size = New System.Drawing.Size(90, 20)
        VeterinarioLabel.TabIndex = 160
        VeterinarioLabel.Text = "Veterinário:"
        '
        'CreditoLabel
        '
        CreditoLabel.AutoSize = True
        CreditoLabel.Location = New System.Drawing.Point(26, 58)
        CreditoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        CreditoLabel.Name = "CreditoLabel"
        CreditoLabel.Size = New System.Drawing.Size(106, 20)
        CreditoLabel.TabIndex = 161
        CreditoLabel.Text = "Recebido R$:"
        '
        'RelatFinanceiroLabel
        '
        RelatFinanceiroLabel.AutoSize = True
        RelatFinanceiroLabel.Location = New System.Drawing.Point(26, 131)
        RelatFinanceiroLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        RelatFinanceiroLabel.Name = "RelatFinanceiroLabel"
        RelatFinanceiroLabel.Size = New System.Drawing.Size(133, 20)
        RelatFinanceiroLabel.TabIndex = 163
        RelatFinanceiroLabel.Text = "Relat. Financeiro:"
        '
        'ConvenioLabel
        '
        ConvenioLabel.AutoSize = True
        ConvenioLabel.Location = New System.Drawing.Point(710, 60)
        ConvenioLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        ConvenioLabel.Name = "ConvenioLabel"
        ConvenioLabel.Size = New System.Drawing.Size(79, 20)
        ConvenioLabel.TabIndex = 165
        ConvenioLabel.Text = "Convênio:"
        '
        'RelatorioDevacinasLabel
        '
        RelatorioDevacinasLabel.AutoSize = True
        RelatorioDevacinasLabel.Location = New System.Drawing.Point(712, 36)
        RelatorioDevacinasLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        RelatorioDevacinasLabel.Name = "RelatorioDevacinasLabel"
        RelatorioDevacinasLabel.Size = New System.Drawing.Size(156, 20)
        RelatorioDevacinasLabel.TabIndex = 210
        RelatorioDevacinasLabel.Text = "Relatório de vacinas:"
        '
        'RetornoParaLabel
        '
        RetornoParaLabel.AutoSize = True
        RetornoParaLabel.Location = New System.Drawing.Point(357, 311)
        RetornoParaLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        RetornoParaLabel.Name = "RetornoParaLabel"
        RetornoParaLabel.Size = New System.Drawing.Size(50, 20)
        RetornoParaLabel.TabIndex = 168
        RetornoParaLabel.Text = " Para:"
        '
        'RelatorioClinicoLabel
        '
        RelatorioClinicoLabel.AutoSize = True
        RelatorioClinicoLabel.Location = New System.Drawing.Point(19, 6)
        RelatorioClinicoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        RelatorioClinicoLabel.Name = "RelatorioClinicoLabel"
        RelatorioClinicoLabel.Size = New System.Drawing.Size(127, 20)
        RelatorioClinicoLabel.TabIndex = 164
        RelatorioClinicoLabel.Text = "Relatório Clínico:"
        '
        'DataRetornoLabel
        '
        DataRetornoLabel.AutoSize = True
        DataRetornoLabel.Location = New System.Drawing.Point(34, 311)
        DataRetornoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DataRetornoLabel.Name = "DataRetornoLabel"
        DataRetornoLabel.Size = New System.Drawing.Size(97, 20)
        DataRetornoLabel.TabIndex = 166
        DataRetornoLabel.Text = "Retorno em:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(455, 232)
        Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(28, 20)
        Label6.TabIndex = 227
        Label6.Text = "Kg"
        '
        'CategoriaLabel
        '
        CategoriaLabel.AutoSize = True
        CategoriaLabel.Location = New System.Drawing.Point(702, 177)
        CategoriaLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        CategoriaLabel.Name = "CategoriaLabel"
        CategoriaLabel.Size = New System.Drawing.Size(55, 20)
        CategoriaLabel.TabIndex = 159
        CategoriaLabel.Text = "Score:"
        '
        'LembreteLabel
        '
        LembreteLabel.AutoSize = True
        LembreteLabel.Location = New System.Drawing.Point(27, 180)
        LembreteLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        LembreteLabel.Name = "LembreteLabel"
        LembreteLabel.Size = New System.Drawing.Size(81, 20)
        LembreteLabel.TabIndex = 152
        LembreteLabel.Text = "Lembrete:"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(27, 20)
        Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(55, 20)
        Label8.TabIndex = 134
        Label8.Text = "Nome:"
        '
        'CPFLabel
        '
        CPFLabel.AutoSize = True
        CPFLabel.Location = New System.Drawing.Point(846, 20)
        CPFLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        CPFLabel.Name = "CPFLabel"
        CPFLabel.Size = New System.Drawing.Size(44, 20)
        CPFLabel.TabIndex = 136
        CPFLabel.Text = "CPF:"
        '
        'CidadeLabel
        '
        CidadeLabel.AutoSize = True
        CidadeLabel.Location = New System.Drawing.Point(27, 60)
        CidadeLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        CidadeLabel.Name = "CidadeLabel"
        CidadeLabel.Size = New System.Drawing.Size(63, 20)
        CidadeLabel.TabIndex = 138
        CidadeLabel.Text = "Cidade:"
        '
        'EstadoLabel
        '
        EstadoLabel.AutoSize = True
        EstadoLabel.Location = New System.Drawing.Point(386, 55)
        EstadoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        EstadoLabel.Name = "EstadoLabel"
        EstadoLabel.Size = New System.Drawing.Size(18, 20)
        EstadoLabel.TabIndex = 140
        EstadoLabel.Text = "_"
        '
        'EnderecoLabel
        '
        EnderecoLabel.AutoSize = True
        EnderecoLabel.Location = New System.Drawing.Point(484, 60)
        EnderecoLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        EnderecoLabel.Name = "EnderecoLabel"
        EnderecoLabel.Size = New System.Drawing.Size(82, 20)
        EnderecoLabel.TabIndex = 142
        EnderecoLabel.Text = "Endereço:"
        '
        'EndComercialLabel
        '
        EndComercialLabel.AutoSize = True
        EndComercialLabel.Location = New System.Drawing.Point(27, 140)
        EndComercialLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        EndComercialLabel.Name = "EndComercialLabel"
        EndComercialLabel.Size = New System.Drawing.Size(120, 20)
        EndComercialLabel.TabIndex = 144
        EndComercialLabel.Text = "End. Comercial:"
        '
        'BairroLabel
        '
        BairroLabel.AutoSize = True
        BairroLabel.Location = New System.Drawing.Point(27, 100)
        BairroLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        BairroLabel.Name = "BairroLabel"
        BairroLabel.Size = New System.Drawing.Size(55, 20)
        BairroLabel.TabIndex = 146
        BairroLabel.Text = "Bairro:"
        '
        'cepLabel
        '
        cepLabel.AutoSize = True
        cepLabel.Location = New System.Drawing.Point(414, 100)
        cepLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        cepLabel.Name = "cepLabel"
        cepLabel.Size = New System.Drawing.Size(45, 20)
        cepLabel.TabIndex = 148
        cepLabel.Text = "CEP:"
        '
        'FoneLabel
        '
        FoneLabel.AutoSize = True
        FoneLabel.Location = New System.Drawing.Point(694, 100)
        FoneLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        FoneLabel.Name = "FoneLabel"
        FoneLabel.Size = New System.Drawing.Size(50, 20)
        FoneLabel.TabIndex = 150
        FoneLabel.Text = "Fone:"
        '
        'UltimaVacina1Label
        '
        UltimaVacina1Label.AutoSize = True
        UltimaVacina1Label.Location = New System.Drawing.Point(323, 30)
        UltimaVacina1Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        UltimaVacina1Label.Name = "UltimaVacina1Label"
        UltimaVacina1Label.Size = New System.Drawing.Size(72, 20)
        UltimaVacina1Label.TabIndex = 206
        UltimaVacina1Label.Text = "aplicado:"
        '
        'ProximaVacina1Label
        '
        ProximaVacina1Label.AutoSize = True
        ProximaVacina1Label.Location = New System.Drawing.Point(323, 69)
        ProximaVacina1Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        ProximaVacina1Label.Name = "ProximaVacina1Label"
        ProximaVacina1Label.Size = New System.Drawing.Size(95, 20)
        ProximaVacina1Label.TabIndex = 207
        ProximaVacina1Label.Text = "para aplicar:"
        '
        'DataDaUltimaVacina1Label
        '
        DataDaUltimaVacina1Label.AutoSize = True
        DataDaUltimaVacina1Label.Location = New System.Drawing.Point(13, 28)
        DataDaUltimaVacina1Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DataDaUltimaVacina1Label.Name = "DataDaUltimaVacina1Label"
        DataDaUltimaVacina1Label.Size = New System.Drawing.Size(37, 20)
        DataDaUltimaVacina1Label.TabIndex = 208
        DataDaUltimaVacina1Label.Text = "Em:"
        '
        'DataDaProximaVacina1Label
        '
        DataDaProximaVacina1Label.AutoSize = True
        DataDaProximaVacina1Label.Location = New System.Drawing.Point(11, 69)
        DataDaProximaVacina1Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DataDaProximaVacina1Label.Name = "DataDaProximaVacina1Label"
        DataDaProximaVacina1Label.Size = New System.Drawing.Size(95, 20)
        DataDaProximaVacina1Label.TabIndex = 209
        DataDaProximaVacina1Label.Text = "retornar em:"
        '
        'UltimaVacina2Label
        '
        UltimaVacina2Label.AutoSize = True
        UltimaVacina2Label.Location = New System.Drawing.Point(324, 32)
        UltimaVacina2Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        UltimaVacina2Label.Name = "UltimaVacina2Label"
        UltimaVacina2Label.Size = New System.Drawing.Size(72, 20)
        UltimaVacina2Label.TabIndex = 214
        UltimaVacina2Label.Text = "aplicado:"
        '
        'DataDaUltimaVacina2Label
        '
        DataDaUltimaVacina2Label.AutoSize = True
        DataDaUltimaVacina2Label.Location = New System.Drawing.Point(14, 29)
        DataDaUltimaVacina2Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DataDaUltimaVacina2Label.Name = "DataDaUltimaVacina2Label"
        DataDaUltimaVacina2Label.Size = New System.Drawing.Size(37, 20)
        DataDaUltimaVacina2Label.TabIndex = 215
        DataDaUltimaVacina2Label.Text = "Em:"
        '
        'DataDaProximaVacina2Label
        '
        DataDaProximaVacina2Label.AutoSize = True
        DataDaProximaVacina2Label.Location = New System.Drawing.Point(14, 75)
        DataDaProximaVacina2Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        DataDaProximaVacina2Label.Name = "DataDaProximaVacina2Label"
        DataDaProximaVacina2Label.Size = New System.Drawing.Size(95, 20)
        DataDaProximaVacina2Label.TabIndex = 216
        DataDaProximaVacina2Label.Text = "retornar em:"
        '
        'ProximaVacina2Label
        '
        ProximaVacina2Label.AutoSize = True
        ProximaVacina2Label.Location = New System.Drawing.Point(324, 78)
        ProximaVacina2Label.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        ProximaVacina2Label.Name = "ProximaVacina2Label"
        ProximaVacina2Label.Size = New System.Drawing.Size(95, 20)
        ProximaVacina2Label.TabIndex = 217
        ProximaVacina2Label.Text = "para aplicar:"
        '
        'TabPageAnimal
        '
        Me.TabPageAnimal.Controls.Add(Me.LabelNomeProp0)
        Me.TabPageAnimal.Controls.Add(Me.btnCastracoes)
        Me.TabPageAnimal.Controls.Add(Me.Label10)
        Me.TabPageAnimal.Controls.Add(Me.SuperficieCorporeaTextBox)
        Me.TabPageAnimal.Controls.Add(Me.Label9)
        Me.TabPageAnimal.Controls.Add(Me.EspecieComboBox)
        Me.TabPageAnimal.Controls.Add(Label6)
        Me.TabPageAnimal.Controls.Add(Me.Label4)
        Me.TabPageAnimal.Controls.Add(Me.Label3)
        Me.TabPageAnimal.Controls.Add(Me.cmbAnos)
        Me.TabPageAnimal.Controls.Add(Me.txtIdade)
        Me.TabPageAnimal.Controls.Add(Me.Label2)
        Me.TabPageAnimal.Controls.Add(Me.Label1)
        Me.TabPageAnimal.Controls.Add(Me.FotoAnimalComboBox)
        Me.TabPageAnimal.Controls.Add(Me.PelagemComboBox)
        Me.TabPageAnimal.Controls.Add(Me.ObitoCheckBox)
        Me.TabPageAnimal.Controls.Add(Me.RacaComboBox)
        Me.TabPageAnimal.Controls.Add(NomeAnimalLabel)
        Me.TabPageAnimal.Controls.Add(Me.NomeAnimalTextBox)
        Me.TabPageAnimal.Controls.Add(SexoLabel)
        Me.TabPageAnimal.Controls.Add(Me.SexoTextBox)
        Me.TabPageAnimal.Controls.Add(Me.NascDiaTextBox)
        Me.TabPageAnimal.Controls.Add(Me.NascMesTextBox)
        Me.TabPageAnimal.Controls.Add(Me.NascAnoTextBox)
        Me.TabPageAnimal.Controls.Add(EspecieLabel)
        Me.TabPageAnimal.Controls.Add(RacaLabel)
        Me.TabPageAnimal.Controls.Add(PesoLabel)
        Me.TabPageAnimal.Controls.Add(Me.PesoTextBox)
        Me.TabPageAnimal.Controls.Add(PelagemLabel)
        Me.TabPageAnimal.Controls.Add(IdentificacaoLabel)
        Me.TabPageAnimal.Controls.Add(Me.IdentificacaoTextBox)
        Me.TabPageAnimal.Controls.Add(Me.FotoAnimalPictureBox)
        Me.TabPageAnimal.Location = New System.Drawing.Point(4, 29)
        Me.TabPageAnimal.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageAnimal.Name = "TabPageAnimal"
        Me.TabPageAnimal.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageAnimal.Size = New System.Drawing.Size(1153, 354)
        Me.TabPageAnimal.TabIndex = 0
        Me.TabPageAnimal.Text = "Animal"
        Me.TabPageAnimal.UseVisualStyleBackColor = True
        '
        'LabelNomeProp0
        '
        Me.LabelNomeProp0.AutoSize = True
        Me.LabelNomeProp0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp0.Location = New System.Drawing.Point(187, 20)
        Me.LabelNomeProp0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp0.Name = "LabelNomeProp0"
        Me.LabelNomeProp0.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp0.TabIndex = 232
        Me.LabelNomeProp0.Text = "NomeProp"
        '
        'btnCastracoes
        '
        Me.btnCastracoes.Location = New System.Drawing.Point(632, 303)
        Me.btnCastracoes.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCastracoes.Name = "btnCastracoes"
        Me.btnCastracoes.Size = New System.Drawing.Size(132, 45)
        Me.btnCastracoes.TabIndex = 231
        Me.btnCastracoes.Text = "Castrações"
        Me.btnCastracoes.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(737, 232)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 20)
        Me.Label10.TabIndex = 230
        Me.Label10.Text = "m²"
        '
        'SuperficieCorporeaTextBox
        '
        Me.SuperficieCorporeaTextBox.Location = New System.Drawing.Point(665, 228)
        Me.SuperficieCorporeaTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SuperficieCorporeaTextBox.Name = "SuperficieCorporeaTextBox"
        Me.SuperficieCorporeaTextBox.Size = New System.Drawing.Size(58, 26)
        Me.SuperficieCorporeaTextBox.TabIndex = 229
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(521, 232)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 20)
        Me.Label9.TabIndex = 228
        Me.Label9.Text = "Superf. Corporea:"
        '
        'EspecieComboBox
        '
        Me.EspecieComboBox.FormattingEnabled = True
        Me.EspecieComboBox.Location = New System.Drawing.Point(191, 98)
        Me.EspecieComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EspecieComboBox.MaxLength = 6
        Me.EspecieComboBox.Name = "EspecieComboBox"
        Me.EspecieComboBox.Size = New System.Drawing.Size(570, 28)
        Me.EspecieComboBox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(249, 318)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 20)
        Me.Label4.TabIndex = 226
        Me.Label4.Text = "/"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(337, 318)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 20)
        Me.Label3.TabIndex = 225
        Me.Label3.Text = "/"
        '
        'cmbAnos
        '
        Me.cmbAnos.FormattingEnabled = True
        Me.cmbAnos.Items.AddRange(New Object() {"anos", "meses", "dias"})
        Me.cmbAnos.Location = New System.Drawing.Point(337, 272)
        Me.cmbAnos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbAnos.Name = "cmbAnos"
        Me.cmbAnos.Size = New System.Drawing.Size(160, 28)
        Me.cmbAnos.TabIndex = 9
        Me.cmbAnos.Text = "anos"
        '
        'txtIdade
        '
        Me.txtIdade.Location = New System.Drawing.Point(191, 274)
        Me.txtIdade.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtIdade.Name = "txtIdade"
        Me.txtIdade.Size = New System.Drawing.Size(134, 26)
        Me.txtIdade.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 278)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 20)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "Idade:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 318)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.TabIndex = 220
        Me.Label1.Text = "Nascimento:"
        '
        'FotoAnimalComboBox
        '
        Me.FotoAnimalComboBox.FormattingEnabled = True
        Me.FotoAnimalComboBox.Location = New System.Drawing.Point(845, 312)
        Me.FotoAnimalComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FotoAnimalComboBox.MaxLength = 50
        Me.FotoAnimalComboBox.Name = "FotoAnimalComboBox"
        Me.FotoAnimalComboBox.Size = New System.Drawing.Size(234, 28)
        Me.FotoAnimalComboBox.TabIndex = 14
        Me.FotoAnimalComboBox.Text = "logotipo.png"
        '
        'PelagemComboBox
        '
        Me.PelagemComboBox.FormattingEnabled = True
        Me.PelagemComboBox.Items.AddRange(New Object() {"ABRICÓ", "AMARELA", "BRANCA", "CAPA PRETA", "CARACTERÍSTICA", "CARAMELO", "CINZA", "MARROM", "PRETA", "PRETA/BRANCA", "PRETA/MARROM", "SAL E PIMENTA", "TRICOLOR"})
        Me.PelagemComboBox.Location = New System.Drawing.Point(191, 186)
        Me.PelagemComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PelagemComboBox.MaxLength = 25
        Me.PelagemComboBox.Name = "PelagemComboBox"
        Me.PelagemComboBox.Size = New System.Drawing.Size(570, 28)
        Me.PelagemComboBox.TabIndex = 5
        '
        'ObitoCheckBox
        '
        Me.ObitoCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ObitoCheckBox.Location = New System.Drawing.Point(679, 264)
        Me.ObitoCheckBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ObitoCheckBox.Name = "ObitoCheckBox"
        Me.ObitoCheckBox.Size = New System.Drawing.Size(85, 28)
        Me.ObitoCheckBox.TabIndex = 13
        Me.ObitoCheckBox.Text = "Óbito"
        Me.ObitoCheckBox.UseVisualStyleBackColor = True
        '
        'RacaComboBox
        '
        Me.RacaComboBox.FormattingEnabled = True
        Me.RacaComboBox.Location = New System.Drawing.Point(191, 140)
        Me.RacaComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RacaComboBox.MaxLength = 25
        Me.RacaComboBox.Name = "RacaComboBox"
        Me.RacaComboBox.Size = New System.Drawing.Size(570, 28)
        Me.RacaComboBox.TabIndex = 4
        '
        'NomeAnimalTextBox
        '
        Me.NomeAnimalTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NomeAnimalTextBox.Location = New System.Drawing.Point(191, 62)
        Me.NomeAnimalTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NomeAnimalTextBox.MaxLength = 25
        Me.NomeAnimalTextBox.Name = "NomeAnimalTextBox"
        Me.NomeAnimalTextBox.Size = New System.Drawing.Size(140, 26)
        Me.NomeAnimalTextBox.TabIndex = 0
        '
        'SexoTextBox
        '
        Me.SexoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.SexoTextBox.Location = New System.Drawing.Point(191, 228)
        Me.SexoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SexoTextBox.MaxLength = 1
        Me.SexoTextBox.Name = "SexoTextBox"
        Me.SexoTextBox.Size = New System.Drawing.Size(55, 26)
        Me.SexoTextBox.TabIndex = 6
        '
        'NascDiaTextBox
        '
        Me.NascDiaTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NascDiaTextBox.Location = New System.Drawing.Point(190, 314)
        Me.NascDiaTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NascDiaTextBox.MaxLength = 2
        Me.NascDiaTextBox.Name = "NascDiaTextBox"
        Me.NascDiaTextBox.Size = New System.Drawing.Size(50, 26)
        Me.NascDiaTextBox.TabIndex = 10
        '
        'NascMesTextBox
        '
        Me.NascMesTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NascMesTextBox.Location = New System.Drawing.Point(275, 314)
        Me.NascMesTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NascMesTextBox.MaxLength = 2
        Me.NascMesTextBox.Name = "NascMesTextBox"
        Me.NascMesTextBox.Size = New System.Drawing.Size(50, 26)
        Me.NascMesTextBox.TabIndex = 11
        '
        'NascAnoTextBox
        '
        Me.NascAnoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NascAnoTextBox.Location = New System.Drawing.Point(364, 314)
        Me.NascAnoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NascAnoTextBox.MaxLength = 4
        Me.NascAnoTextBox.Name = "NascAnoTextBox"
        Me.NascAnoTextBox.Size = New System.Drawing.Size(133, 26)
        Me.NascAnoTextBox.TabIndex = 12
        '
        'PesoTextBox
        '
        Me.PesoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.PesoTextBox.Location = New System.Drawing.Point(364, 228)
        Me.PesoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PesoTextBox.MaxLength = 10
        Me.PesoTextBox.Name = "PesoTextBox"
        Me.PesoTextBox.Size = New System.Drawing.Size(79, 26)
        Me.PesoTextBox.TabIndex = 7
        '
        'IdentificacaoTextBox
        '
        Me.IdentificacaoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.IdentificacaoTextBox.Location = New System.Drawing.Point(453, 62)
        Me.IdentificacaoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.IdentificacaoTextBox.MaxLength = 15
        Me.IdentificacaoTextBox.Name = "IdentificacaoTextBox"
        Me.IdentificacaoTextBox.Size = New System.Drawing.Size(308, 26)
        Me.IdentificacaoTextBox.TabIndex = 1
        '
        'FotoAnimalPictureBox
        '
        Me.FotoAnimalPictureBox.Location = New System.Drawing.Point(843, 20)
        Me.FotoAnimalPictureBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FotoAnimalPictureBox.Name = "FotoAnimalPictureBox"
        Me.FotoAnimalPictureBox.Size = New System.Drawing.Size(236, 278)
        Me.FotoAnimalPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.FotoAnimalPictureBox.TabIndex = 224
        Me.FotoAnimalPictureBox.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnTosaExcel)
        Me.TabPage3.Controls.Add(Me.btnTosaExcluir)
        Me.TabPage3.Controls.Add(Me.btnTosaCadastrar)
        Me.TabPage3.Controls.Add(Me.btnTosaEditar)
        Me.TabPage3.Controls.Add(Me.DataGridViewTosa)
        Me.TabPage3.Controls.Add(Me.LabelNomeProp4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage3.Size = New System.Drawing.Size(1153, 354)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Tosa"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'LabelNomeProp4
        '
        Me.LabelNomeProp4.AutoSize = True
        Me.LabelNomeProp4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp4.Location = New System.Drawing.Point(32, 22)
        Me.LabelNomeProp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp4.Name = "LabelNomeProp4"
        Me.LabelNomeProp4.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp4.TabIndex = 186
        Me.LabelNomeProp4.Text = "NomeProp"
        '
        'CreditoTextBox
        '
        Me.CreditoTextBox.Location = New System.Drawing.Point(142, 55)
        Me.CreditoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CreditoTextBox.MaxLength = 15
        Me.CreditoTextBox.Name = "CreditoTextBox"
        Me.CreditoTextBox.Size = New System.Drawing.Size(163, 26)
        Me.CreditoTextBox.TabIndex = 33
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.ButtonRelatAtend)
        Me.TabPage5.Controls.Add(Me.ButtonExcluiLivroCaixa)
        Me.TabPage5.Controls.Add(Me.ButtonCadastraLivroCaixa)
        Me.TabPage5.Controls.Add(Me.ButtonEditaLivroCaixa)
        Me.TabPage5.Controls.Add(Me.DataGridViewRelatFinanc)
        Me.TabPage5.Controls.Add(Me.LabelNomeProp5)
        Me.TabPage5.Controls.Add(Me.LabelSaldoRS)
        Me.TabPage5.Controls.Add(Me.LabelDividaEm)
        Me.TabPage5.Controls.Add(Me.CreditoTextBox)
        Me.TabPage5.Controls.Add(Me.ConvenioComboBox)
        Me.TabPage5.Controls.Add(Me.FormaPagComboBox)
        Me.TabPage5.Controls.Add(Me.DataDividaTextBox)
        Me.TabPage5.Controls.Add(Me.SaldoDevedorTextBox)
        Me.TabPage5.Controls.Add(Me.DevedorCheckBox)
        Me.TabPage5.Controls.Add(Label5)
        Me.TabPage5.Controls.Add(Me.VeterinarioComboBox)
        Me.TabPage5.Controls.Add(VeterinarioLabel)
        Me.TabPage5.Controls.Add(CreditoLabel)
        Me.TabPage5.Controls.Add(RelatFinanceiroLabel)
        Me.TabPage5.Controls.Add(Me.RelatFinanceiroTextBox)
        Me.TabPage5.Controls.Add(ConvenioLabel)
        Me.TabPage5.Controls.Add(Me.DataAlteracaoTextBox)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage5.Size = New System.Drawing.Size(1153, 354)
        Me.TabPage5.TabIndex = 6
        Me.TabPage5.Text = "Contabilidade"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(502, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 20)
        Me.Label11.TabIndex = 233
        Me.Label11.Text = "Livro Caixa:"
        '
        'ButtonRelatAtend
        '
        Me.ButtonRelatAtend.Image = My.Resources.Resources.excel
        Me.ButtonRelatAtend.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.ButtonRelatAtend.Location = New System.Drawing.Point(1080, 294)
        Me.ButtonRelatAtend.Name = "ButtonRelatAtend"
        Me.ButtonRelatAtend.Size = New System.Drawing.Size(40, 40)
        Me.ButtonRelatAtend.TabIndex = 232
        Me.ButtonRelatAtend.UseVisualStyleBackColor = True
        '
        'ButtonExcluiLivroCaixa
        '
        Me.ButtonExcluiLivroCaixa.Image = My.Resources.Resources.Excluir1
        Me.ButtonExcluiLivroCaixa.Location = New System.Drawing.Point(1080, 248)
        Me.ButtonExcluiLivroCaixa.Name = "ButtonExcluiLivroCaixa"
        Me.ButtonExcluiLivroCaixa.Size = New System.Drawing.Size(40, 40)
        Me.ButtonExcluiLivroCaixa.TabIndex = 231
        Me.ButtonExcluiLivroCaixa.UseVisualStyleBackColor = True
        '
        'ButtonCadastraLivroCaixa
        '
        Me.ButtonCadastraLivroCaixa.Image = My.Resources.Resources.adicionar
        Me.ButtonCadastraLivroCaixa.Location = New System.Drawing.Point(1080, 202)
        Me.ButtonCadastraLivroCaixa.Name = "ButtonCadastraLivroCaixa"
        Me.ButtonCadastraLivroCaixa.Size = New System.Drawing.Size(40, 40)
        Me.ButtonCadastraLivroCaixa.TabIndex = 230
        Me.ButtonCadastraLivroCaixa.UseVisualStyleBackColor = True
        '
        'ButtonEditaLivroCaixa
        '
        Me.ButtonEditaLivroCaixa.Image = CType(resources.GetObject("ButtonEditaLivroCaixa.Image"), System.Drawing.Image)
        Me.ButtonEditaLivroCaixa.Location = New System.Drawing.Point(1078, 156)
        Me.ButtonEditaLivroCaixa.Name = "ButtonEditaLivroCaixa"
        Me.ButtonEditaLivroCaixa.Size = New System.Drawing.Size(40, 40)
        Me.ButtonEditaLivroCaixa.TabIndex = 229
        Me.ButtonEditaLivroCaixa.UseVisualStyleBackColor = True
        '
        'DataGridViewRelatFinanc
        '
        Me.DataGridViewRelatFinanc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRelatFinanc.Location = New System.Drawing.Point(506, 156)
        Me.DataGridViewRelatFinanc.Name = "DataGridViewRelatFinanc"
        Me.DataGridViewRelatFinanc.ReadOnly = True
        Me.DataGridViewRelatFinanc.Size = New System.Drawing.Size(568, 188)
        Me.DataGridViewRelatFinanc.TabIndex = 183
        '
        'LabelNomeProp5
        '
        Me.LabelNomeProp5.AutoSize = True
        Me.LabelNomeProp5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp5.Location = New System.Drawing.Point(139, 28)
        Me.LabelNomeProp5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp5.Name = "LabelNomeProp5"
        Me.LabelNomeProp5.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp5.TabIndex = 182
        Me.LabelNomeProp5.Text = "NomeProp"
        '
        'LabelSaldoRS
        '
        Me.LabelSaldoRS.AutoSize = True
        Me.LabelSaldoRS.Location = New System.Drawing.Point(813, 101)
        Me.LabelSaldoRS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelSaldoRS.Name = "LabelSaldoRS"
        Me.LabelSaldoRS.Size = New System.Drawing.Size(79, 20)
        Me.LabelSaldoRS.TabIndex = 181
        Me.LabelSaldoRS.Text = "Saldo: R$"
        Me.LabelSaldoRS.Visible = False
        '
        'LabelDividaEm
        '
        Me.LabelDividaEm.AutoSize = True
        Me.LabelDividaEm.Location = New System.Drawing.Point(608, 103)
        Me.LabelDividaEm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelDividaEm.Name = "LabelDividaEm"
        Me.LabelDividaEm.Size = New System.Drawing.Size(33, 20)
        Me.LabelDividaEm.TabIndex = 180
        Me.LabelDividaEm.Text = "Em"
        Me.LabelDividaEm.Visible = False
        '
        'ConvenioComboBox
        '
        Me.ConvenioComboBox.FormattingEnabled = True
        Me.ConvenioComboBox.Location = New System.Drawing.Point(812, 57)
        Me.ConvenioComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ConvenioComboBox.MaxLength = 50
        Me.ConvenioComboBox.Name = "ConvenioComboBox"
        Me.ConvenioComboBox.Size = New System.Drawing.Size(306, 28)
        Me.ConvenioComboBox.TabIndex = 36
        Me.ConvenioComboBox.Text = "PARTICULAR"
        '
        'FormaPagComboBox
        '
        Me.FormaPagComboBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormaPagComboBox.FormattingEnabled = True
        Me.FormaPagComboBox.Items.AddRange(New Object() {"DINHEIRO", "CARTÃO DE CRÉDITO", "CARTÃO DE DÉBITO", "CHEQUE À VISTA", "CHEQUE PRÉ-DATADO", "BOLETO", "NOTA PROMISSÓRIA", "FIADO"})
        Me.FormaPagComboBox.Location = New System.Drawing.Point(506, 54)
        Me.FormaPagComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FormaPagComboBox.MaxLength = 30
        Me.FormaPagComboBox.Name = "FormaPagComboBox"
        Me.FormaPagComboBox.Size = New System.Drawing.Size(192, 28)
        Me.FormaPagComboBox.TabIndex = 35
        Me.FormaPagComboBox.Text = "DINHEIRO"
        '
        'DataDividaTextBox
        '
        Me.DataDividaTextBox.Location = New System.Drawing.Point(650, 97)
        Me.DataDividaTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataDividaTextBox.MaxLength = 10
        Me.DataDividaTextBox.Name = "DataDividaTextBox"
        Me.DataDividaTextBox.Size = New System.Drawing.Size(142, 26)
        Me.DataDividaTextBox.TabIndex = 39
        Me.DataDividaTextBox.Visible = False
        '
        'SaldoDevedorTextBox
        '
        Me.SaldoDevedorTextBox.Location = New System.Drawing.Point(903, 98)
        Me.SaldoDevedorTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SaldoDevedorTextBox.MaxLength = 15
        Me.SaldoDevedorTextBox.Name = "SaldoDevedorTextBox"
        Me.SaldoDevedorTextBox.Size = New System.Drawing.Size(215, 26)
        Me.SaldoDevedorTextBox.TabIndex = 40
        Me.SaldoDevedorTextBox.Visible = False
        '
        'DevedorCheckBox
        '
        Me.DevedorCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DevedorCheckBox.Location = New System.Drawing.Point(501, 94)
        Me.DevedorCheckBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DevedorCheckBox.Name = "DevedorCheckBox"
        Me.DevedorCheckBox.Size = New System.Drawing.Size(90, 37)
        Me.DevedorCheckBox.TabIndex = 38
        Me.DevedorCheckBox.Text = "Devedor"
        Me.DevedorCheckBox.UseVisualStyleBackColor = True
        '
        'VeterinarioComboBox
        '
        Me.VeterinarioComboBox.FormattingEnabled = True
        Me.VeterinarioComboBox.Location = New System.Drawing.Point(142, 98)
        Me.VeterinarioComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.VeterinarioComboBox.MaxLength = 30
        Me.VeterinarioComboBox.Name = "VeterinarioComboBox"
        Me.VeterinarioComboBox.Size = New System.Drawing.Size(340, 28)
        Me.VeterinarioComboBox.TabIndex = 37
        '
        'RelatFinanceiroTextBox
        '
        Me.RelatFinanceiroTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RelatFinanceiroTextBox.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RelatFinanceiroTextBox.Location = New System.Drawing.Point(30, 156)
        Me.RelatFinanceiroTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RelatFinanceiroTextBox.Multiline = True
        Me.RelatFinanceiroTextBox.Name = "RelatFinanceiroTextBox"
        Me.RelatFinanceiroTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RelatFinanceiroTextBox.Size = New System.Drawing.Size(457, 188)
        Me.RelatFinanceiroTextBox.TabIndex = 41
        '
        'DataAlteracaoTextBox
        '
        Me.DataAlteracaoTextBox.Location = New System.Drawing.Point(357, 54)
        Me.DataAlteracaoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataAlteracaoTextBox.MaxLength = 10
        Me.DataAlteracaoTextBox.Name = "DataAlteracaoTextBox"
        Me.DataAlteracaoTextBox.Size = New System.Drawing.Size(126, 26)
        Me.DataAlteracaoTextBox.TabIndex = 34
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ButtonVacExcluir)
        Me.TabPage1.Controls.Add(Me.ButtonVacAdicionar)
        Me.TabPage1.Controls.Add(Me.ButtonVacAplicEditar)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.LabelNomeProp2)
        Me.TabPage1.Controls.Add(Me.DataGridViewRelatVac)
        Me.TabPage1.Controls.Add(RelatorioDevacinasLabel)
        Me.TabPage1.Controls.Add(Me.VacinaAplicadaDomicilioCheckBox)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage1.Size = New System.Drawing.Size(1153, 354)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Vacinas"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ButtonVacExcluir
        '
        Me.ButtonVacExcluir.Image = My.Resources.Resources.Excluir1
        Me.ButtonVacExcluir.Location = New System.Drawing.Point(1083, 153)
        Me.ButtonVacExcluir.Name = "ButtonVacExcluir"
        Me.ButtonVacExcluir.Size = New System.Drawing.Size(40, 40)
        Me.ButtonVacExcluir.TabIndex = 228
        Me.ButtonVacExcluir.UseVisualStyleBackColor = True
        '
        'ButtonVacAdicionar
        '
        Me.ButtonVacAdicionar.Image = My.Resources.Resources.adicionar
        Me.ButtonVacAdicionar.Location = New System.Drawing.Point(1083, 107)
        Me.ButtonVacAdicionar.Name = "ButtonVacAdicionar"
        Me.ButtonVacAdicionar.Size = New System.Drawing.Size(40, 40)
        Me.ButtonVacAdicionar.TabIndex = 227
        Me.ButtonVacAdicionar.UseVisualStyleBackColor = True
        '
        'ButtonVacAplicEditar
        '
        Me.ButtonVacAplicEditar.Image = CType(resources.GetObject("ButtonVacAplicEditar.Image"), System.Drawing.Image)
        Me.ButtonVacAplicEditar.Location = New System.Drawing.Point(1083, 61)
        Me.ButtonVacAplicEditar.Name = "ButtonVacAplicEditar"
        Me.ButtonVacAplicEditar.Size = New System.Drawing.Size(40, 40)
        Me.ButtonVacAplicEditar.TabIndex = 226
        Me.ButtonVacAplicEditar.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(ProximaVacina2Label)
        Me.GroupBox2.Controls.Add(Me.btnCalendario2)
        Me.GroupBox2.Controls.Add(Me.DataDaProximaVacina2TextBox)
        Me.GroupBox2.Controls.Add(Me.ProximaVacina2ComboBox)
        Me.GroupBox2.Controls.Add(Me.UltimaVacina2ComboBox)
        Me.GroupBox2.Controls.Add(UltimaVacina2Label)
        Me.GroupBox2.Controls.Add(DataDaUltimaVacina2Label)
        Me.GroupBox2.Controls.Add(Me.DataDaUltimaVacina2TextBox)
        Me.GroupBox2.Controls.Add(DataDaProximaVacina2Label)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(625, 132)
        Me.GroupBox2.TabIndex = 224
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vacinas 2"
        '
        'btnCalendario2
        '
        Me.btnCalendario2.Enabled = False
        Me.btnCalendario2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalendario2.Location = New System.Drawing.Point(263, 72)
        Me.btnCalendario2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalendario2.Name = "btnCalendario2"
        Me.btnCalendario2.Size = New System.Drawing.Size(39, 23)
        Me.btnCalendario2.TabIndex = 212
        Me.btnCalendario2.Text = "::"
        Me.btnCalendario2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalendario2.UseVisualStyleBackColor = True
        '
        'DataDaProximaVacina2TextBox
        '
        Me.DataDaProximaVacina2TextBox.Location = New System.Drawing.Point(119, 72)
        Me.DataDaProximaVacina2TextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataDaProximaVacina2TextBox.Name = "DataDaProximaVacina2TextBox"
        Me.DataDaProximaVacina2TextBox.Size = New System.Drawing.Size(126, 26)
        Me.DataDaProximaVacina2TextBox.TabIndex = 211
        '
        'ProximaVacina2ComboBox
        '
        Me.ProximaVacina2ComboBox.FormattingEnabled = True
        Me.ProximaVacina2ComboBox.Location = New System.Drawing.Point(431, 75)
        Me.ProximaVacina2ComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProximaVacina2ComboBox.MaxLength = 50
        Me.ProximaVacina2ComboBox.Name = "ProximaVacina2ComboBox"
        Me.ProximaVacina2ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.ProximaVacina2ComboBox.TabIndex = 213
        '
        'UltimaVacina2ComboBox
        '
        Me.UltimaVacina2ComboBox.FormattingEnabled = True
        Me.UltimaVacina2ComboBox.Location = New System.Drawing.Point(431, 29)
        Me.UltimaVacina2ComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltimaVacina2ComboBox.MaxLength = 50
        Me.UltimaVacina2ComboBox.Name = "UltimaVacina2ComboBox"
        Me.UltimaVacina2ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.UltimaVacina2ComboBox.TabIndex = 210
        '
        'DataDaUltimaVacina2TextBox
        '
        Me.DataDaUltimaVacina2TextBox.Location = New System.Drawing.Point(119, 29)
        Me.DataDaUltimaVacina2TextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataDaUltimaVacina2TextBox.MaxLength = 10
        Me.DataDaUltimaVacina2TextBox.Name = "DataDaUltimaVacina2TextBox"
        Me.DataDaUltimaVacina2TextBox.Size = New System.Drawing.Size(126, 26)
        Me.DataDaUltimaVacina2TextBox.TabIndex = 209
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnCalendario1)
        Me.GroupBox1.Controls.Add(Me.DataDaProximaVacina1TextBox)
        Me.GroupBox1.Controls.Add(Me.ProximaVacina1ComboBox)
        Me.GroupBox1.Controls.Add(Me.UltimaVacina1ComboBox)
        Me.GroupBox1.Controls.Add(UltimaVacina1Label)
        Me.GroupBox1.Controls.Add(ProximaVacina1Label)
        Me.GroupBox1.Controls.Add(DataDaUltimaVacina1Label)
        Me.GroupBox1.Controls.Add(Me.DataDaUltimaVacina1TextBox)
        Me.GroupBox1.Controls.Add(DataDaProximaVacina1Label)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 61)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(624, 129)
        Me.GroupBox1.TabIndex = 223
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Vacinas 1"
        '
        'btnCalendario1
        '
        Me.btnCalendario1.Enabled = False
        Me.btnCalendario1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCalendario1.Location = New System.Drawing.Point(262, 64)
        Me.btnCalendario1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalendario1.Name = "btnCalendario1"
        Me.btnCalendario1.Size = New System.Drawing.Size(39, 26)
        Me.btnCalendario1.TabIndex = 204
        Me.btnCalendario1.Text = "::"
        Me.btnCalendario1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalendario1.UseVisualStyleBackColor = True
        '
        'DataDaProximaVacina1TextBox
        '
        Me.DataDaProximaVacina1TextBox.Location = New System.Drawing.Point(118, 64)
        Me.DataDaProximaVacina1TextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataDaProximaVacina1TextBox.Name = "DataDaProximaVacina1TextBox"
        Me.DataDaProximaVacina1TextBox.Size = New System.Drawing.Size(126, 26)
        Me.DataDaProximaVacina1TextBox.TabIndex = 203
        '
        'ProximaVacina1ComboBox
        '
        Me.ProximaVacina1ComboBox.FormattingEnabled = True
        Me.ProximaVacina1ComboBox.Location = New System.Drawing.Point(430, 66)
        Me.ProximaVacina1ComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ProximaVacina1ComboBox.MaxLength = 50
        Me.ProximaVacina1ComboBox.Name = "ProximaVacina1ComboBox"
        Me.ProximaVacina1ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.ProximaVacina1ComboBox.TabIndex = 205
        '
        'UltimaVacina1ComboBox
        '
        Me.UltimaVacina1ComboBox.FormattingEnabled = True
        Me.UltimaVacina1ComboBox.Location = New System.Drawing.Point(430, 27)
        Me.UltimaVacina1ComboBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UltimaVacina1ComboBox.MaxLength = 50
        Me.UltimaVacina1ComboBox.Name = "UltimaVacina1ComboBox"
        Me.UltimaVacina1ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.UltimaVacina1ComboBox.TabIndex = 202
        '
        'DataDaUltimaVacina1TextBox
        '
        Me.DataDaUltimaVacina1TextBox.Location = New System.Drawing.Point(118, 27)
        Me.DataDaUltimaVacina1TextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataDaUltimaVacina1TextBox.MaxLength = 10
        Me.DataDaUltimaVacina1TextBox.Name = "DataDaUltimaVacina1TextBox"
        Me.DataDaUltimaVacina1TextBox.Size = New System.Drawing.Size(126, 26)
        Me.DataDaUltimaVacina1TextBox.TabIndex = 201
        '
        'LabelNomeProp2
        '
        Me.LabelNomeProp2.AutoSize = True
        Me.LabelNomeProp2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp2.Location = New System.Drawing.Point(22, 20)
        Me.LabelNomeProp2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp2.Name = "LabelNomeProp2"
        Me.LabelNomeProp2.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp2.TabIndex = 222
        Me.LabelNomeProp2.Text = "NomeProp"
        '
        'DataGridViewRelatVac
        '
        Me.DataGridViewRelatVac.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRelatVac.Location = New System.Drawing.Point(716, 61)
        Me.DataGridViewRelatVac.Name = "DataGridViewRelatVac"
        Me.DataGridViewRelatVac.ReadOnly = True
        Me.DataGridViewRelatVac.Size = New System.Drawing.Size(350, 267)
        Me.DataGridViewRelatVac.TabIndex = 221
        '
        'VacinaAplicadaDomicilioCheckBox
        '
        Me.VacinaAplicadaDomicilioCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VacinaAplicadaDomicilioCheckBox.Location = New System.Drawing.Point(51, 483)
        Me.VacinaAplicadaDomicilioCheckBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.VacinaAplicadaDomicilioCheckBox.Name = "VacinaAplicadaDomicilioCheckBox"
        Me.VacinaAplicadaDomicilioCheckBox.Size = New System.Drawing.Size(226, 37)
        Me.VacinaAplicadaDomicilioCheckBox.TabIndex = 213
        Me.VacinaAplicadaDomicilioCheckBox.Text = "Vacina aplic. domic.:"
        Me.VacinaAplicadaDomicilioCheckBox.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.btnHotelExcel)
        Me.TabPage2.Controls.Add(Me.btnHotelExcluir)
        Me.TabPage2.Controls.Add(Me.btnHotelAdicionar)
        Me.TabPage2.Controls.Add(Me.btnHotelEditar)
        Me.TabPage2.Controls.Add(Me.DataGridViewHotel)
        Me.TabPage2.Controls.Add(Me.LabelNomeProp3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPage2.Size = New System.Drawing.Size(1153, 354)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Hotel"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'btnHotelExcluir
        '
        Me.btnHotelExcluir.Image = My.Resources.Resources.Excluir1
        Me.btnHotelExcluir.Location = New System.Drawing.Point(1042, 209)
        Me.btnHotelExcluir.Name = "btnHotelExcluir"
        Me.btnHotelExcluir.Size = New System.Drawing.Size(40, 40)
        Me.btnHotelExcluir.TabIndex = 231
        Me.btnHotelExcluir.UseVisualStyleBackColor = True
        '
        'btnHotelAdicionar
        '
        Me.btnHotelAdicionar.Image = My.Resources.Resources.adicionar
        Me.btnHotelAdicionar.Location = New System.Drawing.Point(1042, 163)
        Me.btnHotelAdicionar.Name = "btnHotelAdicionar"
        Me.btnHotelAdicionar.Size = New System.Drawing.Size(40, 40)
        Me.btnHotelAdicionar.TabIndex = 230
        Me.btnHotelAdicionar.UseVisualStyleBackColor = True
        '
        'btnHotelEditar
        '
        Me.btnHotelEditar.Image = CType(resources.GetObject("btnHotelEditar.Image"), System.Drawing.Image)
        Me.btnHotelEditar.Location = New System.Drawing.Point(1042, 117)
        Me.btnHotelEditar.Name = "btnHotelEditar"
        Me.btnHotelEditar.Size = New System.Drawing.Size(40, 40)
        Me.btnHotelEditar.TabIndex = 229
        Me.btnHotelEditar.UseVisualStyleBackColor = True
        '
        'DataGridViewHotel
        '
        Me.DataGridViewHotel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewHotel.Location = New System.Drawing.Point(11, 39)
        Me.DataGridViewHotel.Name = "DataGridViewHotel"
        Me.DataGridViewHotel.Size = New System.Drawing.Size(981, 298)
        Me.DataGridViewHotel.TabIndex = 197
        '
        'LabelNomeProp3
        '
        Me.LabelNomeProp3.AutoSize = True
        Me.LabelNomeProp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp3.Location = New System.Drawing.Point(8, 14)
        Me.LabelNomeProp3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp3.Name = "LabelNomeProp3"
        Me.LabelNomeProp3.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp3.TabIndex = 196
        Me.LabelNomeProp3.Text = "NomeProp"
        '
        'RetornoParaTextBox
        '
        Me.RetornoParaTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RetornoParaTextBox.Location = New System.Drawing.Point(418, 306)
        Me.RetornoParaTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RetornoParaTextBox.MaxLength = 50
        Me.RetornoParaTextBox.Name = "RetornoParaTextBox"
        Me.RetornoParaTextBox.Size = New System.Drawing.Size(310, 26)
        Me.RetornoParaTextBox.TabIndex = 17
        '
        'DataRetornoTextBox
        '
        Me.DataRetornoTextBox.Location = New System.Drawing.Point(141, 306)
        Me.DataRetornoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataRetornoTextBox.MaxLength = 10
        Me.DataRetornoTextBox.Name = "DataRetornoTextBox"
        Me.DataRetornoTextBox.Size = New System.Drawing.Size(206, 26)
        Me.DataRetornoTextBox.TabIndex = 16
        '
        'TabControlanimais
        '
        Me.TabControlanimais.Controls.Add(Me.TabPageProprietario)
        Me.TabControlanimais.Controls.Add(Me.TabPageAnimal)
        Me.TabControlanimais.Controls.Add(Me.TabPageAnamnese)
        Me.TabControlanimais.Controls.Add(Me.TabPage1)
        Me.TabControlanimais.Controls.Add(Me.TabPage2)
        Me.TabControlanimais.Controls.Add(Me.TabPage3)
        Me.TabControlanimais.Controls.Add(Me.TabPage5)
        Me.TabControlanimais.Controls.Add(Me.TabPageAnexos)
        Me.TabControlanimais.Controls.Add(Me.TabPageTabela)
        Me.TabControlanimais.Location = New System.Drawing.Point(9, 100)
        Me.TabControlanimais.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabControlanimais.Name = "TabControlanimais"
        Me.TabControlanimais.SelectedIndex = 0
        Me.TabControlanimais.Size = New System.Drawing.Size(1161, 387)
        Me.TabControlanimais.TabIndex = 10
        '
        'TabPageProprietario
        '
        Me.TabPageProprietario.Controls.Add(Me.GroupBoxProprietario)
        Me.TabPageProprietario.Location = New System.Drawing.Point(4, 29)
        Me.TabPageProprietario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageProprietario.Name = "TabPageProprietario"
        Me.TabPageProprietario.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageProprietario.Size = New System.Drawing.Size(1153, 354)
        Me.TabPageProprietario.TabIndex = 7
        Me.TabPageProprietario.Text = "Proprietário"
        Me.TabPageProprietario.UseVisualStyleBackColor = True
        '
        'GroupBoxProprietario
        '
        Me.GroupBoxProprietario.Controls.Add(Me.ClienteBanhoTosaCheckBox)
        Me.GroupBoxProprietario.Controls.Add(CategoriaLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.CategoriaTextBox)
        Me.GroupBoxProprietario.Controls.Add(Me.EmailTextBox)
        Me.GroupBoxProprietario.Controls.Add(Me.Label7)
        Me.GroupBoxProprietario.Controls.Add(LembreteLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.LembreteTextBox)
        Me.GroupBoxProprietario.Controls.Add(Label8)
        Me.GroupBoxProprietario.Controls.Add(Me.NomeCompletoTextBox)
        Me.GroupBoxProprietario.Controls.Add(CPFLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.CPFTextBox)
        Me.GroupBoxProprietario.Controls.Add(CidadeLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.CidadeTextBox)
        Me.GroupBoxProprietario.Controls.Add(EstadoLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.EstadoTextBox)
        Me.GroupBoxProprietario.Controls.Add(EnderecoLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.EnderecoTextBox)
        Me.GroupBoxProprietario.Controls.Add(EndComercialLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.EndComercialTextBox)
        Me.GroupBoxProprietario.Controls.Add(BairroLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.BairroTextBox)
        Me.GroupBoxProprietario.Controls.Add(cepLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.cepTextBox)
        Me.GroupBoxProprietario.Controls.Add(FoneLabel)
        Me.GroupBoxProprietario.Controls.Add(Me.FoneTextBox)
        Me.GroupBoxProprietario.Location = New System.Drawing.Point(9, 46)
        Me.GroupBoxProprietario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxProprietario.Name = "GroupBoxProprietario"
        Me.GroupBoxProprietario.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxProprietario.Size = New System.Drawing.Size(1116, 240)
        Me.GroupBoxProprietario.TabIndex = 135
        Me.GroupBoxProprietario.TabStop = False
        '
        'ClienteBanhoTosaCheckBox
        '
        Me.ClienteBanhoTosaCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ClienteBanhoTosaCheckBox.Location = New System.Drawing.Point(896, 169)
        Me.ClienteBanhoTosaCheckBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ClienteBanhoTosaCheckBox.Name = "ClienteBanhoTosaCheckBox"
        Me.ClienteBanhoTosaCheckBox.Size = New System.Drawing.Size(207, 37)
        Me.ClienteBanhoTosaCheckBox.TabIndex = 54
        Me.ClienteBanhoTosaCheckBox.Text = "Cliente do banho tosa:"
        Me.ClienteBanhoTosaCheckBox.UseVisualStyleBackColor = True
        '
        'CategoriaTextBox
        '
        Me.CategoriaTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.CategoriaTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CategoriaTextBox.Location = New System.Drawing.Point(768, 175)
        Me.CategoriaTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CategoriaTextBox.MaxLength = 1
        Me.CategoriaTextBox.Name = "CategoriaTextBox"
        Me.CategoriaTextBox.Size = New System.Drawing.Size(36, 26)
        Me.CategoriaTextBox.TabIndex = 53
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(762, 135)
        Me.EmailTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EmailTextBox.MaxLength = 60
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(338, 26)
        Me.EmailTextBox.TabIndex = 51
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(702, 140)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 20)
        Me.Label7.TabIndex = 154
        Me.Label7.Text = "E-mail:"
        '
        'LembreteTextBox
        '
        Me.LembreteTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.LembreteTextBox.Location = New System.Drawing.Point(150, 175)
        Me.LembreteTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LembreteTextBox.MaxLength = 100
        Me.LembreteTextBox.Name = "LembreteTextBox"
        Me.LembreteTextBox.Size = New System.Drawing.Size(514, 26)
        Me.LembreteTextBox.TabIndex = 52
        '
        'NomeCompletoTextBox
        '
        Me.NomeCompletoTextBox.AccessibleDescription = ""
        Me.NomeCompletoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.NomeCompletoTextBox.Location = New System.Drawing.Point(150, 15)
        Me.NomeCompletoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NomeCompletoTextBox.MaxLength = 50
        Me.NomeCompletoTextBox.Name = "NomeCompletoTextBox"
        Me.NomeCompletoTextBox.Size = New System.Drawing.Size(666, 26)
        Me.NomeCompletoTextBox.TabIndex = 42
        '
        'CPFTextBox
        '
        Me.CPFTextBox.Location = New System.Drawing.Point(900, 15)
        Me.CPFTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CPFTextBox.MaxLength = 14
        Me.CPFTextBox.Name = "CPFTextBox"
        Me.CPFTextBox.Size = New System.Drawing.Size(200, 26)
        Me.CPFTextBox.TabIndex = 43
        '
        'CidadeTextBox
        '
        Me.CidadeTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.CidadeTextBox.Location = New System.Drawing.Point(150, 55)
        Me.CidadeTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CidadeTextBox.MaxLength = 30
        Me.CidadeTextBox.Name = "CidadeTextBox"
        Me.CidadeTextBox.Size = New System.Drawing.Size(224, 26)
        Me.CidadeTextBox.TabIndex = 44
        '
        'EstadoTextBox
        '
        Me.EstadoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EstadoTextBox.Location = New System.Drawing.Point(414, 55)
        Me.EstadoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EstadoTextBox.MaxLength = 2
        Me.EstadoTextBox.Name = "EstadoTextBox"
        Me.EstadoTextBox.Size = New System.Drawing.Size(42, 26)
        Me.EstadoTextBox.TabIndex = 45
        '
        'EnderecoTextBox
        '
        Me.EnderecoTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EnderecoTextBox.Location = New System.Drawing.Point(578, 55)
        Me.EnderecoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EnderecoTextBox.MaxLength = 50
        Me.EnderecoTextBox.Name = "EnderecoTextBox"
        Me.EnderecoTextBox.Size = New System.Drawing.Size(523, 26)
        Me.EnderecoTextBox.TabIndex = 46
        '
        'EndComercialTextBox
        '
        Me.EndComercialTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.EndComercialTextBox.Location = New System.Drawing.Point(150, 135)
        Me.EndComercialTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EndComercialTextBox.MaxLength = 50
        Me.EndComercialTextBox.Name = "EndComercialTextBox"
        Me.EndComercialTextBox.Size = New System.Drawing.Size(514, 26)
        Me.EndComercialTextBox.TabIndex = 50
        '
        'BairroTextBox
        '
        Me.BairroTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.BairroTextBox.Location = New System.Drawing.Point(150, 95)
        Me.BairroTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BairroTextBox.MaxLength = 40
        Me.BairroTextBox.Name = "BairroTextBox"
        Me.BairroTextBox.Size = New System.Drawing.Size(253, 26)
        Me.BairroTextBox.TabIndex = 47
        '
        'cepTextBox
        '
        Me.cepTextBox.Location = New System.Drawing.Point(476, 95)
        Me.cepTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cepTextBox.MaxLength = 10
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(188, 26)
        Me.cepTextBox.TabIndex = 48
        '
        'FoneTextBox
        '
        Me.FoneTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.FoneTextBox.Location = New System.Drawing.Point(758, 95)
        Me.FoneTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FoneTextBox.MaxLength = 50
        Me.FoneTextBox.Name = "FoneTextBox"
        Me.FoneTextBox.Size = New System.Drawing.Size(343, 26)
        Me.FoneTextBox.TabIndex = 49
        '
        'TabPageAnamnese
        '
        Me.TabPageAnamnese.Controls.Add(Me.btnHoraMarcada)
        Me.TabPageAnamnese.Controls.Add(Me.LabelNomeProp1)
        Me.TabPageAnamnese.Controls.Add(RelatorioClinicoLabel)
        Me.TabPageAnamnese.Controls.Add(Me.RelatorioClinicoTextBox)
        Me.TabPageAnamnese.Controls.Add(DataRetornoLabel)
        Me.TabPageAnamnese.Controls.Add(Me.DataRetornoTextBox)
        Me.TabPageAnamnese.Controls.Add(RetornoParaLabel)
        Me.TabPageAnamnese.Controls.Add(Me.RetornoParaTextBox)
        Me.TabPageAnamnese.Location = New System.Drawing.Point(4, 29)
        Me.TabPageAnamnese.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageAnamnese.Name = "TabPageAnamnese"
        Me.TabPageAnamnese.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageAnamnese.Size = New System.Drawing.Size(1153, 354)
        Me.TabPageAnamnese.TabIndex = 1
        Me.TabPageAnamnese.Text = "Anamnese"
        Me.TabPageAnamnese.UseVisualStyleBackColor = True
        '
        'btnHoraMarcada
        '
        Me.btnHoraMarcada.Location = New System.Drawing.Point(816, 299)
        Me.btnHoraMarcada.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnHoraMarcada.Name = "btnHoraMarcada"
        Me.btnHoraMarcada.Size = New System.Drawing.Size(132, 45)
        Me.btnHoraMarcada.TabIndex = 171
        Me.btnHoraMarcada.Text = "Hora Marcada"
        Me.btnHoraMarcada.UseVisualStyleBackColor = True
        '
        'LabelNomeProp1
        '
        Me.LabelNomeProp1.AutoSize = True
        Me.LabelNomeProp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNomeProp1.Location = New System.Drawing.Point(189, 13)
        Me.LabelNomeProp1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelNomeProp1.Name = "LabelNomeProp1"
        Me.LabelNomeProp1.Size = New System.Drawing.Size(65, 13)
        Me.LabelNomeProp1.TabIndex = 170
        Me.LabelNomeProp1.Text = "NomeProp"
        '
        'RelatorioClinicoTextBox
        '
        Me.RelatorioClinicoTextBox.Location = New System.Drawing.Point(23, 31)
        Me.RelatorioClinicoTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RelatorioClinicoTextBox.Multiline = True
        Me.RelatorioClinicoTextBox.Name = "RelatorioClinicoTextBox"
        Me.RelatorioClinicoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RelatorioClinicoTextBox.Size = New System.Drawing.Size(1084, 258)
        Me.RelatorioClinicoTextBox.TabIndex = 15
        '
        'TabPageAnexos
        '
        Me.TabPageAnexos.Controls.Add(Me.GroupBox4)
        Me.TabPageAnexos.Controls.Add(Me.GroupBox3)
        Me.TabPageAnexos.Location = New System.Drawing.Point(4, 29)
        Me.TabPageAnexos.Name = "TabPageAnexos"
        Me.TabPageAnexos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAnexos.Size = New System.Drawing.Size(1153, 354)
        Me.TabPageAnexos.TabIndex = 9
        Me.TabPageAnexos.Text = "Anexos e Impressos"
        Me.TabPageAnexos.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnVisualizarImpresso)
        Me.GroupBox4.Controls.Add(Me.ComboBoxImpressos)
        Me.GroupBox4.Location = New System.Drawing.Point(600, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(520, 320)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Impressos"
        '
        'btnVisualizarImpresso
        '
        Me.btnVisualizarImpresso.Location = New System.Drawing.Point(217, 151)
        Me.btnVisualizarImpresso.Name = "btnVisualizarImpresso"
        Me.btnVisualizarImpresso.Size = New System.Drawing.Size(130, 32)
        Me.btnVisualizarImpresso.TabIndex = 8
        Me.btnVisualizarImpresso.Text = "Visualizar"
        Me.btnVisualizarImpresso.UseVisualStyleBackColor = True
        '
        'ComboBoxImpressos
        '
        Me.ComboBoxImpressos.FormattingEnabled = True
        Me.ComboBoxImpressos.Location = New System.Drawing.Point(60, 88)
        Me.ComboBoxImpressos.Name = "ComboBoxImpressos"
        Me.ComboBoxImpressos.Size = New System.Drawing.Size(401, 28)
        Me.ComboBoxImpressos.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnExcluirImagem)
        Me.GroupBox3.Controls.Add(Me.btnInserirImagem)
        Me.GroupBox3.Controls.Add(Me.btnVisualizarImagem)
        Me.GroupBox3.Controls.Add(Me.ComboBoxImagens)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.btnExcluirAnexo)
        Me.GroupBox3.Controls.Add(Me.btnInserirAnexo)
        Me.GroupBox3.Controls.Add(Me.BtnVisualizarAnexo)
        Me.GroupBox3.Controls.Add(Me.ComboBoxAnexos)
        Me.GroupBox3.Location = New System.Drawing.Point(34, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(520, 320)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Anexos"
        '
        'btnExcluirImagem
        '
        Me.btnExcluirImagem.Location = New System.Drawing.Point(323, 269)
        Me.btnExcluirImagem.Name = "btnExcluirImagem"
        Me.btnExcluirImagem.Size = New System.Drawing.Size(130, 32)
        Me.btnExcluirImagem.TabIndex = 14
        Me.btnExcluirImagem.Text = "Excluir"
        Me.btnExcluirImagem.UseVisualStyleBackColor = True
        '
        'btnInserirImagem
        '
        Me.btnInserirImagem.Location = New System.Drawing.Point(187, 269)
        Me.btnInserirImagem.Name = "btnInserirImagem"
        Me.btnInserirImagem.Size = New System.Drawing.Size(130, 32)
        Me.btnInserirImagem.TabIndex = 13
        Me.btnInserirImagem.Text = "Inserir"
        Me.btnInserirImagem.UseVisualStyleBackColor = True
        '
        'btnVisualizarImagem
        '
        Me.btnVisualizarImagem.Location = New System.Drawing.Point(49, 269)
        Me.btnVisualizarImagem.Name = "btnVisualizarImagem"
        Me.btnVisualizarImagem.Size = New System.Drawing.Size(130, 32)
        Me.btnVisualizarImagem.TabIndex = 12
        Me.btnVisualizarImagem.Text = "Vizualizar"
        Me.btnVisualizarImagem.UseVisualStyleBackColor = True
        '
        'ComboBoxImagens
        '
        Me.ComboBoxImagens.FormattingEnabled = True
        Me.ComboBoxImagens.Location = New System.Drawing.Point(142, 217)
        Me.ComboBoxImagens.Name = "ComboBoxImagens"
        Me.ComboBoxImagens.Size = New System.Drawing.Size(311, 28)
        Me.ComboBoxImagens.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(45, 220)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 20)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Imagem:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(50, 151)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(396, 20)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "___________________________________________"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(45, 49)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 20)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Geral:"
        '
        'btnExcluirAnexo
        '
        Me.btnExcluirAnexo.Location = New System.Drawing.Point(323, 88)
        Me.btnExcluirAnexo.Name = "btnExcluirAnexo"
        Me.btnExcluirAnexo.Size = New System.Drawing.Size(130, 32)
        Me.btnExcluirAnexo.TabIndex = 7
        Me.btnExcluirAnexo.Text = "Excluir"
        Me.btnExcluirAnexo.UseVisualStyleBackColor = True
        '
        'btnInserirAnexo
        '
        Me.btnInserirAnexo.Location = New System.Drawing.Point(187, 88)
        Me.btnInserirAnexo.Name = "btnInserirAnexo"
        Me.btnInserirAnexo.Size = New System.Drawing.Size(130, 32)
        Me.btnInserirAnexo.TabIndex = 6
        Me.btnInserirAnexo.Text = "Inserir"
        Me.btnInserirAnexo.UseVisualStyleBackColor = True
        '
        'BtnVisualizarAnexo
        '
        Me.BtnVisualizarAnexo.Location = New System.Drawing.Point(49, 88)
        Me.BtnVisualizarAnexo.Name = "BtnVisualizarAnexo"
        Me.BtnVisualizarAnexo.Size = New System.Drawing.Size(130, 32)
        Me.BtnVisualizarAnexo.TabIndex = 5
        Me.BtnVisualizarAnexo.Text = "Visualizar"
        Me.BtnVisualizarAnexo.UseVisualStyleBackColor = True
        '
        'ComboBoxAnexos
        '
        Me.ComboBoxAnexos.FormattingEnabled = True
        Me.ComboBoxAnexos.Location = New System.Drawing.Point(142, 46)
        Me.ComboBoxAnexos.Name = "ComboBoxAnexos"
        Me.ComboBoxAnexos.Size = New System.Drawing.Size(311, 28)
        Me.ComboBoxAnexos.TabIndex = 4
        '
        'TabPageTabela
        '
        Me.TabPageTabela.Controls.Add(Me.GroupBoxanimais)
        Me.TabPageTabela.Location = New System.Drawing.Point(4, 29)
        Me.TabPageTabela.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageTabela.Name = "TabPageTabela"
        Me.TabPageTabela.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabPageTabela.Size = New System.Drawing.Size(1153, 354)
        Me.TabPageTabela.TabIndex = 8
        Me.TabPageTabela.Text = "Tabela"
        Me.TabPageTabela.UseVisualStyleBackColor = True
        '
        'GroupBoxanimais
        '
        Me.GroupBoxanimais.Controls.Add(Me.btnProximo)
        Me.GroupBoxanimais.Controls.Add(Me.btnAnterior)
        Me.GroupBoxanimais.Controls.Add(Me.DataGridView1)
        Me.GroupBoxanimais.Controls.Add(Me.AnimaisTextBox)
        Me.GroupBoxanimais.Location = New System.Drawing.Point(38, 34)
        Me.GroupBoxanimais.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxanimais.Name = "GroupBoxanimais"
        Me.GroupBoxanimais.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBoxanimais.Size = New System.Drawing.Size(1076, 303)
        Me.GroupBoxanimais.TabIndex = 163
        Me.GroupBoxanimais.TabStop = False
        Me.GroupBoxanimais.Text = "Animais"
        '
        'btnProximo
        '
        Me.btnProximo.Location = New System.Drawing.Point(693, 266)
        Me.btnProximo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(30, 31)
        Me.btnProximo.TabIndex = 15
        Me.btnProximo.Text = ">"
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnAnterior
        '
        Me.btnAnterior.Location = New System.Drawing.Point(335, 266)
        Me.btnAnterior.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(30, 31)
        Me.btnAnterior.TabIndex = 16
        Me.btnAnterior.Text = "<"
        Me.btnAnterior.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(22, 29)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.Size = New System.Drawing.Size(1030, 214)
        Me.DataGridView1.TabIndex = 0
        '
        'AnimaisTextBox
        '
        Me.AnimaisTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AnimaisTextBox.Location = New System.Drawing.Point(407, 273)
        Me.AnimaisTextBox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AnimaisTextBox.Name = "AnimaisTextBox"
        Me.AnimaisTextBox.Size = New System.Drawing.Size(242, 20)
        Me.AnimaisTextBox.TabIndex = 14
        Me.AnimaisTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ImpressosToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.EmailToolStripMenuItem, Me.AnexosToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 625)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(9, 3, 0, 3)
        Me.MenuStrip1.Size = New System.Drawing.Size(1170, 25)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdicionarToolStripMenuItem, Me.AdicionarMaisToolStripMenuItem, Me.GravarToolStripMenuItem, Me.AlterarProprietárioToolStripMenuItem, Me.CEPToolStripMenuItem, Me.ManualToolStripMenuItem1, Me.SairToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(61, 19)
        Me.ToolStripMenuItem1.Text = "&Arquivo"
        '
        'AdicionarToolStripMenuItem
        '
        Me.AdicionarToolStripMenuItem.Name = "AdicionarToolStripMenuItem"
        Me.AdicionarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AdicionarToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AdicionarToolStripMenuItem.Text = "A&dicionar"
        '
        'AdicionarMaisToolStripMenuItem
        '
        Me.AdicionarMaisToolStripMenuItem.Name = "AdicionarMaisToolStripMenuItem"
        Me.AdicionarMaisToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AdicionarMaisToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AdicionarMaisToolStripMenuItem.Text = "Adicionar+"
        '
        'GravarToolStripMenuItem
        '
        Me.GravarToolStripMenuItem.Name = "GravarToolStripMenuItem"
        Me.GravarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GravarToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.GravarToolStripMenuItem.Text = "&Gravar"
        '
        'AlterarProprietárioToolStripMenuItem
        '
        Me.AlterarProprietárioToolStripMenuItem.Name = "AlterarProprietárioToolStripMenuItem"
        Me.AlterarProprietárioToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AlterarProprietárioToolStripMenuItem.Text = "A&lterar proprietário"
        '
        'CEPToolStripMenuItem
        '
        Me.CEPToolStripMenuItem.Name = "CEPToolStripMenuItem"
        Me.CEPToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CEPToolStripMenuItem.Text = "CEP"
        '
        'ManualToolStripMenuItem1
        '
        Me.ManualToolStripMenuItem1.Name = "ManualToolStripMenuItem1"
        Me.ManualToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ManualToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.ManualToolStripMenuItem1.Text = "Manual"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'ImpressosToolStripMenuItem
        '
        Me.ImpressosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarteiraDevacinasToolStripMenuItem, Me.FichaToolStripMenuItem, Me.AtestadoDevacinasToolStripMenuItem, Me.VencimentoToolStripMenuItem, Me.FichaToolStripMenuItem1, Me.AtestadoDeSaúdeToolStripMenuItem, Me.HemogramasToolStripMenuItem})
        Me.ImpressosToolStripMenuItem.Name = "ImpressosToolStripMenuItem"
        Me.ImpressosToolStripMenuItem.Size = New System.Drawing.Size(72, 19)
        Me.ImpressosToolStripMenuItem.Text = "Impressos"
        '
        'CarteiraDevacinasToolStripMenuItem
        '
        Me.CarteiraDevacinasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CarteiraToolStripMenuItem, Me.RaivaToolStripMenuItem, Me.VencimentoToolStripMenuItem1, Me.VencimentoCopiarToolStripMenuItem})
        Me.CarteiraDevacinasToolStripMenuItem.Name = "CarteiraDevacinasToolStripMenuItem"
        Me.CarteiraDevacinasToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CarteiraDevacinasToolStripMenuItem.Text = "&Vacinas"
        '
        'CarteiraToolStripMenuItem
        '
        Me.CarteiraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreencherToolStripMenuItem, Me.FrenteToolStripMenuItem, Me.VersoToolStripMenuItem, Me.DescartávelToolStripMenuItem})
        Me.CarteiraToolStripMenuItem.Name = "CarteiraToolStripMenuItem"
        Me.CarteiraToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.CarteiraToolStripMenuItem.Text = "&Carteira"
        '
        'PreencherToolStripMenuItem
        '
        Me.PreencherToolStripMenuItem.Name = "PreencherToolStripMenuItem"
        Me.PreencherToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PreencherToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.PreencherToolStripMenuItem.Text = "&Preencher"
        '
        'FrenteToolStripMenuItem
        '
        Me.FrenteToolStripMenuItem.Name = "FrenteToolStripMenuItem"
        Me.FrenteToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.FrenteToolStripMenuItem.Text = "&Frente"
        '
        'VersoToolStripMenuItem
        '
        Me.VersoToolStripMenuItem.Name = "VersoToolStripMenuItem"
        Me.VersoToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.VersoToolStripMenuItem.Text = "&Verso"
        '
        'DescartávelToolStripMenuItem
        '
        Me.DescartávelToolStripMenuItem.Name = "DescartávelToolStripMenuItem"
        Me.DescartávelToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DescartávelToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.DescartávelToolStripMenuItem.Text = "&Descartável"
        '
        'RaivaToolStripMenuItem
        '
        Me.RaivaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtestadoVacRaivaToolStripMenuItem, Me.PartidaVacRaivaToolStripMenuItem})
        Me.RaivaToolStripMenuItem.Name = "RaivaToolStripMenuItem"
        Me.RaivaToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.RaivaToolStripMenuItem.Text = "&Raiva"
        '
        'AtestadoVacRaivaToolStripMenuItem
        '
        Me.AtestadoVacRaivaToolStripMenuItem.Name = "AtestadoVacRaivaToolStripMenuItem"
        Me.AtestadoVacRaivaToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.AtestadoVacRaivaToolStripMenuItem.Text = "&Atestado"
        '
        'PartidaVacRaivaToolStripMenuItem
        '
        Me.PartidaVacRaivaToolStripMenuItem.Name = "PartidaVacRaivaToolStripMenuItem"
        Me.PartidaVacRaivaToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.PartidaVacRaivaToolStripMenuItem.Text = "&Partida"
        '
        'VencimentoToolStripMenuItem1
        '
        Me.VencimentoToolStripMenuItem1.Name = "VencimentoToolStripMenuItem1"
        Me.VencimentoToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.VencimentoToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.VencimentoToolStripMenuItem1.Text = "&Vencimento"
        '
        'VencimentoCopiarToolStripMenuItem
        '
        Me.VencimentoCopiarToolStripMenuItem.Name = "VencimentoCopiarToolStripMenuItem"
        Me.VencimentoCopiarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.VencimentoCopiarToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.VencimentoCopiarToolStripMenuItem.Text = "Vencimento - Copiar"
        '
        'FichaToolStripMenuItem
        '
        Me.FichaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReciboToolStripMenuItem, Me.NotaPromissóriaToolStripMenuItem, Me.CobrançaToolStripMenuItem})
        Me.FichaToolStripMenuItem.Name = "FichaToolStripMenuItem"
        Me.FichaToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.FichaToolStripMenuItem.Text = "&Contabilidade"
        '
        'ReciboToolStripMenuItem
        '
        Me.ReciboToolStripMenuItem.Name = "ReciboToolStripMenuItem"
        Me.ReciboToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ReciboToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ReciboToolStripMenuItem.Text = "&Recibo"
        '
        'NotaPromissóriaToolStripMenuItem
        '
        Me.NotaPromissóriaToolStripMenuItem.Name = "NotaPromissóriaToolStripMenuItem"
        Me.NotaPromissóriaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.NotaPromissóriaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.NotaPromissóriaToolStripMenuItem.Text = "&Nota promissória"
        '
        'CobrançaToolStripMenuItem
        '
        Me.CobrançaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HonoráriosToolStripMenuItem, Me.CartaToolStripMenuItem, Me.JudicialToolStripMenuItem})
        Me.CobrançaToolStripMenuItem.Name = "CobrançaToolStripMenuItem"
        Me.CobrançaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CobrançaToolStripMenuItem.Text = "&Cobrança"
        '
        'HonoráriosToolStripMenuItem
        '
        Me.HonoráriosToolStripMenuItem.Name = "HonoráriosToolStripMenuItem"
        Me.HonoráriosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HonoráriosToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.HonoráriosToolStripMenuItem.Text = "&Honorários"
        '
        'CartaToolStripMenuItem
        '
        Me.CartaToolStripMenuItem.Name = "CartaToolStripMenuItem"
        Me.CartaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.CartaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.CartaToolStripMenuItem.Text = "&Carta"
        '
        'JudicialToolStripMenuItem
        '
        Me.JudicialToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComNotaPromissóriaToolStripMenuItem, Me.SemNotaPromissóriaToolStripMenuItem})
        Me.JudicialToolStripMenuItem.Name = "JudicialToolStripMenuItem"
        Me.JudicialToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.JudicialToolStripMenuItem.Text = "&Judicial"
        '
        'ComNotaPromissóriaToolStripMenuItem
        '
        Me.ComNotaPromissóriaToolStripMenuItem.Name = "ComNotaPromissóriaToolStripMenuItem"
        Me.ComNotaPromissóriaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ComNotaPromissóriaToolStripMenuItem.Text = "&Com Nota Promissória"
        '
        'SemNotaPromissóriaToolStripMenuItem
        '
        Me.SemNotaPromissóriaToolStripMenuItem.Name = "SemNotaPromissóriaToolStripMenuItem"
        Me.SemNotaPromissóriaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.SemNotaPromissóriaToolStripMenuItem.Text = "&Sem Nota Promissória"
        '
        'AtestadoDevacinasToolStripMenuItem
        '
        Me.AtestadoDevacinasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CirurgiasToolStripMenuItem, Me.EutanásiaToolStripMenuItem})
        Me.AtestadoDevacinasToolStripMenuItem.Name = "AtestadoDevacinasToolStripMenuItem"
        Me.AtestadoDevacinasToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AtestadoDevacinasToolStripMenuItem.Text = "&Autorização"
        '
        'CirurgiasToolStripMenuItem
        '
        Me.CirurgiasToolStripMenuItem.Name = "CirurgiasToolStripMenuItem"
        Me.CirurgiasToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.CirurgiasToolStripMenuItem.Text = "&Cirurgia"
        '
        'EutanásiaToolStripMenuItem
        '
        Me.EutanásiaToolStripMenuItem.Name = "EutanásiaToolStripMenuItem"
        Me.EutanásiaToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.EutanásiaToolStripMenuItem.Text = "&Eutanásia"
        '
        'VencimentoToolStripMenuItem
        '
        Me.VencimentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnderecementoToolStripMenuItem1, Me.RemetenteToolStripMenuItem})
        Me.VencimentoToolStripMenuItem.Name = "VencimentoToolStripMenuItem"
        Me.VencimentoToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.VencimentoToolStripMenuItem.Text = "&Envelopes"
        '
        'EnderecementoToolStripMenuItem1
        '
        Me.EnderecementoToolStripMenuItem1.Name = "EnderecementoToolStripMenuItem1"
        Me.EnderecementoToolStripMenuItem1.Size = New System.Drawing.Size(157, 22)
        Me.EnderecementoToolStripMenuItem1.Text = "&Enderecemento"
        '
        'RemetenteToolStripMenuItem
        '
        Me.RemetenteToolStripMenuItem.Name = "RemetenteToolStripMenuItem"
        Me.RemetenteToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RemetenteToolStripMenuItem.Text = "&Remetente"
        '
        'FichaToolStripMenuItem1
        '
        Me.FichaToolStripMenuItem1.Name = "FichaToolStripMenuItem1"
        Me.FichaToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FichaToolStripMenuItem1.Size = New System.Drawing.Size(172, 22)
        Me.FichaToolStripMenuItem1.Text = "&Ficha"
        '
        'AtestadoDeSaúdeToolStripMenuItem
        '
        Me.AtestadoDeSaúdeToolStripMenuItem.Name = "AtestadoDeSaúdeToolStripMenuItem"
        Me.AtestadoDeSaúdeToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AtestadoDeSaúdeToolStripMenuItem.Text = "A&testado de Saúde"
        '
        'HemogramasToolStripMenuItem
        '
        Me.HemogramasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HemogramaCaesToolStripMenuItem, Me.HemogramaGatosToolStripMenuItem})
        Me.HemogramasToolStripMenuItem.Name = "HemogramasToolStripMenuItem"
        Me.HemogramasToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.HemogramasToolStripMenuItem.Text = "Hemogramas"
        '
        'HemogramaCaesToolStripMenuItem
        '
        Me.HemogramaCaesToolStripMenuItem.Name = "HemogramaCaesToolStripMenuItem"
        Me.HemogramaCaesToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.HemogramaCaesToolStripMenuItem.Text = "Cães"
        '
        'HemogramaGatosToolStripMenuItem
        '
        Me.HemogramaGatosToolStripMenuItem.Name = "HemogramaGatosToolStripMenuItem"
        Me.HemogramaGatosToolStripMenuItem.Size = New System.Drawing.Size(104, 22)
        Me.HemogramaGatosToolStripMenuItem.Text = "Gatos"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.AuxDeAnamneseToolStripMenuItem, Me.receitasToolStripMenuItem, Me.medicamentosToolStripMenuItem, Me.DietaToolStripMenuItem, Me.EstudosToolStripMenuItem, Me.ExLaboratóriosToolStripMenuItem, Me.DosesToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(81, 19)
        Me.ToolStripMenuItem2.Text = "Terapêutica"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(214, 22)
        Me.ToolStripMenuItem6.Text = "R&eceita Rápida"
        '
        'AuxDeAnamneseToolStripMenuItem
        '
        Me.AuxDeAnamneseToolStripMenuItem.Name = "AuxDeAnamneseToolStripMenuItem"
        Me.AuxDeAnamneseToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AuxDeAnamneseToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.AuxDeAnamneseToolStripMenuItem.Text = "&Aux. de Anamnese"
        '
        'receitasToolStripMenuItem
        '
        Me.receitasToolStripMenuItem.Name = "receitasToolStripMenuItem"
        Me.receitasToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.receitasToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.receitasToolStripMenuItem.Text = "&receitas"
        '
        'medicamentosToolStripMenuItem
        '
        Me.medicamentosToolStripMenuItem.Name = "medicamentosToolStripMenuItem"
        Me.medicamentosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.medicamentosToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.medicamentosToolStripMenuItem.Text = "&medicamentos"
        '
        'DietaToolStripMenuItem
        '
        Me.DietaToolStripMenuItem.Name = "DietaToolStripMenuItem"
        Me.DietaToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DietaToolStripMenuItem.Text = "Dieta"
        '
        'EstudosToolStripMenuItem
        '
        Me.EstudosToolStripMenuItem.Name = "EstudosToolStripMenuItem"
        Me.EstudosToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.EstudosToolStripMenuItem.Text = "Estudos"
        '
        'ExLaboratóriosToolStripMenuItem
        '
        Me.ExLaboratóriosToolStripMenuItem.Name = "ExLaboratóriosToolStripMenuItem"
        Me.ExLaboratóriosToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.ExLaboratóriosToolStripMenuItem.Text = "Ex. Laboratórios"
        '
        'DosesToolStripMenuItem
        '
        Me.DosesToolStripMenuItem.Name = "DosesToolStripMenuItem"
        Me.DosesToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.DosesToolStripMenuItem.Text = "Doses"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VendasToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(66, 19)
        Me.ToolStripMenuItem3.Text = "&Pet Shop"
        '
        'VendasToolStripMenuItem
        '
        Me.VendasToolStripMenuItem.Name = "VendasToolStripMenuItem"
        Me.VendasToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.VendasToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.VendasToolStripMenuItem.Text = "Vendas"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabelaDeHonoráriosToolStripMenuItem, Me.livrocaixaToolStripMenuItem, Me.RelatóriosToolStripMenuItem})
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(93, 19)
        Me.ToolStripMenuItem4.Text = "&Contabilidade"
        '
        'TabelaDeHonoráriosToolStripMenuItem
        '
        Me.TabelaDeHonoráriosToolStripMenuItem.Name = "TabelaDeHonoráriosToolStripMenuItem"
        Me.TabelaDeHonoráriosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TabelaDeHonoráriosToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.TabelaDeHonoráriosToolStripMenuItem.Text = "&Tabela de Honorários"
        '
        'livrocaixaToolStripMenuItem
        '
        Me.livrocaixaToolStripMenuItem.Name = "livrocaixaToolStripMenuItem"
        Me.livrocaixaToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.livrocaixaToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.livrocaixaToolStripMenuItem.Text = "&Livro Caixa"
        '
        'RelatóriosToolStripMenuItem
        '
        Me.RelatóriosToolStripMenuItem.Name = "RelatóriosToolStripMenuItem"
        Me.RelatóriosToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.RelatóriosToolStripMenuItem.Text = "Relatórios"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeralToolStripMenuItem, Me.vacinasToolStripMenuItem, Me.GmailToolStripMenuItem})
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(53, 19)
        Me.EmailToolStripMenuItem.Text = "&E-mail"
        '
        'GeralToolStripMenuItem
        '
        Me.GeralToolStripMenuItem.Name = "GeralToolStripMenuItem"
        Me.GeralToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GeralToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GeralToolStripMenuItem.Text = "Geral"
        '
        'vacinasToolStripMenuItem
        '
        Me.vacinasToolStripMenuItem.Name = "vacinasToolStripMenuItem"
        Me.vacinasToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.vacinasToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.vacinasToolStripMenuItem.Text = "vacinas"
        '
        'GmailToolStripMenuItem
        '
        Me.GmailToolStripMenuItem.Name = "GmailToolStripMenuItem"
        Me.GmailToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.GmailToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.GmailToolStripMenuItem.Text = "Gmail"
        '
        'AnexosToolStripMenuItem
        '
        Me.AnexosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserirToolStripMenuItem, Me.VisualizarToolStripMenuItem, Me.ExcluirImagemToolStripMenuItem})
        Me.AnexosToolStripMenuItem.Name = "AnexosToolStripMenuItem"
        Me.AnexosToolStripMenuItem.Size = New System.Drawing.Size(57, 19)
        Me.AnexosToolStripMenuItem.Text = "A&nexos"
        '
        'InserirToolStripMenuItem
        '
        Me.InserirToolStripMenuItem.Name = "InserirToolStripMenuItem"
        Me.InserirToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.InserirToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.InserirToolStripMenuItem.Text = "I&nserir"
        '
        'VisualizarToolStripMenuItem
        '
        Me.VisualizarToolStripMenuItem.Name = "VisualizarToolStripMenuItem"
        Me.VisualizarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.VisualizarToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VisualizarToolStripMenuItem.Text = "&Visualizar"
        '
        'ExcluirImagemToolStripMenuItem
        '
        Me.ExcluirImagemToolStripMenuItem.Name = "ExcluirImagemToolStripMenuItem"
        Me.ExcluirImagemToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ExcluirImagemToolStripMenuItem.Text = "&Excluir"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.SobreToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 19)
        Me.AjudaToolStripMenuItem.Text = "A&juda"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ManualToolStripMenuItem.Text = "&Manual"
        '
        'SobreToolStripMenuItem
        '
        Me.SobreToolStripMenuItem.Name = "SobreToolStripMenuItem"
        Me.SobreToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.SobreToolStripMenuItem.Text = "&Sobre"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        Me.PrintDocument1.DocumentName = "Carteira de vacinas"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Document = Me.PrintDocument1
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'pnlMensagens
        '
        Me.pnlMensagens.BackColor = System.Drawing.SystemColors.Info
        Me.pnlMensagens.Controls.Add(Me.lblMensagem)
        Me.pnlMensagens.Location = New System.Drawing.Point(9, 585)
        Me.pnlMensagens.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlMensagens.Name = "pnlMensagens"
        Me.pnlMensagens.Size = New System.Drawing.Size(1151, 31)
        Me.pnlMensagens.TabIndex = 164
        '
        'lblMensagem
        '
        Me.lblMensagem.AutoSize = True
        Me.lblMensagem.Location = New System.Drawing.Point(10, 5)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(88, 20)
        Me.lblMensagem.TabIndex = 0
        Me.lblMensagem.Text = "Mensagem"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.FundoBarra
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnAdicionarProprietario)
        Me.Panel1.Controls.Add(Me.btncep)
        Me.Panel1.Controls.Add(Me.btnAdicionarMais)
        Me.Panel1.Controls.Add(Me.btnTabHonor)
        Me.Panel1.Controls.Add(Me.btnManual)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.btnGravar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1170, 92)
        Me.Panel1.TabIndex = 11
        '
        'btnAdicionarProprietario
        '
        Me.btnAdicionarProprietario.Image = My.Resources.Resources.man_and_dog_2
        Me.btnAdicionarProprietario.Location = New System.Drawing.Point(4, 0)
        Me.btnAdicionarProprietario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdicionarProprietario.Name = "btnAdicionarProprietario"
        Me.btnAdicionarProprietario.Size = New System.Drawing.Size(98, 88)
        Me.btnAdicionarProprietario.TabIndex = 202
        Me.btnAdicionarProprietario.Text = "Adicionar"
        Me.btnAdicionarProprietario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdicionarProprietario.UseVisualStyleBackColor = True
        '
        'btncep
        '
        Me.btncep.Image = CType(resources.GetObject("btncep.Image"), System.Drawing.Image)
        Me.btncep.Location = New System.Drawing.Point(428, 0)
        Me.btncep.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btncep.Name = "btncep"
        Me.btncep.Size = New System.Drawing.Size(98, 88)
        Me.btncep.TabIndex = 201
        Me.btncep.Text = "CEP"
        Me.btncep.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btncep.UseVisualStyleBackColor = True
        '
        'btnAdicionarMais
        '
        Me.btnAdicionarMais.Image = My.Resources.Resources.AdicionarAnimal
        Me.btnAdicionarMais.Location = New System.Drawing.Point(110, 0)
        Me.btnAdicionarMais.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdicionarMais.Name = "btnAdicionarMais"
        Me.btnAdicionarMais.Size = New System.Drawing.Size(98, 88)
        Me.btnAdicionarMais.TabIndex = 182
        Me.btnAdicionarMais.Text = "Adicionar+"
        Me.btnAdicionarMais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdicionarMais.UseVisualStyleBackColor = True
        '
        'btnTabHonor
        '
        Me.btnTabHonor.Image = CType(resources.GetObject("btnTabHonor.Image"), System.Drawing.Image)
        Me.btnTabHonor.Location = New System.Drawing.Point(322, 0)
        Me.btnTabHonor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnTabHonor.Name = "btnTabHonor"
        Me.btnTabHonor.Size = New System.Drawing.Size(98, 88)
        Me.btnTabHonor.TabIndex = 181
        Me.btnTabHonor.Text = "Tab. Hon."
        Me.btnTabHonor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabHonor.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Image = My.Resources.Resources.help_icon2
        Me.btnManual.Location = New System.Drawing.Point(534, 0)
        Me.btnManual.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(98, 88)
        Me.btnManual.TabIndex = 7
        Me.btnManual.Text = "Manual"
        Me.btnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = My.Resources.Resources.Sair3
        Me.btnSair.Location = New System.Drawing.Point(640, 0)
        Me.btnSair.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(98, 88)
        Me.btnSair.TabIndex = 6
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnGravar
        '
        Me.btnGravar.Image = CType(resources.GetObject("btnGravar.Image"), System.Drawing.Image)
        Me.btnGravar.Location = New System.Drawing.Point(216, 0)
        Me.btnGravar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnGravar.Name = "btnGravar"
        Me.btnGravar.Size = New System.Drawing.Size(98, 88)
        Me.btnGravar.TabIndex = 3
        Me.btnGravar.Text = "Gravar"
        Me.btnGravar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGravar.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.FundoBarra
        Me.Panel2.Controls.Add(Me.btnRelatFinac)
        Me.Panel2.Controls.Add(Me.btnLivoCaixa)
        Me.Panel2.Controls.Add(Me.btnEmailVac)
        Me.Panel2.Controls.Add(Me.btnPreencCartVac)
        Me.Panel2.Controls.Add(Me.btnExLab)
        Me.Panel2.Controls.Add(Me.btnpetshop)
        Me.Panel2.Controls.Add(Me.btnAuxAnam)
        Me.Panel2.Controls.Add(Me.btnDieta)
        Me.Panel2.Controls.Add(Me.btnEstudos)
        Me.Panel2.Controls.Add(Me.btnReceituario)
        Me.Panel2.Controls.Add(Me.btnDoses)
        Me.Panel2.Controls.Add(Me.btnmedicamentos)
        Me.Panel2.Controls.Add(Me.btnRelatorios)
        Me.Panel2.Location = New System.Drawing.Point(13, 493)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1152, 88)
        Me.Panel2.TabIndex = 9
        '
        'btnRelatFinac
        '
        Me.btnRelatFinac.Image = My.Resources.Resources.contabilidade
        Me.btnRelatFinac.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRelatFinac.Location = New System.Drawing.Point(1042, 3)
        Me.btnRelatFinac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRelatFinac.Name = "btnRelatFinac"
        Me.btnRelatFinac.Size = New System.Drawing.Size(78, 80)
        Me.btnRelatFinac.TabIndex = 183
        Me.btnRelatFinac.Text = "Relat. Financ."
        Me.btnRelatFinac.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRelatFinac.UseVisualStyleBackColor = True
        '
        'btnLivoCaixa
        '
        Me.btnLivoCaixa.Image = My.Resources.Resources.livrocaixa
        Me.btnLivoCaixa.Location = New System.Drawing.Point(955, 2)
        Me.btnLivoCaixa.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnLivoCaixa.Name = "btnLivoCaixa"
        Me.btnLivoCaixa.Size = New System.Drawing.Size(78, 80)
        Me.btnLivoCaixa.TabIndex = 182
        Me.btnLivoCaixa.Text = "L. Caixa"
        Me.btnLivoCaixa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnLivoCaixa.UseVisualStyleBackColor = True
        '
        'btnEmailVac
        '
        Me.btnEmailVac.Image = CType(resources.GetObject("btnEmailVac.Image"), System.Drawing.Image)
        Me.btnEmailVac.Location = New System.Drawing.Point(869, 2)
        Me.btnEmailVac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEmailVac.Name = "btnEmailVac"
        Me.btnEmailVac.Size = New System.Drawing.Size(78, 80)
        Me.btnEmailVac.TabIndex = 181
        Me.btnEmailVac.Text = "Vacinas"
        Me.btnEmailVac.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEmailVac.UseVisualStyleBackColor = True
        '
        'btnPreencCartVac
        '
        Me.btnPreencCartVac.Image = My.Resources.Resources.CartVacPreenc
        Me.btnPreencCartVac.Location = New System.Drawing.Point(783, 2)
        Me.btnPreencCartVac.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPreencCartVac.Name = "btnPreencCartVac"
        Me.btnPreencCartVac.Size = New System.Drawing.Size(78, 80)
        Me.btnPreencCartVac.TabIndex = 18
        Me.btnPreencCartVac.Text = "C. Vac."
        Me.btnPreencCartVac.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPreencCartVac.UseVisualStyleBackColor = True
        '
        'btnExLab
        '
        Me.btnExLab.Image = CType(resources.GetObject("btnExLab.Image"), System.Drawing.Image)
        Me.btnExLab.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExLab.Location = New System.Drawing.Point(347, 2)
        Me.btnExLab.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExLab.Name = "btnExLab"
        Me.btnExLab.Size = New System.Drawing.Size(78, 80)
        Me.btnExLab.TabIndex = 17
        Me.btnExLab.Text = "E. Lab."
        Me.btnExLab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnExLab.UseVisualStyleBackColor = True
        '
        'btnpetshop
        '
        Me.btnpetshop.Image = My.Resources.Resources.vendas
        Me.btnpetshop.Location = New System.Drawing.Point(696, 2)
        Me.btnpetshop.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnpetshop.Name = "btnpetshop"
        Me.btnpetshop.Size = New System.Drawing.Size(78, 80)
        Me.btnpetshop.TabIndex = 16
        Me.btnpetshop.Text = "Shop"
        Me.btnpetshop.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnpetshop.UseVisualStyleBackColor = True
        '
        'btnAuxAnam
        '
        Me.btnAuxAnam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAuxAnam.Image = My.Resources.Resources.auxiliar
        Me.btnAuxAnam.Location = New System.Drawing.Point(609, 2)
        Me.btnAuxAnam.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAuxAnam.Name = "btnAuxAnam"
        Me.btnAuxAnam.Size = New System.Drawing.Size(78, 80)
        Me.btnAuxAnam.TabIndex = 15
        Me.btnAuxAnam.Text = "Anamn."
        Me.btnAuxAnam.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAuxAnam.UseVisualStyleBackColor = True
        '
        'btnDieta
        '
        Me.btnDieta.Image = My.Resources.Resources.fat_dog
        Me.btnDieta.Location = New System.Drawing.Point(522, 2)
        Me.btnDieta.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDieta.Name = "btnDieta"
        Me.btnDieta.Size = New System.Drawing.Size(78, 80)
        Me.btnDieta.TabIndex = 14
        Me.btnDieta.Text = "Dieta"
        Me.btnDieta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDieta.UseVisualStyleBackColor = True
        '
        'btnEstudos
        '
        Me.btnEstudos.Image = My.Resources.Resources.estudante
        Me.btnEstudos.Location = New System.Drawing.Point(435, 2)
        Me.btnEstudos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEstudos.Name = "btnEstudos"
        Me.btnEstudos.Size = New System.Drawing.Size(78, 80)
        Me.btnEstudos.TabIndex = 13
        Me.btnEstudos.Text = "Est."
        Me.btnEstudos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEstudos.UseVisualStyleBackColor = True
        '
        'btnReceituario
        '
        Me.btnReceituario.Image = My.Resources.Resources.receitaDr
        Me.btnReceituario.Location = New System.Drawing.Point(261, 2)
        Me.btnReceituario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReceituario.Name = "btnReceituario"
        Me.btnReceituario.Size = New System.Drawing.Size(78, 80)
        Me.btnReceituario.TabIndex = 12
        Me.btnReceituario.Text = "Receit."
        Me.btnReceituario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReceituario.UseVisualStyleBackColor = True
        '
        'btnDoses
        '
        Me.btnDoses.Image = My.Resources.Resources.gota_dagua
        Me.btnDoses.Location = New System.Drawing.Point(176, 2)
        Me.btnDoses.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDoses.Name = "btnDoses"
        Me.btnDoses.Size = New System.Drawing.Size(78, 80)
        Me.btnDoses.TabIndex = 11
        Me.btnDoses.Text = "Doses"
        Me.btnDoses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDoses.UseVisualStyleBackColor = True
        '
        'btnmedicamentos
        '
        Me.btnmedicamentos.Image = My.Resources.Resources.medicamentos
        Me.btnmedicamentos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnmedicamentos.Location = New System.Drawing.Point(88, 2)
        Me.btnmedicamentos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnmedicamentos.Name = "btnmedicamentos"
        Me.btnmedicamentos.Size = New System.Drawing.Size(78, 80)
        Me.btnmedicamentos.TabIndex = 10
        Me.btnmedicamentos.Text = "Medic."
        Me.btnmedicamentos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnmedicamentos.UseVisualStyleBackColor = True
        '
        'btnRelatorios
        '
        Me.btnRelatorios.Image = CType(resources.GetObject("btnRelatorios.Image"), System.Drawing.Image)
        Me.btnRelatorios.Location = New System.Drawing.Point(9, 5)
        Me.btnRelatorios.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRelatorios.Name = "btnRelatorios"
        Me.btnRelatorios.Size = New System.Drawing.Size(78, 80)
        Me.btnRelatorios.TabIndex = 9
        Me.btnRelatorios.Text = "Relat."
        Me.btnRelatorios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRelatorios.UseVisualStyleBackColor = True
        '
        'btnTosaExcluir
        '
        Me.btnTosaExcluir.Image = My.Resources.Resources.Excluir1
        Me.btnTosaExcluir.Location = New System.Drawing.Point(1066, 218)
        Me.btnTosaExcluir.Name = "btnTosaExcluir"
        Me.btnTosaExcluir.Size = New System.Drawing.Size(40, 40)
        Me.btnTosaExcluir.TabIndex = 235
        Me.btnTosaExcluir.UseVisualStyleBackColor = True
        '
        'btnTosaCadastrar
        '
        Me.btnTosaCadastrar.Image = My.Resources.Resources.adicionar
        Me.btnTosaCadastrar.Location = New System.Drawing.Point(1066, 172)
        Me.btnTosaCadastrar.Name = "btnTosaCadastrar"
        Me.btnTosaCadastrar.Size = New System.Drawing.Size(40, 40)
        Me.btnTosaCadastrar.TabIndex = 234
        Me.btnTosaCadastrar.UseVisualStyleBackColor = True
        '
        'btnTosaEditar
        '
        Me.btnTosaEditar.Image = CType(resources.GetObject("btnTosaEditar.Image"), System.Drawing.Image)
        Me.btnTosaEditar.Location = New System.Drawing.Point(1066, 126)
        Me.btnTosaEditar.Name = "btnTosaEditar"
        Me.btnTosaEditar.Size = New System.Drawing.Size(40, 40)
        Me.btnTosaEditar.TabIndex = 233
        Me.btnTosaEditar.UseVisualStyleBackColor = True
        '
        'DataGridViewTosa
        '
        Me.DataGridViewTosa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTosa.Location = New System.Drawing.Point(35, 48)
        Me.DataGridViewTosa.Name = "DataGridViewTosa"
        Me.DataGridViewTosa.Size = New System.Drawing.Size(981, 298)
        Me.DataGridViewTosa.TabIndex = 232
        '
        'btnTosaExcel
        '
        Me.btnTosaExcel.Image = My.Resources.Resources.excel
        Me.btnTosaExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnTosaExcel.Location = New System.Drawing.Point(1066, 264)
        Me.btnTosaExcel.Name = "btnTosaExcel"
        Me.btnTosaExcel.Size = New System.Drawing.Size(40, 40)
        Me.btnTosaExcel.TabIndex = 236
        Me.btnTosaExcel.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnTosaExcel.UseVisualStyleBackColor = True
        '
        'btnHotelExcel
        '
        Me.btnHotelExcel.Image = My.Resources.Resources.excel
        Me.btnHotelExcel.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnHotelExcel.Location = New System.Drawing.Point(1042, 255)
        Me.btnHotelExcel.Name = "btnHotelExcel"
        Me.btnHotelExcel.Size = New System.Drawing.Size(40, 40)
        Me.btnHotelExcel.TabIndex = 237
        Me.btnHotelExcel.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnHotelExcel.UseVisualStyleBackColor = True
        '
        'FormAnimaisCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1170, 650)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlMensagens)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControlanimais)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormAnimaisCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cadastro de animais"
        Me.TabPageAnimal.ResumeLayout(False)
        Me.TabPageAnimal.PerformLayout()
        CType(Me.FotoAnimalPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.DataGridViewRelatFinanc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridViewRelatVac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridViewHotel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlanimais.ResumeLayout(False)
        Me.TabPageProprietario.ResumeLayout(False)
        Me.GroupBoxProprietario.ResumeLayout(False)
        Me.GroupBoxProprietario.PerformLayout()
        Me.TabPageAnamnese.ResumeLayout(False)
        Me.TabPageAnamnese.PerformLayout()
        Me.TabPageAnexos.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPageTabela.ResumeLayout(False)
        Me.GroupBoxanimais.ResumeLayout(False)
        Me.GroupBoxanimais.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlMensagens.ResumeLayout(False)
        Me.pnlMensagens.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DataGridViewTosa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

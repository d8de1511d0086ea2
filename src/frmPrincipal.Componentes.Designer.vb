Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    'OBSERVE: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique nesta área, use o Editor de Códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrincipal))
        Me.PgArquivo = New System.Windows.Forms.TabControl()
        Me.TabPageClientes = New System.Windows.Forms.TabPage()
        Me.ButtonSair = New System.Windows.Forms.Button()
        Me.BtnManual = New System.Windows.Forms.Button()
        Me.btnAnimais = New System.Windows.Forms.Button()
        Me.TabClinica = New System.Windows.Forms.TabPage()
        Me.btnCovenios = New System.Windows.Forms.Button()
        Me.BtnEspFarm = New System.Windows.Forms.Button()
        Me.BtnClinClientes = New System.Windows.Forms.Button()
        Me.btnAgendaVacinas = New System.Windows.Forms.Button()
        Me.btnAgCons = New System.Windows.Forms.Button()
        Me.btnVacinas = New System.Windows.Forms.Button()
        Me.btnExameLab = New System.Windows.Forms.Button()
        Me.btnTabHonor = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnAgendaGeral = New System.Windows.Forms.Button()
        Me.btnManual2 = New System.Windows.Forms.Button()
        Me.btnDieta = New System.Windows.Forms.Button()
        Me.btnEstudos = New System.Windows.Forms.Button()
        Me.btnReceituario = New System.Windows.Forms.Button()
        Me.btnDoses = New System.Windows.Forms.Button()
        Me.btnMedicamentos = New System.Windows.Forms.Button()
        Me.btnRelatorios = New System.Windows.Forms.Button()
        Me.TabBanhoTosa = New System.Windows.Forms.TabPage()
        Me.btnTosadores = New System.Windows.Forms.Button()
        Me.btnBTProcedimentos = New System.Windows.Forms.Button()
        Me.btnBTComissao = New System.Windows.Forms.Button()
        Me.btnBTPrecos = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.btnManual3 = New System.Windows.Forms.Button()
        Me.Agenda = New System.Windows.Forms.Button()
        Me.TabPetShop = New System.Windows.Forms.TabPage()
        Me.btnRelatVendas = New System.Windows.Forms.Button()
        Me.btnVendedores = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.btnFornecedores = New System.Windows.Forms.Button()
        Me.btnManual4 = New System.Windows.Forms.Button()
        Me.btnVendas = New System.Windows.Forms.Button()
        Me.btnEstoque = New System.Windows.Forms.Button()
        Me.TabPageHotel = New System.Windows.Forms.TabPage()
        Me.btnHotelSair = New System.Windows.Forms.Button()
        Me.btnHotelManual = New System.Windows.Forms.Button()
        Me.btnHotelClientes = New System.Windows.Forms.Button()
        Me.TabAgendas = New System.Windows.Forms.TabPage()
        Me.btnCastracoes = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnManual5 = New System.Windows.Forms.Button()
        Me.btnLinks = New System.Windows.Forms.Button()
        Me.btnTelefones = New System.Windows.Forms.Button()
        Me.btnCompromissos = New System.Windows.Forms.Button()
        Me.TabPageContab = New System.Windows.Forms.TabPage()
        Me.btnHonorarios = New System.Windows.Forms.Button()
        Me.btnFluxoCaixa = New System.Windows.Forms.Button()
        Me.btnCalcFinanc = New System.Windows.Forms.Button()
        Me.btnContasPagar = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.btnContabilidade = New System.Windows.Forms.Button()
        Me.TabManutencao = New System.Windows.Forms.TabPage()
        Me.btnSistema = New System.Windows.Forms.Button()
        Me.BtnManual1 = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnUsuario = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClínicaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatóriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MedicamentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DosesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExLabToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceituárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstudosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DietaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VacinasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabelaHonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BanhoETosaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TosadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComissãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcedimentosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PetShopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstoqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RelatóriosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FornecedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VendedoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgendasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompromissosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HoraMarcadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgConsVacRetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TelefonesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CastraçõesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LivroCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContasAPagarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FluxoDeCaixaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SistemaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PgArquivo.SuspendLayout()
        Me.TabPageClientes.SuspendLayout()
        Me.TabClinica.SuspendLayout()
        Me.TabBanhoTosa.SuspendLayout()
        Me.TabPetShop.SuspendLayout()
        Me.TabPageHotel.SuspendLayout()
        Me.TabAgendas.SuspendLayout()
        Me.TabPageContab.SuspendLayout()
        Me.TabManutencao.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PgArquivo
        '
        Me.PgArquivo.Controls.Add(Me.TabPageClientes)
        Me.PgArquivo.Controls.Add(Me.TabClinica)
        Me.PgArquivo.Controls.Add(Me.TabBanhoTosa)
        Me.PgArquivo.Controls.Add(Me.TabPetShop)
        Me.PgArquivo.Controls.Add(Me.TabPageHotel)
        Me.PgArquivo.Controls.Add(Me.TabAgendas)
        Me.PgArquivo.Controls.Add(Me.TabPageContab)
        Me.PgArquivo.Controls.Add(Me.TabManutencao)
        Me.PgArquivo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PgArquivo.Location = New System.Drawing.Point(0, 0)
        Me.PgArquivo.Name = "PgArquivo"
        Me.PgArquivo.SelectedIndex = 0
        Me.PgArquivo.Size = New System.Drawing.Size(1278, 83)
        Me.PgArquivo.TabIndex = 0
        '
        'TabPageClientes
        '
        Me.TabPageClientes.BackgroundImage = My.Resources.FundoBarra
        Me.TabPageClientes.Controls.Add(Me.ButtonSair)
        Me.TabPageClientes.Controls.Add(Me.BtnManual)
        Me.TabPageClientes.Controls.Add(Me.btnAnimais)
        Me.TabPageClientes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageClientes.Name = "TabPageClientes"
        Me.TabPageClientes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageClientes.Size = New System.Drawing.Size(1270, 57)
        Me.TabPageClientes.TabIndex = 6
        Me.TabPageClientes.Text = "Clientes"
        Me.TabPageClientes.UseVisualStyleBackColor = True
        '
        'ButtonSair
        '
        Me.ButtonSair.Image = CType(resources.GetObject("ButtonSair.Image"), System.Drawing.Image)
        Me.ButtonSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonSair.Location = New System.Drawing.Point(138, 1)
        Me.ButtonSair.Name = "ButtonSair"
        Me.ButtonSair.Size = New System.Drawing.Size(60, 55)
        Me.ButtonSair.TabIndex = 17
        Me.ButtonSair.Text = "Sair"
        Me.ButtonSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ButtonSair.UseVisualStyleBackColor = True
        '
        'BtnManual
        '
        Me.BtnManual.Image = My.Resources.help_icon
        Me.BtnManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnManual.Location = New System.Drawing.Point(72, 1)
        Me.BtnManual.Name = "BtnManual"
        Me.BtnManual.Size = New System.Drawing.Size(60, 55)
        Me.BtnManual.TabIndex = 16
        Me.BtnManual.Text = "Manual"
        Me.BtnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnManual.UseVisualStyleBackColor = True
        '
        'btnAnimais
        '
        Me.btnAnimais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnimais.ForeColor = System.Drawing.Color.DarkRed
        Me.btnAnimais.Image = CType(resources.GetObject("btnAnimais.Image"), System.Drawing.Image)
        Me.btnAnimais.Location = New System.Drawing.Point(6, 1)
        Me.btnAnimais.Name = "btnAnimais"
        Me.btnAnimais.Size = New System.Drawing.Size(60, 55)
        Me.btnAnimais.TabIndex = 13
        Me.btnAnimais.Text = "Listar"
        Me.btnAnimais.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAnimais.UseVisualStyleBackColor = True
        '
        'TabClinica
        '
        Me.TabClinica.BackgroundImage = CType(resources.GetObject("TabClinica.BackgroundImage"), System.Drawing.Image)
        Me.TabClinica.Controls.Add(Me.btnCovenios)
        Me.TabClinica.Controls.Add(Me.BtnEspFarm)
        Me.TabClinica.Controls.Add(Me.BtnClinClientes)
        Me.TabClinica.Controls.Add(Me.btnAgendaVacinas)
        Me.TabClinica.Controls.Add(Me.btnAgCons)
        Me.TabClinica.Controls.Add(Me.btnVacinas)
        Me.TabClinica.Controls.Add(Me.btnExameLab)
        Me.TabClinica.Controls.Add(Me.btnTabHonor)
        Me.TabClinica.Controls.Add(Me.Button1)
        Me.TabClinica.Controls.Add(Me.btnAgendaGeral)
        Me.TabClinica.Controls.Add(Me.btnManual2)
        Me.TabClinica.Controls.Add(Me.btnDieta)
        Me.TabClinica.Controls.Add(Me.btnEstudos)
        Me.TabClinica.Controls.Add(Me.btnReceituario)
        Me.TabClinica.Controls.Add(Me.btnDoses)
        Me.TabClinica.Controls.Add(Me.btnMedicamentos)
        Me.TabClinica.Controls.Add(Me.btnRelatorios)
        Me.TabClinica.Location = New System.Drawing.Point(4, 22)
        Me.TabClinica.Name = "TabClinica"
        Me.TabClinica.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClinica.Size = New System.Drawing.Size(1270, 57)
        Me.TabClinica.TabIndex = 1
        Me.TabClinica.Text = "Clínica"
        Me.TabClinica.UseVisualStyleBackColor = True
        '
        'btnCovenios
        '
        Me.btnCovenios.Image = CType(resources.GetObject("btnCovenios.Image"), System.Drawing.Image)
        Me.btnCovenios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCovenios.Location = New System.Drawing.Point(980, 3)
        Me.btnCovenios.Name = "btnCovenios"
        Me.btnCovenios.Size = New System.Drawing.Size(71, 55)
        Me.btnCovenios.TabIndex = 22
        Me.btnCovenios.Text = "Convênios"
        Me.btnCovenios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCovenios.UseVisualStyleBackColor = True
        '
        'BtnEspFarm
        '
        Me.BtnEspFarm.Image = CType(resources.GetObject("BtnEspFarm.Image"), System.Drawing.Image)
        Me.BtnEspFarm.Location = New System.Drawing.Point(850, 3)
        Me.BtnEspFarm.Name = "BtnEspFarm"
        Me.BtnEspFarm.Size = New System.Drawing.Size(64, 55)
        Me.BtnEspFarm.TabIndex = 21
        Me.BtnEspFarm.Text = "E. Farm."
        Me.BtnEspFarm.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnEspFarm.UseVisualStyleBackColor = True
        '
        'BtnClinClientes
        '
        Me.BtnClinClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClinClientes.ForeColor = System.Drawing.Color.DarkRed
        Me.BtnClinClientes.Image = CType(resources.GetObject("BtnClinClientes.Image"), System.Drawing.Image)
        Me.BtnClinClientes.Location = New System.Drawing.Point(3, 3)
        Me.BtnClinClientes.Name = "BtnClinClientes"
        Me.BtnClinClientes.Size = New System.Drawing.Size(60, 55)
        Me.BtnClinClientes.TabIndex = 20
        Me.BtnClinClientes.Text = "Clientes"
        Me.BtnClinClientes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnClinClientes.UseVisualStyleBackColor = True
        '
        'btnAgendaVacinas
        '
        Me.btnAgendaVacinas.Image = My.Resources.clientes1
        Me.btnAgendaVacinas.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAgendaVacinas.Location = New System.Drawing.Point(132, 4)
        Me.btnAgendaVacinas.Name = "btnAgendaVacinas"
        Me.btnAgendaVacinas.Size = New System.Drawing.Size(60, 55)
        Me.btnAgendaVacinas.TabIndex = 19
        Me.btnAgendaVacinas.Text = "Ag. Vacinas"
        Me.btnAgendaVacinas.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnAgendaVacinas.UseVisualStyleBackColor = True
        '
        'btnAgCons
        '
        Me.btnAgCons.Image = CType(resources.GetObject("btnAgCons.Image"), System.Drawing.Image)
        Me.btnAgCons.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgCons.Location = New System.Drawing.Point(198, 3)
        Me.btnAgCons.Name = "btnAgCons"
        Me.btnAgCons.Size = New System.Drawing.Size(60, 55)
        Me.btnAgCons.TabIndex = 18
        Me.btnAgCons.Text = "Hora M."
        Me.btnAgCons.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgCons.UseVisualStyleBackColor = True
        '
        'btnVacinas
        '
        Me.btnVacinas.Image = My.Resources.vacinas
        Me.btnVacinas.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVacinas.Location = New System.Drawing.Point(780, 3)
        Me.btnVacinas.Name = "btnVacinas"
        Me.btnVacinas.Size = New System.Drawing.Size(64, 55)
        Me.btnVacinas.TabIndex = 16
        Me.btnVacinas.Text = "Vacinas"
        Me.btnVacinas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVacinas.UseVisualStyleBackColor = True
        '
        'btnExameLab
        '
        Me.btnExameLab.Image = CType(resources.GetObject("btnExameLab.Image"), System.Drawing.Image)
        Me.btnExameLab.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnExameLab.Location = New System.Drawing.Point(501, 3)
        Me.btnExameLab.Name = "btnExameLab"
        Me.btnExameLab.Size = New System.Drawing.Size(70, 55)
        Me.btnExameLab.TabIndex = 15
        Me.btnExameLab.Text = "Ex. Lab."
        Me.btnExameLab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnExameLab.UseVisualStyleBackColor = True
        '
        'btnTabHonor
        '
        Me.btnTabHonor.Image = CType(resources.GetObject("btnTabHonor.Image"), System.Drawing.Image)
        Me.btnTabHonor.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTabHonor.Location = New System.Drawing.Point(915, 3)
        Me.btnTabHonor.Name = "btnTabHonor"
        Me.btnTabHonor.Size = New System.Drawing.Size(64, 55)
        Me.btnTabHonor.TabIndex = 14
        Me.btnTabHonor.Text = "Tab. Hon."
        Me.btnTabHonor.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabHonor.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(1118, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 55)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Sair"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnAgendaGeral
        '
        Me.btnAgendaGeral.Image = CType(resources.GetObject("btnAgendaGeral.Image"), System.Drawing.Image)
        Me.btnAgendaGeral.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnAgendaGeral.Location = New System.Drawing.Point(66, 3)
        Me.btnAgendaGeral.Name = "btnAgendaGeral"
        Me.btnAgendaGeral.Size = New System.Drawing.Size(60, 55)
        Me.btnAgendaGeral.TabIndex = 11
        Me.btnAgendaGeral.Text = "Cons."
        Me.btnAgendaGeral.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnAgendaGeral.UseVisualStyleBackColor = True
        '
        'btnManual2
        '
        Me.btnManual2.Image = My.Resources.help_icon
        Me.btnManual2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual2.Location = New System.Drawing.Point(1052, 3)
        Me.btnManual2.Name = "btnManual2"
        Me.btnManual2.Size = New System.Drawing.Size(60, 55)
        Me.btnManual2.TabIndex = 9
        Me.btnManual2.Text = "Manual"
        Me.btnManual2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual2.UseVisualStyleBackColor = True
        '
        'btnDieta
        '
        Me.btnDieta.Image = My.Resources.fat_dog
        Me.btnDieta.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDieta.Location = New System.Drawing.Point(717, 3)
        Me.btnDieta.Name = "btnDieta"
        Me.btnDieta.Size = New System.Drawing.Size(60, 55)
        Me.btnDieta.TabIndex = 8
        Me.btnDieta.Text = "Dieta"
        Me.btnDieta.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDieta.UseVisualStyleBackColor = True
        '
        'btnEstudos
        '
        Me.btnEstudos.Image = My.Resources.estudante
        Me.btnEstudos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEstudos.Location = New System.Drawing.Point(653, 3)
        Me.btnEstudos.Name = "btnEstudos"
        Me.btnEstudos.Size = New System.Drawing.Size(60, 55)
        Me.btnEstudos.TabIndex = 7
        Me.btnEstudos.Text = "Estudos"
        Me.btnEstudos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEstudos.UseVisualStyleBackColor = True
        '
        'btnReceituario
        '
        Me.btnReceituario.Image = My.Resources.receitaDr
        Me.btnReceituario.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReceituario.Location = New System.Drawing.Point(577, 3)
        Me.btnReceituario.Name = "btnReceituario"
        Me.btnReceituario.Size = New System.Drawing.Size(70, 55)
        Me.btnReceituario.TabIndex = 6
        Me.btnReceituario.Text = "Receituário"
        Me.btnReceituario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnReceituario.UseVisualStyleBackColor = True
        '
        'btnDoses
        '
        Me.btnDoses.Image = My.Resources.gota_dagua
        Me.btnDoses.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDoses.Location = New System.Drawing.Point(438, 3)
        Me.btnDoses.Name = "btnDoses"
        Me.btnDoses.Size = New System.Drawing.Size(60, 55)
        Me.btnDoses.TabIndex = 5
        Me.btnDoses.Text = "Doses"
        Me.btnDoses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDoses.UseVisualStyleBackColor = True
        '
        'btnMedicamentos
        '
        Me.btnMedicamentos.Image = My.Resources.medicamentos
        Me.btnMedicamentos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMedicamentos.Location = New System.Drawing.Point(337, 3)
        Me.btnMedicamentos.Name = "btnMedicamentos"
        Me.btnMedicamentos.Size = New System.Drawing.Size(95, 55)
        Me.btnMedicamentos.TabIndex = 4
        Me.btnMedicamentos.Text = "Medicamentos"
        Me.btnMedicamentos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMedicamentos.UseVisualStyleBackColor = True
        '
        'btnRelatorios
        '
        Me.btnRelatorios.Image = My.Resources.relatorios
        Me.btnRelatorios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRelatorios.Location = New System.Drawing.Point(261, 3)
        Me.btnRelatorios.Name = "btnRelatorios"
        Me.btnRelatorios.Size = New System.Drawing.Size(70, 55)
        Me.btnRelatorios.TabIndex = 3
        Me.btnRelatorios.Text = "Relatórios"
        Me.btnRelatorios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRelatorios.UseVisualStyleBackColor = True
        '
        'TabBanhoTosa
        '
        Me.TabBanhoTosa.BackgroundImage = CType(resources.GetObject("TabBanhoTosa.BackgroundImage"), System.Drawing.Image)
        Me.TabBanhoTosa.Controls.Add(Me.btnTosadores)
        Me.TabBanhoTosa.Controls.Add(Me.btnBTProcedimentos)
        Me.TabBanhoTosa.Controls.Add(Me.btnBTComissao)
        Me.TabBanhoTosa.Controls.Add(Me.btnBTPrecos)
        Me.TabBanhoTosa.Controls.Add(Me.Button2)
        Me.TabBanhoTosa.Controls.Add(Me.btnManual3)
        Me.TabBanhoTosa.Controls.Add(Me.Agenda)
        Me.TabBanhoTosa.Location = New System.Drawing.Point(4, 22)
        Me.TabBanhoTosa.Name = "TabBanhoTosa"
        Me.TabBanhoTosa.Size = New System.Drawing.Size(1270, 57)
        Me.TabBanhoTosa.TabIndex = 2
        Me.TabBanhoTosa.Text = "Banho e Tosa"
        Me.TabBanhoTosa.UseVisualStyleBackColor = True
        '
        'btnTosadores
        '
        Me.btnTosadores.Image = CType(resources.GetObject("btnTosadores.Image"), System.Drawing.Image)
        Me.btnTosadores.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTosadores.Location = New System.Drawing.Point(71, 1)
        Me.btnTosadores.Name = "btnTosadores"
        Me.btnTosadores.Size = New System.Drawing.Size(65, 54)
        Me.btnTosadores.TabIndex = 10
        Me.btnTosadores.Text = "Tosadores"
        Me.btnTosadores.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnTosadores.UseVisualStyleBackColor = True
        '
        'btnBTProcedimentos
        '
        Me.btnBTProcedimentos.Image = CType(resources.GetObject("btnBTProcedimentos.Image"), System.Drawing.Image)
        Me.btnBTProcedimentos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBTProcedimentos.Location = New System.Drawing.Point(273, 1)
        Me.btnBTProcedimentos.Name = "btnBTProcedimentos"
        Me.btnBTProcedimentos.Size = New System.Drawing.Size(88, 54)
        Me.btnBTProcedimentos.TabIndex = 9
        Me.btnBTProcedimentos.Text = "Procedimentos"
        Me.btnBTProcedimentos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBTProcedimentos.UseVisualStyleBackColor = True
        '
        'btnBTComissao
        '
        Me.btnBTComissao.Image = CType(resources.GetObject("btnBTComissao.Image"), System.Drawing.Image)
        Me.btnBTComissao.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBTComissao.Location = New System.Drawing.Point(202, 1)
        Me.btnBTComissao.Name = "btnBTComissao"
        Me.btnBTComissao.Size = New System.Drawing.Size(65, 54)
        Me.btnBTComissao.TabIndex = 8
        Me.btnBTComissao.Text = "Comissão"
        Me.btnBTComissao.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnBTComissao.UseVisualStyleBackColor = True
        '
        'btnBTPrecos
        '
        Me.btnBTPrecos.Image = My.Resources.contabilidade
        Me.btnBTPrecos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBTPrecos.Location = New System.Drawing.Point(138, 1)
        Me.btnBTPrecos.Name = "btnBTPrecos"
        Me.btnBTPrecos.Size = New System.Drawing.Size(58, 54)
        Me.btnBTPrecos.TabIndex = 7
        Me.btnBTPrecos.Text = "Precos"
        Me.btnBTPrecos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnBTPrecos.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(438, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 54)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Sair"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'btnManual3
        '
        Me.btnManual3.Image = My.Resources.help_icon
        Me.btnManual3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual3.Location = New System.Drawing.Point(367, 1)
        Me.btnManual3.Name = "btnManual3"
        Me.btnManual3.Size = New System.Drawing.Size(65, 54)
        Me.btnManual3.TabIndex = 5
        Me.btnManual3.Text = "Manual"
        Me.btnManual3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual3.UseVisualStyleBackColor = True
        '
        'Agenda
        '
        Me.Agenda.Image = CType(resources.GetObject("Agenda.Image"), System.Drawing.Image)
        Me.Agenda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Agenda.Location = New System.Drawing.Point(8, 1)
        Me.Agenda.Name = "Agenda"
        Me.Agenda.Size = New System.Drawing.Size(58, 54)
        Me.Agenda.TabIndex = 1
        Me.Agenda.Text = "Agenda"
        Me.Agenda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Agenda.UseVisualStyleBackColor = True
        '
        'TabPetShop
        '
        Me.TabPetShop.BackgroundImage = My.Resources.FundoBarra
        Me.TabPetShop.Controls.Add(Me.btnRelatVendas)
        Me.TabPetShop.Controls.Add(Me.btnVendedores)
        Me.TabPetShop.Controls.Add(Me.Button3)
        Me.TabPetShop.Controls.Add(Me.btnFornecedores)
        Me.TabPetShop.Controls.Add(Me.btnManual4)
        Me.TabPetShop.Controls.Add(Me.btnVendas)
        Me.TabPetShop.Controls.Add(Me.btnEstoque)
        Me.TabPetShop.Location = New System.Drawing.Point(4, 22)
        Me.TabPetShop.Name = "TabPetShop"
        Me.TabPetShop.Size = New System.Drawing.Size(1270, 57)
        Me.TabPetShop.TabIndex = 3
        Me.TabPetShop.Text = "Pet Shop"
        Me.TabPetShop.UseVisualStyleBackColor = True
        '
        'btnRelatVendas
        '
        Me.btnRelatVendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRelatVendas.Image = My.Resources.relatorios
        Me.btnRelatVendas.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRelatVendas.Location = New System.Drawing.Point(131, 1)
        Me.btnRelatVendas.Name = "btnRelatVendas"
        Me.btnRelatVendas.Size = New System.Drawing.Size(58, 54)
        Me.btnRelatVendas.TabIndex = 8
        Me.btnRelatVendas.Text = "Relatório"
        Me.btnRelatVendas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnRelatVendas.UseVisualStyleBackColor = True
        '
        'btnVendedores
        '
        Me.btnVendedores.AccessibleDescription = ""
        Me.btnVendedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVendedores.Image = CType(resources.GetObject("btnVendedores.Image"), System.Drawing.Image)
        Me.btnVendedores.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnVendedores.Location = New System.Drawing.Point(284, 1)
        Me.btnVendedores.Name = "btnVendedores"
        Me.btnVendedores.Size = New System.Drawing.Size(69, 54)
        Me.btnVendedores.TabIndex = 7
        Me.btnVendedores.Text = "Vendedores"
        Me.btnVendedores.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnVendedores.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(423, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 54)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Sair"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnFornecedores
        '
        Me.btnFornecedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFornecedores.Image = My.Resources.fonecedores
        Me.btnFornecedores.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnFornecedores.Location = New System.Drawing.Point(195, 1)
        Me.btnFornecedores.Name = "btnFornecedores"
        Me.btnFornecedores.Size = New System.Drawing.Size(82, 54)
        Me.btnFornecedores.TabIndex = 5
        Me.btnFornecedores.Text = "Fornecedores"
        Me.btnFornecedores.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnFornecedores.UseVisualStyleBackColor = True
        '
        'btnManual4
        '
        Me.btnManual4.AccessibleDescription = ""
        Me.btnManual4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManual4.Image = My.Resources.help_icon1
        Me.btnManual4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual4.Location = New System.Drawing.Point(359, 1)
        Me.btnManual4.Name = "btnManual4"
        Me.btnManual4.Size = New System.Drawing.Size(58, 54)
        Me.btnManual4.TabIndex = 4
        Me.btnManual4.Text = "Manual"
        Me.btnManual4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual4.UseVisualStyleBackColor = True
        '
        'btnVendas
        '
        Me.btnVendas.AccessibleDescription = ""
        Me.btnVendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVendas.Image = My.Resources.vender2
        Me.btnVendas.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnVendas.Location = New System.Drawing.Point(3, 1)
        Me.btnVendas.Name = "btnVendas"
        Me.btnVendas.Size = New System.Drawing.Size(58, 54)
        Me.btnVendas.TabIndex = 2
        Me.btnVendas.Text = "Vendas"
        Me.btnVendas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnVendas.UseVisualStyleBackColor = True
        '
        'btnEstoque
        '
        Me.btnEstoque.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEstoque.Image = My.Resources.ControleEstoque
        Me.btnEstoque.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnEstoque.Location = New System.Drawing.Point(67, 1)
        Me.btnEstoque.Name = "btnEstoque"
        Me.btnEstoque.Size = New System.Drawing.Size(58, 54)
        Me.btnEstoque.TabIndex = 1
        Me.btnEstoque.Text = "Estoque"
        Me.btnEstoque.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnEstoque.UseVisualStyleBackColor = True
        '
        'TabPageHotel
        '
        Me.TabPageHotel.BackgroundImage = My.Resources.FundoBarra
        Me.TabPageHotel.Controls.Add(Me.btnHotelSair)
        Me.TabPageHotel.Controls.Add(Me.btnHotelManual)
        Me.TabPageHotel.Controls.Add(Me.btnHotelClientes)
        Me.TabPageHotel.Location = New System.Drawing.Point(4, 22)
        Me.TabPageHotel.Name = "TabPageHotel"
        Me.TabPageHotel.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageHotel.Size = New System.Drawing.Size(1270, 57)
        Me.TabPageHotel.TabIndex = 7
        Me.TabPageHotel.Text = "Hotel"
        Me.TabPageHotel.UseVisualStyleBackColor = True
        '
        'btnHotelSair
        '
        Me.btnHotelSair.Image = CType(resources.GetObject("btnHotelSair.Image"), System.Drawing.Image)
        Me.btnHotelSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHotelSair.Location = New System.Drawing.Point(145, 3)
        Me.btnHotelSair.Name = "btnHotelSair"
        Me.btnHotelSair.Size = New System.Drawing.Size(65, 54)
        Me.btnHotelSair.TabIndex = 23
        Me.btnHotelSair.Text = "Sair"
        Me.btnHotelSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHotelSair.UseVisualStyleBackColor = True
        '
        'btnHotelManual
        '
        Me.btnHotelManual.Image = My.Resources.help_icon
        Me.btnHotelManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHotelManual.Location = New System.Drawing.Point(74, 3)
        Me.btnHotelManual.Name = "btnHotelManual"
        Me.btnHotelManual.Size = New System.Drawing.Size(65, 54)
        Me.btnHotelManual.TabIndex = 22
        Me.btnHotelManual.Text = "Manual"
        Me.btnHotelManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHotelManual.UseVisualStyleBackColor = True
        '
        'btnHotelClientes
        '
        Me.btnHotelClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHotelClientes.ForeColor = System.Drawing.Color.Black
        Me.btnHotelClientes.Image = My.Resources.AdicionarAnimal
        Me.btnHotelClientes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHotelClientes.Location = New System.Drawing.Point(0, 2)
        Me.btnHotelClientes.Name = "btnHotelClientes"
        Me.btnHotelClientes.Size = New System.Drawing.Size(72, 55)
        Me.btnHotelClientes.TabIndex = 21
        Me.btnHotelClientes.Text = "Hospedes"
        Me.btnHotelClientes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHotelClientes.UseVisualStyleBackColor = True
        '
        'TabAgendas
        '
        Me.TabAgendas.BackgroundImage = My.Resources.FundoBarra
        Me.TabAgendas.Controls.Add(Me.btnCastracoes)
        Me.TabAgendas.Controls.Add(Me.Button4)
        Me.TabAgendas.Controls.Add(Me.btnManual5)
        Me.TabAgendas.Controls.Add(Me.btnLinks)
        Me.TabAgendas.Controls.Add(Me.btnTelefones)
        Me.TabAgendas.Controls.Add(Me.btnCompromissos)
        Me.TabAgendas.Location = New System.Drawing.Point(4, 22)
        Me.TabAgendas.Name = "TabAgendas"
        Me.TabAgendas.Size = New System.Drawing.Size(1270, 57)
        Me.TabAgendas.TabIndex = 4
        Me.TabAgendas.Text = "Agendas"
        Me.TabAgendas.UseVisualStyleBackColor = True
        '
        'btnCastracoes
        '
        Me.btnCastracoes.Image = CType(resources.GetObject("btnCastracoes.Image"), System.Drawing.Image)
        Me.btnCastracoes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCastracoes.Location = New System.Drawing.Point(166, 0)
        Me.btnCastracoes.Name = "btnCastracoes"
        Me.btnCastracoes.Size = New System.Drawing.Size(70, 54)
        Me.btnCastracoes.TabIndex = 6
        Me.btnCastracoes.Text = "Castrações"
        Me.btnCastracoes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCastracoes.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(425, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(65, 54)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Sair"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnManual5
        '
        Me.btnManual5.Image = My.Resources.help_icon
        Me.btnManual5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual5.Location = New System.Drawing.Point(354, 0)
        Me.btnManual5.Name = "btnManual5"
        Me.btnManual5.Size = New System.Drawing.Size(65, 54)
        Me.btnManual5.TabIndex = 4
        Me.btnManual5.Text = "Manual"
        Me.btnManual5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual5.UseVisualStyleBackColor = True
        '
        'btnLinks
        '
        Me.btnLinks.Image = CType(resources.GetObject("btnLinks.Image"), System.Drawing.Image)
        Me.btnLinks.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLinks.Location = New System.Drawing.Point(244, 0)
        Me.btnLinks.Name = "btnLinks"
        Me.btnLinks.Size = New System.Drawing.Size(104, 54)
        Me.btnLinks.TabIndex = 3
        Me.btnLinks.Text = "Links"
        Me.btnLinks.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnLinks.UseVisualStyleBackColor = True
        '
        'btnTelefones
        '
        Me.btnTelefones.Image = My.Resources.telefone
        Me.btnTelefones.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTelefones.Location = New System.Drawing.Point(95, 0)
        Me.btnTelefones.Name = "btnTelefones"
        Me.btnTelefones.Size = New System.Drawing.Size(65, 54)
        Me.btnTelefones.TabIndex = 2
        Me.btnTelefones.Text = "Telefones"
        Me.btnTelefones.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTelefones.UseVisualStyleBackColor = True
        '
        'btnCompromissos
        '
        Me.btnCompromissos.Image = My.Resources.compromisso
        Me.btnCompromissos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCompromissos.Location = New System.Drawing.Point(3, 1)
        Me.btnCompromissos.Name = "btnCompromissos"
        Me.btnCompromissos.Size = New System.Drawing.Size(89, 54)
        Me.btnCompromissos.TabIndex = 1
        Me.btnCompromissos.Text = "Compromissos"
        Me.btnCompromissos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCompromissos.UseVisualStyleBackColor = True
        '
        'TabPageContab
        '
        Me.TabPageContab.BackgroundImage = My.Resources.FundoBarra
        Me.TabPageContab.Controls.Add(Me.btnHonorarios)
        Me.TabPageContab.Controls.Add(Me.btnFluxoCaixa)
        Me.TabPageContab.Controls.Add(Me.btnCalcFinanc)
        Me.TabPageContab.Controls.Add(Me.btnContasPagar)
        Me.TabPageContab.Controls.Add(Me.Button5)
        Me.TabPageContab.Controls.Add(Me.Button6)
        Me.TabPageContab.Controls.Add(Me.btnContabilidade)
        Me.TabPageContab.Location = New System.Drawing.Point(4, 22)
        Me.TabPageContab.Name = "TabPageContab"
        Me.TabPageContab.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageContab.Size = New System.Drawing.Size(1270, 57)
        Me.TabPageContab.TabIndex = 5
        Me.TabPageContab.Text = "Contabilidade"
        Me.TabPageContab.UseVisualStyleBackColor = True
        '
        'btnHonorarios
        '
        Me.btnHonorarios.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHonorarios.Image = My.Resources.excel
        Me.btnHonorarios.Location = New System.Drawing.Point(92, 2)
        Me.btnHonorarios.Name = "btnHonorarios"
        Me.btnHonorarios.Size = New System.Drawing.Size(66, 54)
        Me.btnHonorarios.TabIndex = 18
        Me.btnHonorarios.Text = "Honorários"
        Me.btnHonorarios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnHonorarios.UseVisualStyleBackColor = True
        '
        'btnFluxoCaixa
        '
        Me.btnFluxoCaixa.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFluxoCaixa.Image = CType(resources.GetObject("btnFluxoCaixa.Image"), System.Drawing.Image)
        Me.btnFluxoCaixa.Location = New System.Drawing.Point(252, 3)
        Me.btnFluxoCaixa.Name = "btnFluxoCaixa"
        Me.btnFluxoCaixa.Size = New System.Drawing.Size(66, 54)
        Me.btnFluxoCaixa.TabIndex = 17
        Me.btnFluxoCaixa.Text = "Fluxo de Caixa"
        Me.btnFluxoCaixa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFluxoCaixa.UseVisualStyleBackColor = True
        '
        'btnCalcFinanc
        '
        Me.btnCalcFinanc.Image = CType(resources.GetObject("btnCalcFinanc.Image"), System.Drawing.Image)
        Me.btnCalcFinanc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCalcFinanc.Location = New System.Drawing.Point(324, 2)
        Me.btnCalcFinanc.Name = "btnCalcFinanc"
        Me.btnCalcFinanc.Size = New System.Drawing.Size(65, 54)
        Me.btnCalcFinanc.TabIndex = 16
        Me.btnCalcFinanc.Text = "Cálculos"
        Me.btnCalcFinanc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCalcFinanc.UseVisualStyleBackColor = True
        '
        'btnContasPagar
        '
        Me.btnContasPagar.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContasPagar.Image = My.Resources.ContasPagar
        Me.btnContasPagar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnContasPagar.Location = New System.Drawing.Point(163, 3)
        Me.btnContasPagar.Name = "btnContasPagar"
        Me.btnContasPagar.Size = New System.Drawing.Size(83, 54)
        Me.btnContasPagar.TabIndex = 15
        Me.btnContasPagar.Text = "Contas a Pagar"
        Me.btnContasPagar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnContasPagar.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(466, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(65, 54)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "Sair"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = My.Resources.help_icon
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(395, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(65, 54)
        Me.Button6.TabIndex = 13
        Me.Button6.Text = "Manual"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'btnContabilidade
        '
        Me.btnContabilidade.Image = My.Resources.contabilidade1
        Me.btnContabilidade.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnContabilidade.Location = New System.Drawing.Point(3, 1)
        Me.btnContabilidade.Name = "btnContabilidade"
        Me.btnContabilidade.Size = New System.Drawing.Size(83, 54)
        Me.btnContabilidade.TabIndex = 3
        Me.btnContabilidade.Text = "Livro Caixa"
        Me.btnContabilidade.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnContabilidade.UseVisualStyleBackColor = True
        '
        'TabManutencao
        '
        Me.TabManutencao.BackgroundImage = CType(resources.GetObject("TabManutencao.BackgroundImage"), System.Drawing.Image)
        Me.TabManutencao.Controls.Add(Me.btnSistema)
        Me.TabManutencao.Controls.Add(Me.BtnManual1)
        Me.TabManutencao.Controls.Add(Me.btnSair)
        Me.TabManutencao.Controls.Add(Me.btnUsuario)
        Me.TabManutencao.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TabManutencao.Location = New System.Drawing.Point(4, 22)
        Me.TabManutencao.Name = "TabManutencao"
        Me.TabManutencao.Padding = New System.Windows.Forms.Padding(3)
        Me.TabManutencao.Size = New System.Drawing.Size(1270, 57)
        Me.TabManutencao.TabIndex = 0
        Me.TabManutencao.Text = "Manutenção"
        Me.TabManutencao.UseVisualStyleBackColor = True
        '
        'btnSistema
        '
        Me.btnSistema.Image = CType(resources.GetObject("btnSistema.Image"), System.Drawing.Image)
        Me.btnSistema.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSistema.Location = New System.Drawing.Point(77, 3)
        Me.btnSistema.Name = "btnSistema"
        Me.btnSistema.Size = New System.Drawing.Size(65, 51)
        Me.btnSistema.TabIndex = 11
        Me.btnSistema.Text = "Sistema"
        Me.btnSistema.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSistema.UseVisualStyleBackColor = True
        '
        'BtnManual1
        '
        Me.BtnManual1.Image = My.Resources.help_icon
        Me.BtnManual1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnManual1.Location = New System.Drawing.Point(148, 3)
        Me.BtnManual1.Name = "BtnManual1"
        Me.BtnManual1.Size = New System.Drawing.Size(65, 51)
        Me.BtnManual1.TabIndex = 3
        Me.BtnManual1.Text = "Manual"
        Me.BtnManual1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnManual1.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = CType(resources.GetObject("btnSair.Image"), System.Drawing.Image)
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(219, 3)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(65, 51)
        Me.btnSair.TabIndex = 2
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnUsuario
        '
        Me.btnUsuario.Image = CType(resources.GetObject("btnUsuario.Image"), System.Drawing.Image)
        Me.btnUsuario.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUsuario.Location = New System.Drawing.Point(6, 3)
        Me.btnUsuario.Name = "btnUsuario"
        Me.btnUsuario.Size = New System.Drawing.Size(65, 51)
        Me.btnUsuario.TabIndex = 0
        Me.btnUsuario.Text = "Usuários"
        Me.btnUsuario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnUsuario.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel1.Controls.Add(Me.PgArquivo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1278, 83)
        Me.Panel1.TabIndex = 2
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.ClínicaToolStripMenuItem, Me.BanhoETosaToolStripMenuItem, Me.PetShopToolStripMenuItem, Me.AgendasToolStripMenuItem, Me.ContabilidadeToolStripMenuItem, Me.ToolStripMenuItem7})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 599)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1278, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.ToolStripMenuItem1, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "&Arquivo"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ManualToolStripMenuItem.Text = "&Manual"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem1.Text = "Sobre"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.SairToolStripMenuItem.Text = "&Sair"
        '
        'ClínicaToolStripMenuItem
        '
        Me.ClínicaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListagemToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.RelatóriosToolStripMenuItem, Me.MedicamentosToolStripMenuItem, Me.DosesToolStripMenuItem, Me.ExLabToolStripMenuItem, Me.ReceituárioToolStripMenuItem, Me.EstudosToolStripMenuItem, Me.DietaToolStripMenuItem, Me.VacinasToolStripMenuItem, Me.TabelaHonToolStripMenuItem, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ClínicaToolStripMenuItem.Name = "ClínicaToolStripMenuItem"
        Me.ClínicaToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ClínicaToolStripMenuItem.Text = "&Clínica"
        '
        'ListagemToolStripMenuItem
        '
        Me.ListagemToolStripMenuItem.Name = "ListagemToolStripMenuItem"
        Me.ListagemToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.ListagemToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ListagemToolStripMenuItem.Text = "&Proprietários / Animais"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem2.Text = "Consultas"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem3.Text = "Agenda de Vacinas"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem4.Text = "Hora Marcada"
        '
        'RelatóriosToolStripMenuItem
        '
        Me.RelatóriosToolStripMenuItem.Name = "RelatóriosToolStripMenuItem"
        Me.RelatóriosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.RelatóriosToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.RelatóriosToolStripMenuItem.Text = "&Relatórios"
        '
        'MedicamentosToolStripMenuItem
        '
        Me.MedicamentosToolStripMenuItem.Name = "MedicamentosToolStripMenuItem"
        Me.MedicamentosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.MedicamentosToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.MedicamentosToolStripMenuItem.Text = "&Medicamentos"
        '
        'DosesToolStripMenuItem
        '
        Me.DosesToolStripMenuItem.Name = "DosesToolStripMenuItem"
        Me.DosesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DosesToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DosesToolStripMenuItem.Text = "&Doses"
        '
        'ExLabToolStripMenuItem
        '
        Me.ExLabToolStripMenuItem.Name = "ExLabToolStripMenuItem"
        Me.ExLabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExLabToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ExLabToolStripMenuItem.Text = "&Ex. Lab."
        '
        'ReceituárioToolStripMenuItem
        '
        Me.ReceituárioToolStripMenuItem.Name = "ReceituárioToolStripMenuItem"
        Me.ReceituárioToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ReceituárioToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ReceituárioToolStripMenuItem.Text = "&Receituário"
        '
        'EstudosToolStripMenuItem
        '
        Me.EstudosToolStripMenuItem.Name = "EstudosToolStripMenuItem"
        Me.EstudosToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.EstudosToolStripMenuItem.Text = "E&studos"
        '
        'DietaToolStripMenuItem
        '
        Me.DietaToolStripMenuItem.Name = "DietaToolStripMenuItem"
        Me.DietaToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.DietaToolStripMenuItem.Text = "D&ieta"
        '
        'VacinasToolStripMenuItem
        '
        Me.VacinasToolStripMenuItem.Name = "VacinasToolStripMenuItem"
        Me.VacinasToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.VacinasToolStripMenuItem.Text = "&Vacinas"
        '
        'TabelaHonToolStripMenuItem
        '
        Me.TabelaHonToolStripMenuItem.Name = "TabelaHonToolStripMenuItem"
        Me.TabelaHonToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.TabelaHonToolStripMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.TabelaHonToolStripMenuItem.Text = "&Tabela Hon."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem5.Text = "Especialidades Farmaceuticas"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(235, 22)
        Me.ToolStripMenuItem6.Text = "Agenda de Castrações"
        '
        'BanhoETosaToolStripMenuItem
        '
        Me.BanhoETosaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgendaToolStripMenuItem1, Me.TosadoresToolStripMenuItem, Me.PreçosToolStripMenuItem, Me.ComissãoToolStripMenuItem, Me.ProcedimentosToolStripMenuItem})
        Me.BanhoETosaToolStripMenuItem.Name = "BanhoETosaToolStripMenuItem"
        Me.BanhoETosaToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.BanhoETosaToolStripMenuItem.Text = "&Banho e tosa"
        '
        'AgendaToolStripMenuItem1
        '
        Me.AgendaToolStripMenuItem1.Name = "AgendaToolStripMenuItem1"
        Me.AgendaToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.AgendaToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.AgendaToolStripMenuItem1.Text = "&Agenda"
        '
        'TosadoresToolStripMenuItem
        '
        Me.TosadoresToolStripMenuItem.Name = "TosadoresToolStripMenuItem"
        Me.TosadoresToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.TosadoresToolStripMenuItem.Text = "&Tosadores"
        '
        'PreçosToolStripMenuItem
        '
        Me.PreçosToolStripMenuItem.Name = "PreçosToolStripMenuItem"
        Me.PreçosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.PreçosToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.PreçosToolStripMenuItem.Text = "&Preços"
        '
        'ComissãoToolStripMenuItem
        '
        Me.ComissãoToolStripMenuItem.Name = "ComissãoToolStripMenuItem"
        Me.ComissãoToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ComissãoToolStripMenuItem.Text = "&Comissão"
        '
        'ProcedimentosToolStripMenuItem
        '
        Me.ProcedimentosToolStripMenuItem.Name = "ProcedimentosToolStripMenuItem"
        Me.ProcedimentosToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ProcedimentosToolStripMenuItem.Text = "&Procedimentos"
        '
        'PetShopToolStripMenuItem
        '
        Me.PetShopToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VendasToolStripMenuItem, Me.EstoqueToolStripMenuItem, Me.RelatóriosToolStripMenuItem1, Me.FornecedoresToolStripMenuItem, Me.VendedoresToolStripMenuItem})
        Me.PetShopToolStripMenuItem.Name = "PetShopToolStripMenuItem"
        Me.PetShopToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.PetShopToolStripMenuItem.Text = "&Pet Shop"
        '
        'VendasToolStripMenuItem
        '
        Me.VendasToolStripMenuItem.Name = "VendasToolStripMenuItem"
        Me.VendasToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.VendasToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.VendasToolStripMenuItem.Text = "&Vendas"
        '
        'EstoqueToolStripMenuItem
        '
        Me.EstoqueToolStripMenuItem.Name = "EstoqueToolStripMenuItem"
        Me.EstoqueToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.EstoqueToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.EstoqueToolStripMenuItem.Text = "&Estoque"
        '
        'RelatóriosToolStripMenuItem1
        '
        Me.RelatóriosToolStripMenuItem1.Name = "RelatóriosToolStripMenuItem1"
        Me.RelatóriosToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.RelatóriosToolStripMenuItem1.Text = "Relatórios"
        '
        'FornecedoresToolStripMenuItem
        '
        Me.FornecedoresToolStripMenuItem.Name = "FornecedoresToolStripMenuItem"
        Me.FornecedoresToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FornecedoresToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.FornecedoresToolStripMenuItem.Text = "&Fornecedores"
        '
        'VendedoresToolStripMenuItem
        '
        Me.VendedoresToolStripMenuItem.Name = "VendedoresToolStripMenuItem"
        Me.VendedoresToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.VendedoresToolStripMenuItem.Text = "Vendedores"
        '
        'AgendasToolStripMenuItem
        '
        Me.AgendasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompromissosToolStripMenuItem, Me.HoraMarcadaToolStripMenuItem, Me.AgConsVacRetToolStripMenuItem, Me.TelefonesToolStripMenuItem, Me.LinksToolStripMenuItem, Me.CastraçõesToolStripMenuItem})
        Me.AgendasToolStripMenuItem.Name = "AgendasToolStripMenuItem"
        Me.AgendasToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.AgendasToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.AgendasToolStripMenuItem.Text = "A&gendas"
        '
        'CompromissosToolStripMenuItem
        '
        Me.CompromissosToolStripMenuItem.Name = "CompromissosToolStripMenuItem"
        Me.CompromissosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.CompromissosToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.CompromissosToolStripMenuItem.Text = "&Compromissos"
        '
        'HoraMarcadaToolStripMenuItem
        '
        Me.HoraMarcadaToolStripMenuItem.Name = "HoraMarcadaToolStripMenuItem"
        Me.HoraMarcadaToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HoraMarcadaToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.HoraMarcadaToolStripMenuItem.Text = "Hora marcada"
        '
        'AgConsVacRetToolStripMenuItem
        '
        Me.AgConsVacRetToolStripMenuItem.Name = "AgConsVacRetToolStripMenuItem"
        Me.AgConsVacRetToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.AgConsVacRetToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.AgConsVacRetToolStripMenuItem.Text = "Agenda consultas, vacinas e retornos"
        '
        'TelefonesToolStripMenuItem
        '
        Me.TelefonesToolStripMenuItem.Name = "TelefonesToolStripMenuItem"
        Me.TelefonesToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.TelefonesToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.TelefonesToolStripMenuItem.Text = "&Telefones"
        '
        'LinksToolStripMenuItem
        '
        Me.LinksToolStripMenuItem.Name = "LinksToolStripMenuItem"
        Me.LinksToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LinksToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.LinksToolStripMenuItem.Text = "&Links"
        '
        'CastraçõesToolStripMenuItem
        '
        Me.CastraçõesToolStripMenuItem.Name = "CastraçõesToolStripMenuItem"
        Me.CastraçõesToolStripMenuItem.Size = New System.Drawing.Size(343, 22)
        Me.CastraçõesToolStripMenuItem.Text = "Castrações"
        '
        'ContabilidadeToolStripMenuItem
        '
        Me.ContabilidadeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LivroCaixaToolStripMenuItem, Me.ContasAPagarToolStripMenuItem, Me.CálculosToolStripMenuItem, Me.FluxoDeCaixaToolStripMenuItem})
        Me.ContabilidadeToolStripMenuItem.Name = "ContabilidadeToolStripMenuItem"
        Me.ContabilidadeToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ContabilidadeToolStripMenuItem.Text = "C&ontabilidade"
        '
        'LivroCaixaToolStripMenuItem
        '
        Me.LivroCaixaToolStripMenuItem.Name = "LivroCaixaToolStripMenuItem"
        Me.LivroCaixaToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.LivroCaixaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LivroCaixaToolStripMenuItem.Text = "&Livro Caixa"
        '
        'ContasAPagarToolStripMenuItem
        '
        Me.ContasAPagarToolStripMenuItem.Name = "ContasAPagarToolStripMenuItem"
        Me.ContasAPagarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ContasAPagarToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ContasAPagarToolStripMenuItem.Text = "&Contas a Pagar"
        '
        'CálculosToolStripMenuItem
        '
        Me.CálculosToolStripMenuItem.Name = "CálculosToolStripMenuItem"
        Me.CálculosToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CálculosToolStripMenuItem.Text = "Cálculos"
        '
        'FluxoDeCaixaToolStripMenuItem
        '
        Me.FluxoDeCaixaToolStripMenuItem.Name = "FluxoDeCaixaToolStripMenuItem"
        Me.FluxoDeCaixaToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FluxoDeCaixaToolStripMenuItem.Text = "Fluxo de Caixa"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SistemaToolStripMenuItem, Me.ToolStripMenuItem8})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(86, 20)
        Me.ToolStripMenuItem7.Text = "Manutenção"
        '
        'SistemaToolStripMenuItem
        '
        Me.SistemaToolStripMenuItem.Name = "SistemaToolStripMenuItem"
        Me.SistemaToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.SistemaToolStripMenuItem.Text = "Sistema"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripMenuItem8.Text = "Usuários"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 83)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1278, 516)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1278, 623)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ralsanex"
        Me.PgArquivo.ResumeLayout(False)
        Me.TabPageClientes.ResumeLayout(False)
        Me.TabClinica.ResumeLayout(False)
        Me.TabBanhoTosa.ResumeLayout(False)
        Me.TabPetShop.ResumeLayout(False)
        Me.TabPageHotel.ResumeLayout(False)
        Me.TabAgendas.ResumeLayout(False)
        Me.TabPageContab.ResumeLayout(False)
        Me.TabManutencao.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

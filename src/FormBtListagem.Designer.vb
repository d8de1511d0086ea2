<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBtListagem
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBtListagem))
        Me.TextBoxLembretes = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelData = New System.Windows.Forms.Label
        Me.LabelDespesas = New System.Windows.Forms.Label
        Me.TextBoxDespesas = New System.Windows.Forms.TextBox
        Me.pnlMensagens = New System.Windows.Forms.Panel
        Me.lblMensagem = New System.Windows.Forms.Label
        Me.DiaOuMesTextBox = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ArquivoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgendamentoAutomáticoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExcluirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelecionarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgendarMesmoPropToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContabilidadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RelatórioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreçosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContasFiadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.clientesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.animaisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProprietáriosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AjudaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.btnHoje = New System.Windows.Forms.Button
        Me.btnProximo = New System.Windows.Forms.Button
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnExcel = New System.Windows.Forms.Button
        Me.btnFinanceiro = New System.Windows.Forms.Button
        Me.btnNovoAnimal = New System.Windows.Forms.Button
        Me.btnAgendarMais = New System.Windows.Forms.Button
        Me.btnFicha = New System.Windows.Forms.Button
        Me.btnAgExpress = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnanimais = New System.Windows.Forms.Button
        Me.btnRelatorios = New System.Windows.Forms.Button
        Me.btnManual = New System.Windows.Forms.Button
        Me.btnTabPrecos = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.btnEditar = New System.Windows.Forms.Button
        Me.btnSelecionar = New System.Windows.Forms.Button
        Me.btnAgendar = New System.Windows.Forms.Button
        Me.pnlMensagens.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxLembretes
        '
        Me.TextBoxLembretes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxLembretes.Location = New System.Drawing.Point(129, 370)
        Me.TextBoxLembretes.Multiline = True
        Me.TextBoxLembretes.Name = "TextBoxLembretes"
        Me.TextBoxLembretes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxLembretes.Size = New System.Drawing.Size(864, 126)
        Me.TextBoxLembretes.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(126, 347)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Lembretes:"
        '
        'LabelData
        '
        Me.LabelData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelData.AutoSize = True
        Me.LabelData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelData.Location = New System.Drawing.Point(403, 347)
        Me.LabelData.Name = "LabelData"
        Me.LabelData.Size = New System.Drawing.Size(74, 13)
        Me.LabelData.TabIndex = 16
        Me.LabelData.Text = "DataLembrete"
        '
        'LabelDespesas
        '
        Me.LabelDespesas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelDespesas.AutoSize = True
        Me.LabelDespesas.Location = New System.Drawing.Point(5, 351)
        Me.LabelDespesas.Name = "LabelDespesas"
        Me.LabelDespesas.Size = New System.Drawing.Size(74, 13)
        Me.LabelDespesas.TabIndex = 17
        Me.LabelDespesas.Text = "Despesas R$:"
        '
        'TextBoxDespesas
        '
        Me.TextBoxDespesas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDespesas.Location = New System.Drawing.Point(8, 370)
        Me.TextBoxDespesas.Name = "TextBoxDespesas"
        Me.TextBoxDespesas.Size = New System.Drawing.Size(105, 20)
        Me.TextBoxDespesas.TabIndex = 14
        Me.TextBoxDespesas.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlMensagens
        '
        Me.pnlMensagens.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMensagens.BackColor = System.Drawing.SystemColors.Info
        Me.pnlMensagens.Controls.Add(Me.lblMensagem)
        Me.pnlMensagens.Location = New System.Drawing.Point(4, 502)
        Me.pnlMensagens.Name = "pnlMensagens"
        Me.pnlMensagens.Size = New System.Drawing.Size(1012, 20)
        Me.pnlMensagens.TabIndex = 20
        '
        'lblMensagem
        '
        Me.lblMensagem.AutoSize = True
        Me.lblMensagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMensagem.Location = New System.Drawing.Point(13, 1)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(67, 13)
        Me.lblMensagem.TabIndex = 0
        Me.lblMensagem.Text = "Mensagem"
        '
        'DiaOuMesTextBox
        '
        Me.DiaOuMesTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DiaOuMesTextBox.Location = New System.Drawing.Point(591, 343)
        Me.DiaOuMesTextBox.Name = "DiaOuMesTextBox"
        Me.DiaOuMesTextBox.ReadOnly = True
        Me.DiaOuMesTextBox.Size = New System.Drawing.Size(115, 20)
        Me.DiaOuMesTextBox.TabIndex = 17
        Me.DiaOuMesTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArquivoToolStripMenuItem, Me.ContabilidadeToolStripMenuItem, Me.clientesToolStripMenuItem, Me.AjudaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 525)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1005, 24)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArquivoToolStripMenuItem
        '
        Me.ArquivoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgendamentoAutomáticoToolStripMenuItem, Me.ExcluirToolStripMenuItem, Me.SelecionarToolStripMenuItem, Me.EditarToolStripMenuItem, Me.AgendarMesmoPropToolStripMenuItem, Me.AgendarToolStripMenuItem, Me.SairToolStripMenuItem})
        Me.ArquivoToolStripMenuItem.Name = "ArquivoToolStripMenuItem"
        Me.ArquivoToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ArquivoToolStripMenuItem.Text = "&Arquivo"
        '
        'AgendamentoAutomáticoToolStripMenuItem
        '
        Me.AgendamentoAutomáticoToolStripMenuItem.Name = "AgendamentoAutomáticoToolStripMenuItem"
        Me.AgendamentoAutomáticoToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.AgendamentoAutomáticoToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.AgendamentoAutomáticoToolStripMenuItem.Text = "Agendamento a&utomático"
        '
        'ExcluirToolStripMenuItem
        '
        Me.ExcluirToolStripMenuItem.Name = "ExcluirToolStripMenuItem"
        Me.ExcluirToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ExcluirToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.ExcluirToolStripMenuItem.Text = "E&xcluir horário"
        '
        'SelecionarToolStripMenuItem
        '
        Me.SelecionarToolStripMenuItem.Name = "SelecionarToolStripMenuItem"
        Me.SelecionarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SelecionarToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.SelecionarToolStripMenuItem.Text = "&Selecionar período"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.EditarToolStripMenuItem.Text = "&Editar horário"
        '
        'AgendarMesmoPropToolStripMenuItem
        '
        Me.AgendarMesmoPropToolStripMenuItem.Name = "AgendarMesmoPropToolStripMenuItem"
        Me.AgendarMesmoPropToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AgendarMesmoPropToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.AgendarMesmoPropToolStripMenuItem.Text = "Agendar - mesmo proprietário"
        '
        'AgendarToolStripMenuItem
        '
        Me.AgendarToolStripMenuItem.Name = "AgendarToolStripMenuItem"
        Me.AgendarToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.AgendarToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.AgendarToolStripMenuItem.Text = "A&gendar horário"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(310, 22)
        Me.SairToolStripMenuItem.Text = "Sa&ir"
        '
        'ContabilidadeToolStripMenuItem
        '
        Me.ContabilidadeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RelatórioToolStripMenuItem, Me.PreçosToolStripMenuItem, Me.ContasFiadoToolStripMenuItem})
        Me.ContabilidadeToolStripMenuItem.Name = "ContabilidadeToolStripMenuItem"
        Me.ContabilidadeToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ContabilidadeToolStripMenuItem.Text = "&Contabilidade"
        '
        'RelatórioToolStripMenuItem
        '
        Me.RelatórioToolStripMenuItem.Name = "RelatórioToolStripMenuItem"
        Me.RelatórioToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RelatórioToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.RelatórioToolStripMenuItem.Text = "&Relatório"
        '
        'PreçosToolStripMenuItem
        '
        Me.PreçosToolStripMenuItem.Name = "PreçosToolStripMenuItem"
        Me.PreçosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PreçosToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.PreçosToolStripMenuItem.Text = "&Preços"
        '
        'ContasFiadoToolStripMenuItem
        '
        Me.ContasFiadoToolStripMenuItem.Name = "ContasFiadoToolStripMenuItem"
        Me.ContasFiadoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ContasFiadoToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ContasFiadoToolStripMenuItem.Text = "Contas - &Fiado"
        '
        'clientesToolStripMenuItem
        '
        Me.clientesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.animaisToolStripMenuItem, Me.ProprietáriosToolStripMenuItem})
        Me.clientesToolStripMenuItem.Name = "clientesToolStripMenuItem"
        Me.clientesToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.clientesToolStripMenuItem.Text = "C&lientes"
        '
        'animaisToolStripMenuItem
        '
        Me.animaisToolStripMenuItem.Name = "animaisToolStripMenuItem"
        Me.animaisToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.animaisToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.animaisToolStripMenuItem.Text = "&animais"
        '
        'ProprietáriosToolStripMenuItem
        '
        Me.ProprietáriosToolStripMenuItem.Name = "ProprietáriosToolStripMenuItem"
        Me.ProprietáriosToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ProprietáriosToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ProprietáriosToolStripMenuItem.Text = "&Proprietários"
        '
        'AjudaToolStripMenuItem
        '
        Me.AjudaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem})
        Me.AjudaToolStripMenuItem.Name = "AjudaToolStripMenuItem"
        Me.AjudaToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.AjudaToolStripMenuItem.Text = "A&juda"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ManualToolStripMenuItem.Text = "&Manual"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(4, 65)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(994, 272)
        Me.DataGridView1.TabIndex = 25
        '
        'btnHoje
        '
        Me.btnHoje.Image = CType(resources.GetObject("btnHoje.Image"), System.Drawing.Image)
        Me.btnHoje.Location = New System.Drawing.Point(516, 342)
        Me.btnHoje.Name = "btnHoje"
        Me.btnHoje.Size = New System.Drawing.Size(25, 20)
        Me.btnHoje.TabIndex = 26
        Me.btnHoje.UseVisualStyleBackColor = True
        '
        'btnProximo
        '
        Me.btnProximo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProximo.Image = My.Resources.Resources.proximo
        Me.btnProximo.Location = New System.Drawing.Point(547, 342)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(25, 20)
        Me.btnProximo.TabIndex = 18
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnAnterior
        '
        Me.btnAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnterior.Image = My.Resources.Resources.anterior
        Me.btnAnterior.Location = New System.Drawing.Point(486, 342)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(25, 20)
        Me.btnAnterior.TabIndex = 16
        Me.btnAnterior.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 397)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(104, 99)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.btnFinanceiro)
        Me.Panel1.Controls.Add(Me.btnNovoAnimal)
        Me.Panel1.Controls.Add(Me.btnAgendarMais)
        Me.Panel1.Controls.Add(Me.btnFicha)
        Me.Panel1.Controls.Add(Me.btnAgExpress)
        Me.Panel1.Controls.Add(Me.btnExcluir)
        Me.Panel1.Controls.Add(Me.btnanimais)
        Me.Panel1.Controls.Add(Me.btnRelatorios)
        Me.Panel1.Controls.Add(Me.btnManual)
        Me.Panel1.Controls.Add(Me.btnTabPrecos)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.btnEditar)
        Me.Panel1.Controls.Add(Me.btnSelecionar)
        Me.Panel1.Controls.Add(Me.btnAgendar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1005, 61)
        Me.Panel1.TabIndex = 4
        '
        'btnExcel
        '
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcel.Location = New System.Drawing.Point(530, -1)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(64, 58)
        Me.btnExcel.TabIndex = 15
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnFinanceiro
        '
        Me.btnFinanceiro.Image = My.Resources.Resources.contabilidade
        Me.btnFinanceiro.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnFinanceiro.Location = New System.Drawing.Point(670, -1)
        Me.btnFinanceiro.Name = "btnFinanceiro"
        Me.btnFinanceiro.Size = New System.Drawing.Size(64, 58)
        Me.btnFinanceiro.TabIndex = 14
        Me.btnFinanceiro.Text = "Financeiro"
        Me.btnFinanceiro.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFinanceiro.UseVisualStyleBackColor = True
        '
        'btnNovoAnimal
        '
        Me.btnNovoAnimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNovoAnimal.ForeColor = System.Drawing.Color.DarkRed
        Me.btnNovoAnimal.Image = My.Resources.Resources.dog
        Me.btnNovoAnimal.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.btnNovoAnimal.Location = New System.Drawing.Point(811, 1)
        Me.btnNovoAnimal.Name = "btnNovoAnimal"
        Me.btnNovoAnimal.Size = New System.Drawing.Size(65, 58)
        Me.btnNovoAnimal.TabIndex = 13
        Me.btnNovoAnimal.Text = "Novo"
        Me.btnNovoAnimal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnNovoAnimal.UseVisualStyleBackColor = True
        '
        'btnAgendarMais
        '
        Me.btnAgendarMais.Image = CType(resources.GetObject("btnAgendarMais.Image"), System.Drawing.Image)
        Me.btnAgendarMais.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgendarMais.Location = New System.Drawing.Point(67, 0)
        Me.btnAgendarMais.Name = "btnAgendarMais"
        Me.btnAgendarMais.Size = New System.Drawing.Size(65, 57)
        Me.btnAgendarMais.TabIndex = 1
        Me.btnAgendarMais.Text = "Agendar+"
        Me.btnAgendarMais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgendarMais.UseVisualStyleBackColor = True
        '
        'btnFicha
        '
        Me.btnFicha.Image = My.Resources.Resources.receitas
        Me.btnFicha.Location = New System.Drawing.Point(403, 0)
        Me.btnFicha.Name = "btnFicha"
        Me.btnFicha.Size = New System.Drawing.Size(51, 58)
        Me.btnFicha.TabIndex = 6
        Me.btnFicha.Text = "Contas"
        Me.btnFicha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFicha.UseVisualStyleBackColor = True
        '
        'btnAgExpress
        '
        Me.btnAgExpress.Image = My.Resources.Resources.raioG3
        Me.btnAgExpress.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgExpress.Location = New System.Drawing.Point(138, 0)
        Me.btnAgExpress.Name = "btnAgExpress"
        Me.btnAgExpress.Size = New System.Drawing.Size(54, 58)
        Me.btnAgExpress.TabIndex = 2
        Me.btnAgExpress.Text = "Ag. express"
        Me.btnAgExpress.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgExpress.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = My.Resources.Resources.Excluir
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcluir.Location = New System.Drawing.Point(339, 0)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(57, 58)
        Me.btnExcluir.TabIndex = 5
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnanimais
        '
        Me.btnanimais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnanimais.ForeColor = System.Drawing.Color.Black
        Me.btnanimais.Image = My.Resources.Resources.man_and_dog_2
        Me.btnanimais.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnanimais.Location = New System.Drawing.Point(740, 0)
        Me.btnanimais.Name = "btnanimais"
        Me.btnanimais.Size = New System.Drawing.Size(65, 58)
        Me.btnanimais.TabIndex = 10
        Me.btnanimais.Text = "Editar"
        Me.btnanimais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnanimais.UseVisualStyleBackColor = True
        '
        'btnRelatorios
        '
        Me.btnRelatorios.Image = CType(resources.GetObject("btnRelatorios.Image"), System.Drawing.Image)
        Me.btnRelatorios.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRelatorios.Location = New System.Drawing.Point(600, -1)
        Me.btnRelatorios.Name = "btnRelatorios"
        Me.btnRelatorios.Size = New System.Drawing.Size(64, 58)
        Me.btnRelatorios.TabIndex = 8
        Me.btnRelatorios.Text = "Relatório"
        Me.btnRelatorios.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnRelatorios.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Image = My.Resources.Resources.help_icon
        Me.btnManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual.Location = New System.Drawing.Point(882, -1)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(54, 58)
        Me.btnManual.TabIndex = 11
        Me.btnManual.Text = "Manual"
        Me.btnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnTabPrecos
        '
        Me.btnTabPrecos.Image = CType(resources.GetObject("btnTabPrecos.Image"), System.Drawing.Image)
        Me.btnTabPrecos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTabPrecos.Location = New System.Drawing.Point(459, 0)
        Me.btnTabPrecos.Name = "btnTabPrecos"
        Me.btnTabPrecos.Size = New System.Drawing.Size(65, 58)
        Me.btnTabPrecos.TabIndex = 7
        Me.btnTabPrecos.Text = "Preços"
        Me.btnTabPrecos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTabPrecos.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = My.Resources.Resources.Sair1
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(942, 0)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(54, 57)
        Me.btnSair.TabIndex = 12
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnEditar
        '
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEditar.Location = New System.Drawing.Point(198, 0)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(64, 57)
        Me.btnEditar.TabIndex = 3
        Me.btnEditar.Text = "Editar"
        Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditar.UseVisualStyleBackColor = True
        '
        'btnSelecionar
        '
        Me.btnSelecionar.Image = CType(resources.GetObject("btnSelecionar.Image"), System.Drawing.Image)
        Me.btnSelecionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelecionar.Location = New System.Drawing.Point(268, 0)
        Me.btnSelecionar.Name = "btnSelecionar"
        Me.btnSelecionar.Size = New System.Drawing.Size(65, 57)
        Me.btnSelecionar.TabIndex = 4
        Me.btnSelecionar.Text = "Selecionar"
        Me.btnSelecionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSelecionar.UseVisualStyleBackColor = True
        '
        'btnAgendar
        '
        Me.btnAgendar.Image = CType(resources.GetObject("btnAgendar.Image"), System.Drawing.Image)
        Me.btnAgendar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAgendar.Location = New System.Drawing.Point(6, 0)
        Me.btnAgendar.Name = "btnAgendar"
        Me.btnAgendar.Size = New System.Drawing.Size(55, 57)
        Me.btnAgendar.TabIndex = 0
        Me.btnAgendar.Text = "Agendar"
        Me.btnAgendar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAgendar.UseVisualStyleBackColor = True
        '
        'FormBtListagem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1005, 549)
        Me.Controls.Add(Me.btnHoje)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.btnProximo)
        Me.Controls.Add(Me.DiaOuMesTextBox)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.pnlMensagens)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBoxDespesas)
        Me.Controls.Add(Me.LabelDespesas)
        Me.Controls.Add(Me.LabelData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxLembretes)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormBtListagem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agenda Banho e Tosa"
        Me.pnlMensagens.ResumeLayout(False)
        Me.pnlMensagens.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnEditar As System.Windows.Forms.Button
    Protected WithEvents btnSelecionar As System.Windows.Forms.Button
    Protected WithEvents btnAgendar As System.Windows.Forms.Button
    Friend WithEvents btnTabPrecos As System.Windows.Forms.Button
    Friend WithEvents btnRelatorios As System.Windows.Forms.Button
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn71 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextBoxLembretes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelData As System.Windows.Forms.Label
    Friend WithEvents LabelDespesas As System.Windows.Forms.Label
    Friend WithEvents TextBoxDespesas As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMensagens As System.Windows.Forms.Panel
    Protected WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents btnanimais As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnAgExpress As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents DiaOuMesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Protected WithEvents btnFicha As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArquivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendamentoAutomáticoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExcluirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecionarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilidadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatórioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContasFiadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clientesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents animaisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProprietáriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Protected WithEvents btnAgendarMais As System.Windows.Forms.Button
    Friend WithEvents AgendarMesmoPropToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnHoje As System.Windows.Forms.Button
    Friend WithEvents btnNovoAnimal As System.Windows.Forms.Button
    Friend WithEvents btnFinanceiro As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
End Class

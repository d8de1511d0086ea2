Partial Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSistemaLocal))
        Me.ConveniosDataGridView = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabSistema = New System.Windows.Forms.TabControl()
        Me.TabPageGeral = New System.Windows.Forms.TabPage()
        Me.TextBoxGmail = New System.Windows.Forms.TextBox()
        Me.TextBoxSenhaGmail = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnFechar1 = New System.Windows.Forms.Button()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.TextBoxAviso = New System.Windows.Forms.TextBox()
        Me.TextBoxcep = New System.Windows.Forms.TextBox()
        Me.TextBoxEndereco = New System.Windows.Forms.TextBox()
        Me.TextBoxTercVet = New System.Windows.Forms.TextBox()
        Me.TextBoxCRMVSegVet = New System.Windows.Forms.TextBox()
        Me.TextBoxCRMVTercVet = New System.Windows.Forms.TextBox()
        Me.TextBoxFone = New System.Windows.Forms.TextBox()
        Me.TextBoxBairro = New System.Windows.Forms.TextBox()
        Me.TextBoxSegVet = New System.Windows.Forms.TextBox()
        Me.LabelVeterinarioPrincCRMV = New System.Windows.Forms.Label()
        Me.LabelProprietario = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabArquivosBase = New System.Windows.Forms.TabPage()
        Me.btnCadastrarImpresso = New System.Windows.Forms.Button()
        Me.btnSalvarImp = New System.Windows.Forms.Button()
        Me.btnEditarImp = New System.Windows.Forms.Button()
        Me.ImpressosRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.ImpressosDataGridView = New System.Windows.Forms.DataGridView()
        Me.btnSair2 = New System.Windows.Forms.Button()
        Me.btnVacPosCampos = New System.Windows.Forms.Button()
        Me.TextBoxArqBase = New System.Windows.Forms.TextBox()
        Me.TabPageBackup = New System.Windows.Forms.TabPage()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PanelMsgBckp = New System.Windows.Forms.Panel()
        Me.lblMsgBckp = New System.Windows.Forms.Label()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnBackup = New System.Windows.Forms.Button()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnSairLogin = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSalvarNovaSenhaLogin = New System.Windows.Forms.Button()
        Me.TextBoxNovaSenhaLogin2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxNovaSenhaLogin1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBoxSenhaLogin = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSalvarNovoEmailLogin = New System.Windows.Forms.Button()
        Me.TextBoxNovoEmailLogin2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBoxNovoEmailLogin1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxEmailLogin = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btnVerConteudo = New System.Windows.Forms.Button()
        Me.btnLocalizarBcoDados = New System.Windows.Forms.Button()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.RalsanexMDBTextBox = New System.Windows.Forms.TextBox()
        Me.btnRecBcoDadosVerAnt = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnVideo = New System.Windows.Forms.Button()
        CType(Me.ConveniosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSistema.SuspendLayout()
        Me.TabPageGeral.SuspendLayout()
        Me.TabArquivosBase.SuspendLayout()
        CType(Me.ImpressosDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageBackup.SuspendLayout()
        Me.PanelMsgBckp.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConveniosDataGridView
        '
        Me.ConveniosDataGridView.AutoGenerateColumns = False
        Me.ConveniosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ConveniosDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5})
        Me.ConveniosDataGridView.Location = New System.Drawing.Point(7, 45)
        Me.ConveniosDataGridView.Name = "ConveniosDataGridView"
        Me.ConveniosDataGridView.Size = New System.Drawing.Size(377, 220)
        Me.ConveniosDataGridView.TabIndex = 0
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Convenio"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Convenio"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Beneficio"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Beneficio"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Codigo_Convenio"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Codigo_Convenio"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'TabSistema
        '
        Me.TabSistema.Controls.Add(Me.TabPageGeral)
        Me.TabSistema.Controls.Add(Me.TabArquivosBase)
        Me.TabSistema.Controls.Add(Me.TabPageBackup)
        Me.TabSistema.Controls.Add(Me.TabPage1)
        Me.TabSistema.Controls.Add(Me.TabPage2)
        Me.TabSistema.Controls.Add(Me.TabPage3)
        Me.TabSistema.Location = New System.Drawing.Point(2, 2)
        Me.TabSistema.Name = "TabSistema"
        Me.TabSistema.SelectedIndex = 0
        Me.TabSistema.Size = New System.Drawing.Size(686, 410)
        Me.TabSistema.TabIndex = 1
        '
        'TabPageGeral
        '
        Me.TabPageGeral.Controls.Add(Me.TextBoxGmail)
        Me.TabPageGeral.Controls.Add(Me.TextBoxSenhaGmail)
        Me.TabPageGeral.Controls.Add(Me.Label18)
        Me.TabPageGeral.Controls.Add(Me.Label19)
        Me.TabPageGeral.Controls.Add(Me.btnFechar1)
        Me.TabPageGeral.Controls.Add(Me.btnSalvar)
        Me.TabPageGeral.Controls.Add(Me.TextBoxAviso)
        Me.TabPageGeral.Controls.Add(Me.TextBoxcep)
        Me.TabPageGeral.Controls.Add(Me.TextBoxEndereco)
        Me.TabPageGeral.Controls.Add(Me.TextBoxTercVet)
        Me.TabPageGeral.Controls.Add(Me.TextBoxCRMVSegVet)
        Me.TabPageGeral.Controls.Add(Me.TextBoxCRMVTercVet)
        Me.TabPageGeral.Controls.Add(Me.TextBoxFone)
        Me.TabPageGeral.Controls.Add(Me.TextBoxBairro)
        Me.TabPageGeral.Controls.Add(Me.TextBoxSegVet)
        Me.TabPageGeral.Controls.Add(Me.LabelVeterinarioPrincCRMV)
        Me.TabPageGeral.Controls.Add(Me.LabelProprietario)
        Me.TabPageGeral.Controls.Add(Me.Label11)
        Me.TabPageGeral.Controls.Add(Me.Label10)
        Me.TabPageGeral.Controls.Add(Me.Label9)
        Me.TabPageGeral.Controls.Add(Me.Label8)
        Me.TabPageGeral.Controls.Add(Me.Label7)
        Me.TabPageGeral.Controls.Add(Me.Label6)
        Me.TabPageGeral.Controls.Add(Me.Label5)
        Me.TabPageGeral.Controls.Add(Me.Label4)
        Me.TabPageGeral.Controls.Add(Me.Label3)
        Me.TabPageGeral.Controls.Add(Me.Label2)
        Me.TabPageGeral.Controls.Add(Me.Label1)
        Me.TabPageGeral.Location = New System.Drawing.Point(4, 22)
        Me.TabPageGeral.Name = "TabPageGeral"
        Me.TabPageGeral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGeral.Size = New System.Drawing.Size(678, 384)
        Me.TabPageGeral.TabIndex = 6
        Me.TabPageGeral.Text = "Geral"
        Me.TabPageGeral.UseVisualStyleBackColor = True
        '
        'TextBoxGmail
        '
        Me.TextBoxGmail.Location = New System.Drawing.Point(103, 259)
        Me.TextBoxGmail.Name = "TextBoxGmail"
        Me.TextBoxGmail.Size = New System.Drawing.Size(255, 20)
        Me.TextBoxGmail.TabIndex = 33
        Me.TextBoxGmail.Text = "seuemail@gmail.com"
        '
        'TextBoxSenhaGmail
        '
        Me.TextBoxSenhaGmail.Location = New System.Drawing.Point(467, 263)
        Me.TextBoxSenhaGmail.Name = "TextBoxSenhaGmail"
        Me.TextBoxSenhaGmail.Size = New System.Drawing.Size(185, 20)
        Me.TextBoxSenhaGmail.TabIndex = 32
        Me.TextBoxSenhaGmail.Text = "sua senha do Gmail"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(390, 266)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Senha Gmail:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(22, 262)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(36, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Gmail:"
        '
        'btnFechar1
        '
        Me.btnFechar1.Location = New System.Drawing.Point(556, 315)
        Me.btnFechar1.Name = "btnFechar1"
        Me.btnFechar1.Size = New System.Drawing.Size(96, 27)
        Me.btnFechar1.TabIndex = 29
        Me.btnFechar1.Text = "Sair"
        Me.btnFechar1.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(395, 315)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(89, 27)
        Me.btnSalvar.TabIndex = 28
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'TextBoxAviso
        '
        Me.TextBoxAviso.Location = New System.Drawing.Point(104, 228)
        Me.TextBoxAviso.Name = "TextBoxAviso"
        Me.TextBoxAviso.Size = New System.Drawing.Size(548, 20)
        Me.TextBoxAviso.TabIndex = 25
        '
        'TextBoxcep
        '
        Me.TextBoxcep.Location = New System.Drawing.Point(104, 196)
        Me.TextBoxcep.Name = "TextBoxcep"
        Me.TextBoxcep.Size = New System.Drawing.Size(255, 20)
        Me.TextBoxcep.TabIndex = 24
        '
        'TextBoxEndereco
        '
        Me.TextBoxEndereco.Location = New System.Drawing.Point(104, 166)
        Me.TextBoxEndereco.Name = "TextBoxEndereco"
        Me.TextBoxEndereco.Size = New System.Drawing.Size(255, 20)
        Me.TextBoxEndereco.TabIndex = 23
        '
        'TextBoxTercVet
        '
        Me.TextBoxTercVet.Location = New System.Drawing.Point(104, 128)
        Me.TextBoxTercVet.Name = "TextBoxTercVet"
        Me.TextBoxTercVet.Size = New System.Drawing.Size(255, 20)
        Me.TextBoxTercVet.TabIndex = 22
        '
        'TextBoxCRMVSegVet
        '
        Me.TextBoxCRMVSegVet.Location = New System.Drawing.Point(432, 89)
        Me.TextBoxCRMVSegVet.Name = "TextBoxCRMVSegVet"
        Me.TextBoxCRMVSegVet.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxCRMVSegVet.TabIndex = 21
        '
        'TextBoxCRMVTercVet
        '
        Me.TextBoxCRMVTercVet.Location = New System.Drawing.Point(432, 123)
        Me.TextBoxCRMVTercVet.Name = "TextBoxCRMVTercVet"
        Me.TextBoxCRMVTercVet.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxCRMVTercVet.TabIndex = 20
        '
        'TextBoxFone
        '
        Me.TextBoxFone.Location = New System.Drawing.Point(432, 196)
        Me.TextBoxFone.Name = "TextBoxFone"
        Me.TextBoxFone.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxFone.TabIndex = 19
        '
        'TextBoxBairro
        '
        Me.TextBoxBairro.Location = New System.Drawing.Point(432, 159)
        Me.TextBoxBairro.Name = "TextBoxBairro"
        Me.TextBoxBairro.Size = New System.Drawing.Size(220, 20)
        Me.TextBoxBairro.TabIndex = 18
        '
        'TextBoxSegVet
        '
        Me.TextBoxSegVet.Location = New System.Drawing.Point(104, 89)
        Me.TextBoxSegVet.Name = "TextBoxSegVet"
        Me.TextBoxSegVet.Size = New System.Drawing.Size(255, 20)
        Me.TextBoxSegVet.TabIndex = 17
        '
        'LabelVeterinarioPrincCRMV
        '
        Me.LabelVeterinarioPrincCRMV.AutoSize = True
        Me.LabelVeterinarioPrincCRMV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVeterinarioPrincCRMV.Location = New System.Drawing.Point(100, 63)
        Me.LabelVeterinarioPrincCRMV.Name = "LabelVeterinarioPrincCRMV"
        Me.LabelVeterinarioPrincCRMV.Size = New System.Drawing.Size(163, 13)
        Me.LabelVeterinarioPrincCRMV.TabIndex = 16
        Me.LabelVeterinarioPrincCRMV.Text = "LabelVeterinarioPrincCRMV"
        '
        'LabelProprietario
        '
        Me.LabelProprietario.AutoSize = True
        Me.LabelProprietario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProprietario.Location = New System.Drawing.Point(101, 35)
        Me.LabelProprietario.Name = "LabelProprietario"
        Me.LabelProprietario.Size = New System.Drawing.Size(103, 13)
        Me.LabelProprietario.TabIndex = 14
        Me.LabelProprietario.Text = "LabelProprietario"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(22, 231)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(36, 13)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Aviso:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(390, 199)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Fone"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 199)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "CEP:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(390, 162)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Bairro:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Endereço:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(390, 126)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "CRMV"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "3° Veterinário: "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(392, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "CRMV"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "2º Veterinário:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Vet.:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Prop.:"
        '
        'TabArquivosBase
        '
        Me.TabArquivosBase.Controls.Add(Me.btnCadastrarImpresso)
        Me.TabArquivosBase.Controls.Add(Me.btnSalvarImp)
        Me.TabArquivosBase.Controls.Add(Me.btnEditarImp)
        Me.TabArquivosBase.Controls.Add(Me.ImpressosRichTextBox)
        Me.TabArquivosBase.Controls.Add(Me.ImpressosDataGridView)
        Me.TabArquivosBase.Controls.Add(Me.btnSair2)
        Me.TabArquivosBase.Controls.Add(Me.btnVacPosCampos)
        Me.TabArquivosBase.Controls.Add(Me.TextBoxArqBase)
        Me.TabArquivosBase.Location = New System.Drawing.Point(4, 22)
        Me.TabArquivosBase.Name = "TabArquivosBase"
        Me.TabArquivosBase.Padding = New System.Windows.Forms.Padding(3)
        Me.TabArquivosBase.Size = New System.Drawing.Size(678, 384)
        Me.TabArquivosBase.TabIndex = 7
        Me.TabArquivosBase.Text = "Arquivos base para impressos"
        Me.TabArquivosBase.UseVisualStyleBackColor = True
        '
        'btnCadastrarImpresso
        '
        Me.btnCadastrarImpresso.Image = Global.NorroRio.My.Resources.Resources.adicionar
        Me.btnCadastrarImpresso.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCadastrarImpresso.Location = New System.Drawing.Point(375, 159)
        Me.btnCadastrarImpresso.Name = "btnCadastrarImpresso"
        Me.btnCadastrarImpresso.Size = New System.Drawing.Size(82, 38)
        Me.btnCadastrarImpresso.TabIndex = 37
        Me.btnCadastrarImpresso.Text = "Cadastrar"
        Me.btnCadastrarImpresso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCadastrarImpresso.UseVisualStyleBackColor = True
        '
        'btnSalvarImp
        '
        Me.btnSalvarImp.Image = Global.NorroRio.My.Resources.Resources.Gravar
        Me.btnSalvarImp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvarImp.Location = New System.Drawing.Point(486, 159)
        Me.btnSalvarImp.Name = "btnSalvarImp"
        Me.btnSalvarImp.Size = New System.Drawing.Size(88, 38)
        Me.btnSalvarImp.TabIndex = 36
        Me.btnSalvarImp.Text = "Salvar"
        Me.btnSalvarImp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvarImp.UseVisualStyleBackColor = True
        '
        'btnEditarImp
        '
        Me.btnEditarImp.Image = Global.NorroRio.My.Resources.Resources.OK
        Me.btnEditarImp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditarImp.Location = New System.Drawing.Point(272, 159)
        Me.btnEditarImp.Name = "btnEditarImp"
        Me.btnEditarImp.Size = New System.Drawing.Size(67, 38)
        Me.btnEditarImp.TabIndex = 35
        Me.btnEditarImp.Text = "Editar"
        Me.btnEditarImp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditarImp.UseVisualStyleBackColor = True
        '
        'ImpressosRichTextBox
        '
        Me.ImpressosRichTextBox.Location = New System.Drawing.Point(194, 6)
        Me.ImpressosRichTextBox.Name = "ImpressosRichTextBox"
        Me.ImpressosRichTextBox.Size = New System.Drawing.Size(478, 147)
        Me.ImpressosRichTextBox.TabIndex = 34
        Me.ImpressosRichTextBox.Text = ""
        '
        'ImpressosDataGridView
        '
        Me.ImpressosDataGridView.AllowUserToAddRows = False
        Me.ImpressosDataGridView.AllowUserToDeleteRows = False
        Me.ImpressosDataGridView.AllowUserToOrderColumns = True
        Me.ImpressosDataGridView.AllowUserToResizeColumns = False
        Me.ImpressosDataGridView.AllowUserToResizeRows = False
        Me.ImpressosDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ImpressosDataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ImpressosDataGridView.Location = New System.Drawing.Point(6, 6)
        Me.ImpressosDataGridView.MultiSelect = False
        Me.ImpressosDataGridView.Name = "ImpressosDataGridView"
        Me.ImpressosDataGridView.ReadOnly = True
        Me.ImpressosDataGridView.Size = New System.Drawing.Size(182, 147)
        Me.ImpressosDataGridView.TabIndex = 33
        '
        'btnSair2
        '
        Me.btnSair2.Location = New System.Drawing.Point(571, 338)
        Me.btnSair2.Name = "btnSair2"
        Me.btnSair2.Size = New System.Drawing.Size(64, 34)
        Me.btnSair2.TabIndex = 32
        Me.btnSair2.Text = "Sair"
        Me.btnSair2.UseVisualStyleBackColor = True
        '
        'btnVacPosCampos
        '
        Me.btnVacPosCampos.Location = New System.Drawing.Point(6, 338)
        Me.btnVacPosCampos.Name = "btnVacPosCampos"
        Me.btnVacPosCampos.Size = New System.Drawing.Size(496, 34)
        Me.btnVacPosCampos.TabIndex = 4
        Me.btnVacPosCampos.Text = "Configurar posição dos campos para preenchimento dos dados na carteira de vacinas"
        Me.btnVacPosCampos.UseVisualStyleBackColor = True
        '
        'TextBoxArqBase
        '
        Me.TextBoxArqBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxArqBase.Location = New System.Drawing.Point(6, 203)
        Me.TextBoxArqBase.Multiline = True
        Me.TextBoxArqBase.Name = "TextBoxArqBase"
        Me.TextBoxArqBase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxArqBase.Size = New System.Drawing.Size(666, 111)
        Me.TextBoxArqBase.TabIndex = 3
        '
        'TabPageBackup
        '
        Me.TabPageBackup.Controls.Add(Me.ProgressBar1)
        Me.TabPageBackup.Controls.Add(Me.PanelMsgBckp)
        Me.TabPageBackup.Controls.Add(Me.btnSair)
        Me.TabPageBackup.Controls.Add(Me.btnBackup)
        Me.TabPageBackup.Location = New System.Drawing.Point(4, 22)
        Me.TabPageBackup.Name = "TabPageBackup"
        Me.TabPageBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageBackup.Size = New System.Drawing.Size(678, 384)
        Me.TabPageBackup.TabIndex = 12
        Me.TabPageBackup.Text = "Backup"
        Me.TabPageBackup.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 271)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(669, 23)
        Me.ProgressBar1.TabIndex = 15
        '
        'PanelMsgBckp
        '
        Me.PanelMsgBckp.BackColor = System.Drawing.SystemColors.Info
        Me.PanelMsgBckp.Controls.Add(Me.lblMsgBckp)
        Me.PanelMsgBckp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMsgBckp.Location = New System.Drawing.Point(3, 300)
        Me.PanelMsgBckp.Name = "PanelMsgBckp"
        Me.PanelMsgBckp.Size = New System.Drawing.Size(672, 81)
        Me.PanelMsgBckp.TabIndex = 14
        '
        'lblMsgBckp
        '
        Me.lblMsgBckp.AutoSize = True
        Me.lblMsgBckp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgBckp.Location = New System.Drawing.Point(3, 2)
        Me.lblMsgBckp.Name = "lblMsgBckp"
        Me.lblMsgBckp.Size = New System.Drawing.Size(67, 13)
        Me.lblMsgBckp.TabIndex = 0
        Me.lblMsgBckp.Text = "Mensagem"
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(557, 188)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(97, 30)
        Me.btnSair.TabIndex = 1
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnBackup
        '
        Me.btnBackup.Location = New System.Drawing.Point(246, 115)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnBackup.TabIndex = 0
        Me.btnBackup.Text = "Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnSairLogin)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(678, 384)
        Me.TabPage1.TabIndex = 13
        Me.TabPage1.Text = "Login do Assinante"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnSairLogin
        '
        Me.btnSairLogin.Location = New System.Drawing.Point(552, 340)
        Me.btnSairLogin.Name = "btnSairLogin"
        Me.btnSairLogin.Size = New System.Drawing.Size(96, 27)
        Me.btnSairLogin.TabIndex = 32
        Me.btnSairLogin.Text = "Sair"
        Me.btnSairLogin.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSalvarNovaSenhaLogin)
        Me.GroupBox2.Controls.Add(Me.TextBoxNovaSenhaLogin2)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.TextBoxNovaSenhaLogin1)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.TextBoxSenhaLogin)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 183)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(629, 145)
        Me.GroupBox2.TabIndex = 31
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Alterar Login"
        '
        'btnSalvarNovaSenhaLogin
        '
        Me.btnSalvarNovaSenhaLogin.Location = New System.Drawing.Point(416, 87)
        Me.btnSalvarNovaSenhaLogin.Name = "btnSalvarNovaSenhaLogin"
        Me.btnSalvarNovaSenhaLogin.Size = New System.Drawing.Size(175, 23)
        Me.btnSalvarNovaSenhaLogin.TabIndex = 6
        Me.btnSalvarNovaSenhaLogin.Text = "Salvar Alterações"
        Me.btnSalvarNovaSenhaLogin.UseVisualStyleBackColor = True
        '
        'TextBoxNovaSenhaLogin2
        '
        Me.TextBoxNovaSenhaLogin2.Location = New System.Drawing.Point(409, 45)
        Me.TextBoxNovaSenhaLogin2.Name = "TextBoxNovaSenhaLogin2"
        Me.TextBoxNovaSenhaLogin2.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxNovaSenhaLogin2.TabIndex = 5
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(406, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(143, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Confirme Nova Senha Login:"
        '
        'TextBoxNovaSenhaLogin1
        '
        Me.TextBoxNovaSenhaLogin1.Location = New System.Drawing.Point(214, 45)
        Me.TextBoxNovaSenhaLogin1.Name = "TextBoxNovaSenhaLogin1"
        Me.TextBoxNovaSenhaLogin1.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxNovaSenhaLogin1.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(211, 29)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Nova Senha Login:"
        '
        'TextBoxSenhaLogin
        '
        Me.TextBoxSenhaLogin.Location = New System.Drawing.Point(22, 45)
        Me.TextBoxSenhaLogin.Name = "TextBoxSenhaLogin"
        Me.TextBoxSenhaLogin.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxSenhaLogin.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(19, 29)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(66, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Senha login:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSalvarNovoEmailLogin)
        Me.GroupBox1.Controls.Add(Me.TextBoxNovoEmailLogin2)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.TextBoxNovoEmailLogin1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.TextBoxEmailLogin)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(629, 145)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Alterar Login"
        '
        'btnSalvarNovoEmailLogin
        '
        Me.btnSalvarNovoEmailLogin.Location = New System.Drawing.Point(416, 87)
        Me.btnSalvarNovoEmailLogin.Name = "btnSalvarNovoEmailLogin"
        Me.btnSalvarNovoEmailLogin.Size = New System.Drawing.Size(175, 23)
        Me.btnSalvarNovoEmailLogin.TabIndex = 6
        Me.btnSalvarNovoEmailLogin.Text = "Salvar Alterações"
        Me.btnSalvarNovoEmailLogin.UseVisualStyleBackColor = True
        '
        'TextBoxNovoEmailLogin2
        '
        Me.TextBoxNovoEmailLogin2.Location = New System.Drawing.Point(409, 45)
        Me.TextBoxNovoEmailLogin2.Name = "TextBoxNovoEmailLogin2"
        Me.TextBoxNovoEmailLogin2.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxNovoEmailLogin2.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(406, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Confirme Novo Email Login:"
        '
        'TextBoxNovoEmailLogin1
        '
        Me.TextBoxNovoEmailLogin1.Location = New System.Drawing.Point(214, 45)
        Me.TextBoxNovoEmailLogin1.Name = "TextBoxNovoEmailLogin1"
        Me.TextBoxNovoEmailLogin1.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxNovoEmailLogin1.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(211, 29)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Novo Email Login:"
        '
        'TextBoxEmailLogin
        '
        Me.TextBoxEmailLogin.Location = New System.Drawing.Point(22, 45)
        Me.TextBoxEmailLogin.Name = "TextBoxEmailLogin"
        Me.TextBoxEmailLogin.Size = New System.Drawing.Size(183, 20)
        Me.TextBoxEmailLogin.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(19, 29)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Email login:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DataGridView1)
        Me.TabPage2.Controls.Add(Me.btnVerConteudo)
        Me.TabPage2.Controls.Add(Me.btnLocalizarBcoDados)
        Me.TabPage2.Controls.Add(Me.lblMensagem)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.RalsanexMDBTextBox)
        Me.TabPage2.Controls.Add(Me.btnRecBcoDadosVerAnt)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(678, 384)
        Me.TabPage2.TabIndex = 14
        Me.TabPage2.Text = "Versão Anterior"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(6, 127)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(654, 226)
        Me.DataGridView1.TabIndex = 6
        '
        'btnVerConteudo
        '
        Me.btnVerConteudo.Location = New System.Drawing.Point(94, 68)
        Me.btnVerConteudo.Name = "btnVerConteudo"
        Me.btnVerConteudo.Size = New System.Drawing.Size(96, 53)
        Me.btnVerConteudo.TabIndex = 5
        Me.btnVerConteudo.Text = "Ver conteúdo da versão anterior"
        Me.btnVerConteudo.UseVisualStyleBackColor = True
        '
        'btnLocalizarBcoDados
        '
        Me.btnLocalizarBcoDados.Location = New System.Drawing.Point(6, 39)
        Me.btnLocalizarBcoDados.Name = "btnLocalizarBcoDados"
        Me.btnLocalizarBcoDados.Size = New System.Drawing.Size(75, 23)
        Me.btnLocalizarBcoDados.TabIndex = 4
        Me.btnLocalizarBcoDados.Text = "Localizar"
        Me.btnLocalizarBcoDados.UseVisualStyleBackColor = True
        '
        'lblMensagem
        '
        Me.lblMensagem.AutoSize = True
        Me.lblMensagem.Location = New System.Drawing.Point(6, 356)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(64, 13)
        Me.lblMensagem.TabIndex = 3
        Me.lblMensagem.Text = "informações"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(3, 12)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(250, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Localização do banco de dados da versão anterior:"
        '
        'RalsanexMDBTextBox
        '
        Me.RalsanexMDBTextBox.Location = New System.Drawing.Point(99, 39)
        Me.RalsanexMDBTextBox.Name = "RalsanexMDBTextBox"
        Me.RalsanexMDBTextBox.Size = New System.Drawing.Size(486, 20)
        Me.RalsanexMDBTextBox.TabIndex = 1
        '
        'btnRecBcoDadosVerAnt
        '
        Me.btnRecBcoDadosVerAnt.Location = New System.Drawing.Point(6, 68)
        Me.btnRecBcoDadosVerAnt.Name = "btnRecBcoDadosVerAnt"
        Me.btnRecBcoDadosVerAnt.Size = New System.Drawing.Size(82, 53)
        Me.btnRecBcoDadosVerAnt.TabIndex = 0
        Me.btnRecBcoDadosVerAnt.Text = "Importar banco de dados"
        Me.btnRecBcoDadosVerAnt.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.btnVideo)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(678, 384)
        Me.TabPage3.TabIndex = 15
        Me.TabPage3.Text = "Atualização do Aplicativo"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(191, 77)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(291, 25)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Atualização do Executável"
        '
        'btnVideo
        '
        Me.btnVideo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVideo.Location = New System.Drawing.Point(214, 134)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(241, 104)
        Me.btnVideo.TabIndex = 1
        Me.btnVideo.Text = "Assista a um vídeo informativo"
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'FormSistemaLocal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 415)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabSistema)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSistemaLocal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sistema"
        CType(Me.ConveniosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSistema.ResumeLayout(False)
        Me.TabPageGeral.ResumeLayout(False)
        Me.TabPageGeral.PerformLayout()
        Me.TabArquivosBase.ResumeLayout(False)
        Me.TabArquivosBase.PerformLayout()
        CType(Me.ImpressosDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageBackup.ResumeLayout(False)
        Me.PanelMsgBckp.ResumeLayout(False)
        Me.PanelMsgBckp.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

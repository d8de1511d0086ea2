<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAnimaisListagemGeral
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAnimaisListagemGeral))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnAdicionarMais = New System.Windows.Forms.Button()
        Me.btnAdicionarProprietario = New System.Windows.Forms.Button()
        Me.btnEditorTexto = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ObitoToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.FillToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.FillToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripComboBox3 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox3 = New System.Windows.Forms.ToolStripTextBox()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FillToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoSize = True
        Me.Panel1.BackgroundImage = My.Resources.Resources.FundoBarra
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.btnAdicionarMais)
        Me.Panel1.Controls.Add(Me.btnAdicionarProprietario)
        Me.Panel1.Controls.Add(Me.btnEditorTexto)
        Me.Panel1.Controls.Add(Me.btnManual)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.btnExcluir)
        Me.Panel1.Controls.Add(Me.btnEditar)
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1740, 97)
        Me.Panel1.TabIndex = 13
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleDescription = ""
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcel.Location = New System.Drawing.Point(540, 0)
        Me.btnExcel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(98, 88)
        Me.btnExcel.TabIndex = 11
        Me.btnExcel.Text = "Exportar"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnAdicionarMais
        '
        Me.btnAdicionarMais.Image = My.Resources.Resources.AdicionarAnimal
        Me.btnAdicionarMais.Location = New System.Drawing.Point(114, 0)
        Me.btnAdicionarMais.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdicionarMais.Name = "btnAdicionarMais"
        Me.btnAdicionarMais.Size = New System.Drawing.Size(98, 88)
        Me.btnAdicionarMais.TabIndex = 10
        Me.btnAdicionarMais.Text = "Adicionar+"
        Me.btnAdicionarMais.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdicionarMais.UseVisualStyleBackColor = True
        '
        'btnAdicionarProprietario
        '
        Me.btnAdicionarProprietario.Image = My.Resources.Resources.man_and_dog_2
        Me.btnAdicionarProprietario.Location = New System.Drawing.Point(8, 0)
        Me.btnAdicionarProprietario.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnAdicionarProprietario.Name = "btnAdicionarProprietario"
        Me.btnAdicionarProprietario.Size = New System.Drawing.Size(98, 88)
        Me.btnAdicionarProprietario.TabIndex = 9
        Me.btnAdicionarProprietario.Text = "Adicionar"
        Me.btnAdicionarProprietario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdicionarProprietario.UseVisualStyleBackColor = True
        '
        'btnEditorTexto
        '
        Me.btnEditorTexto.AccessibleDescription = ""
        Me.btnEditorTexto.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditorTexto.Image = My.Resources.Resources.EditorDeTexto
        Me.btnEditorTexto.Location = New System.Drawing.Point(434, 0)
        Me.btnEditorTexto.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEditorTexto.Name = "btnEditorTexto"
        Me.btnEditorTexto.Size = New System.Drawing.Size(98, 88)
        Me.btnEditorTexto.TabIndex = 8
        Me.btnEditorTexto.Text = "Ed. texto"
        Me.btnEditorTexto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditorTexto.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Image = My.Resources.Resources.help_icon2
        Me.btnManual.Location = New System.Drawing.Point(650, 0)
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
        Me.btnSair.Location = New System.Drawing.Point(756, 0)
        Me.btnSair.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(98, 88)
        Me.btnSair.TabIndex = 6
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = My.Resources.Resources.Excluir
        Me.btnExcluir.Location = New System.Drawing.Point(330, 0)
        Me.btnExcluir.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(98, 88)
        Me.btnExcluir.TabIndex = 4
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnEditar
        '
        Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
        Me.btnEditar.Location = New System.Drawing.Point(224, 0)
        Me.btnEditar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnEditar.Name = "btnEditar"
        Me.btnEditar.Size = New System.Drawing.Size(98, 88)
        Me.btnEditar.TabIndex = 2
        Me.btnEditar.Text = "Editar"
        Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditar.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(10, 146)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(1353, 591)
        Me.DataGridView1.TabIndex = 14
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(40, 22)
        Me.ToolStripLabel2.Text = "Óbito:"
        '
        'ObitoToolStripTextBox
        '
        Me.ObitoToolStripTextBox.Name = "ObitoToolStripTextBox"
        Me.ObitoToolStripTextBox.Size = New System.Drawing.Size(28, 25)
        Me.ObitoToolStripTextBox.Text = "N"
        '
        'FillToolStripButton
        '
        Me.FillToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillToolStripButton.Image = My.Resources.Resources.OK
        Me.FillToolStripButton.Name = "FillToolStripButton"
        Me.FillToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FillToolStripButton.Text = "Fill"
        Me.FillToolStripButton.ToolTipText = "Clique aqui para selecionar"
        '
        'FillToolStrip
        '
        Me.FillToolStrip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FillToolStrip.AutoSize = False
        Me.FillToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.FillToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1, Me.ToolStripLabel5, Me.ToolStripTextBox1, Me.ToolStripComboBox2, Me.ToolStripLabel1, Me.ToolStripTextBox2, Me.ToolStripComboBox3, Me.ToolStripLabel4, Me.ToolStripTextBox3, Me.ToolStripLabel2, Me.ObitoToolStripTextBox, Me.FillToolStripButton})
        Me.FillToolStrip.Location = New System.Drawing.Point(10, 8)
        Me.FillToolStrip.Name = "FillToolStrip"
        Me.FillToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.FillToolStrip.Size = New System.Drawing.Size(1023, 25)
        Me.FillToolStrip.TabIndex = 4
        Me.FillToolStrip.Text = " "
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"Proprietário", "CPF", "Cidade", "Endereço", "Bairro", "CEP", "Fone", "Email", "Animal", "Espécie", "Raça", "Identificação", "Data Alt.", "Anamnese"})
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(133, 25)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(15, 22)
        Me.ToolStripLabel5.Text = "="
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripTextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(148, 25)
        'No Mono a caixa de texto da barra só toma a largura pelo tamanho mínimo
        Me.ToolStripTextBox1.TextBox.MinimumSize = New System.Drawing.Size(148, 0)
        Me.ToolStripTextBox1.Tag = ""
        Me.ToolStripTextBox1.ToolTipText = "digite aqui sua pesquisa"
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Items.AddRange(New Object() {"Proprietário", "CPF", "Cidade", "Endereço", "Bairro", "CEP", "Fone", "Email", "Animal", "Espécie", "Raça", "Identificação", "Data Alt.", "Anamnese"})
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(133, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(15, 22)
        Me.ToolStripLabel1.Text = "="
        '
        'ToolStripTextBox2
        '
        Me.ToolStripTextBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(148, 25)
        Me.ToolStripTextBox2.TextBox.MinimumSize = New System.Drawing.Size(148, 0)
        Me.ToolStripTextBox2.ToolTipText = "digite aqui sua pesquisa"
        '
        'ToolStripComboBox3
        '
        Me.ToolStripComboBox3.Items.AddRange(New Object() {"Proprietário", "CPF", "Cidade", "Endereço", "Bairro", "CEP", "Fone", "Email", "Animal", "Espécie", "Raça", "Identificação", "Data Alt", "Anamnese."})
        Me.ToolStripComboBox3.Name = "ToolStripComboBox3"
        Me.ToolStripComboBox3.Size = New System.Drawing.Size(133, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(15, 22)
        Me.ToolStripLabel4.Text = "="
        '
        'ToolStripTextBox3
        '
        Me.ToolStripTextBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ToolStripTextBox3.Name = "ToolStripTextBox3"
        Me.ToolStripTextBox3.Size = New System.Drawing.Size(148, 25)
        Me.ToolStripTextBox3.TextBox.MinimumSize = New System.Drawing.Size(148, 0)
        Me.ToolStripTextBox3.ToolTipText = "digite aqui sua pesquisa"
        '
        'FormAnimaisListagemGeral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1354, 733)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FillToolStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormAnimaisListagemGeral"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listagem de animais e proprietários"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FillToolStrip.ResumeLayout(False)
        Me.FillToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnEditorTexto As System.Windows.Forms.Button
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnExcluir As System.Windows.Forms.Button
    Protected WithEvents btnEditar As System.Windows.Forms.Button
    Protected WithEvents btnAdicionarMais As System.Windows.Forms.Button
    Protected WithEvents btnAdicionarProprietario As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ObitoToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FillToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FillToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripComboBox3 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormlivrocaixaListagem
  Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormlivrocaixaListagem))
    Me.livrocaixaBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
    Me.ToolStripComboBoxSELECIONARPOR = New System.Windows.Forms.ToolStripComboBox()
    Me.ToolStripComboBoxDATA = New System.Windows.Forms.ToolStripComboBox()
    Me.ToolStripComboBoxVETERINARIO = New System.Windows.Forms.ToolStripComboBox()
    Me.ToolStripTextBoxREFERENTE = New System.Windows.Forms.ToolStripTextBox()
    Me.ToolStripTextBoxCLIENTE = New System.Windows.Forms.ToolStripTextBox()
    Me.ToolStripButtonOK = New System.Windows.Forms.ToolStripButton()
    Me.TextBoxRELATORIO = New System.Windows.Forms.TextBox()
    Me.livrocaixaDataGridView = New System.Windows.Forms.DataGridView()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.btnExcel = New System.Windows.Forms.Button()
    Me.btnManual = New System.Windows.Forms.Button()
    Me.btnSair = New System.Windows.Forms.Button()
    Me.btnExcluir = New System.Windows.Forms.Button()
    Me.btnEditar = New System.Windows.Forms.Button()
    Me.btnAdicionar = New System.Windows.Forms.Button()
    CType(Me.livrocaixaBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.livrocaixaBindingNavigator.SuspendLayout()
    CType(Me.livrocaixaDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel1.SuspendLayout()
    Me.SuspendLayout()
    '
    'livrocaixaBindingNavigator
    '
    Me.livrocaixaBindingNavigator.AddNewItem = Nothing
    Me.livrocaixaBindingNavigator.CountItem = Nothing
    Me.livrocaixaBindingNavigator.DeleteItem = Nothing
    Me.livrocaixaBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripComboBoxSELECIONARPOR, Me.ToolStripComboBoxDATA, Me.ToolStripComboBoxVETERINARIO, Me.ToolStripTextBoxREFERENTE, Me.ToolStripTextBoxCLIENTE, Me.ToolStripButtonOK})
    Me.livrocaixaBindingNavigator.Location = New System.Drawing.Point(0, 0)
    Me.livrocaixaBindingNavigator.MoveFirstItem = Nothing
    Me.livrocaixaBindingNavigator.MoveLastItem = Nothing
    Me.livrocaixaBindingNavigator.MoveNextItem = Nothing
    Me.livrocaixaBindingNavigator.MovePreviousItem = Nothing
    Me.livrocaixaBindingNavigator.Name = "livrocaixaBindingNavigator"
    Me.livrocaixaBindingNavigator.PositionItem = Nothing
    Me.livrocaixaBindingNavigator.Size = New System.Drawing.Size(758, 25)
    Me.livrocaixaBindingNavigator.TabIndex = 0
    Me.livrocaixaBindingNavigator.Text = "BindingNavigator1"
    '
    'ToolStripLabel1
    '
    Me.ToolStripLabel1.Name = "ToolStripLabel1"
    Me.ToolStripLabel1.Size = New System.Drawing.Size(64, 22)
    Me.ToolStripLabel1.Text = "Selecionar:"
    '
    'ToolStripComboBoxSELECIONARPOR
    '
    Me.ToolStripComboBoxSELECIONARPOR.Items.AddRange(New Object() {"Data", "Semana", "Mes ", "Ano "})
    Me.ToolStripComboBoxSELECIONARPOR.Name = "ToolStripComboBoxSELECIONARPOR"
    Me.ToolStripComboBoxSELECIONARPOR.Size = New System.Drawing.Size(80, 25)
    Me.ToolStripComboBoxSELECIONARPOR.Text = "Semana"
    Me.ToolStripComboBoxSELECIONARPOR.ToolTipText = "Data, semana, mes ou ano."
    '
    'ToolStripComboBoxDATA
    '
    Me.ToolStripComboBoxDATA.Name = "ToolStripComboBoxDATA"
    Me.ToolStripComboBoxDATA.Size = New System.Drawing.Size(90, 25)
    Me.ToolStripComboBoxDATA.ToolTipText = "Data base para pesquisa"
    '
    'ToolStripComboBoxVETERINARIO
    '
    Me.ToolStripComboBoxVETERINARIO.Name = "ToolStripComboBoxVETERINARIO"
    Me.ToolStripComboBoxVETERINARIO.Size = New System.Drawing.Size(90, 25)
    Me.ToolStripComboBoxVETERINARIO.ToolTipText = "seleciona FUNCIONÁRIO"
    '
    'ToolStripTextBoxREFERENTE
    '
    Me.ToolStripTextBoxREFERENTE.Name = "ToolStripTextBoxREFERENTE"
    Me.ToolStripTextBoxREFERENTE.Size = New System.Drawing.Size(90, 25)
    'No Mono a caixa de texto da barra só toma a largura pelo tamanho mínimo
    Me.ToolStripTextBoxREFERENTE.TextBox.MinimumSize = New System.Drawing.Size(90, 0)
    Me.ToolStripTextBoxREFERENTE.ToolTipText = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pesquisa REFERENTE"
    '
    'ToolStripTextBoxCLIENTE
    '
    Me.ToolStripTextBoxCLIENTE.Name = "ToolStripTextBoxCLIENTE"
    Me.ToolStripTextBoxCLIENTE.Size = New System.Drawing.Size(90, 25)
    Me.ToolStripTextBoxCLIENTE.TextBox.MinimumSize = New System.Drawing.Size(90, 0)
    Me.ToolStripTextBoxCLIENTE.ToolTipText = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pesquisa CLIENTE"
    '
    'ToolStripButtonOK
    '
    Me.ToolStripButtonOK.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonOK.Image = My.Resources.Resources.OK
    Me.ToolStripButtonOK.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonOK.Name = "ToolStripButtonOK"
    Me.ToolStripButtonOK.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonOK.ToolTipText = "Selecionar"
    '
    'TextBoxRELATORIO
    '
    Me.TextBoxRELATORIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TextBoxRELATORIO.Enabled = False
    Me.TextBoxRELATORIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TextBoxRELATORIO.Location = New System.Drawing.Point(8, 409)
    Me.TextBoxRELATORIO.Multiline = True
    Me.TextBoxRELATORIO.Name = "TextBoxRELATORIO"
    Me.TextBoxRELATORIO.Size = New System.Drawing.Size(738, 70)
    Me.TextBoxRELATORIO.TabIndex = 24
    Me.TextBoxRELATORIO.Text = "Relatório:"
    '
    'livrocaixaDataGridView
    '
    Me.livrocaixaDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.livrocaixaDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.livrocaixaDataGridView.Location = New System.Drawing.Point(8, 92)
    Me.livrocaixaDataGridView.Name = "livrocaixaDataGridView"
    Me.livrocaixaDataGridView.Size = New System.Drawing.Size(738, 311)
    Me.livrocaixaDataGridView.TabIndex = 25
    '
    'Panel1
    '
    Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
    Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel1.Controls.Add(Me.btnExcel)
    Me.Panel1.Controls.Add(Me.btnManual)
    Me.Panel1.Controls.Add(Me.btnSair)
    Me.Panel1.Controls.Add(Me.btnExcluir)
    Me.Panel1.Controls.Add(Me.btnEditar)
    Me.Panel1.Controls.Add(Me.btnAdicionar)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 25)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(758, 61)
    Me.Panel1.TabIndex = 26
    '
    'btnExcel
    '
    Me.btnExcel.AccessibleDescription = ""
    Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExcel.Image = My.Resources.Resources.excel
    Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnExcel.Location = New System.Drawing.Point(219, 0)
    Me.btnExcel.Name = "btnExcel"
    Me.btnExcel.Size = New System.Drawing.Size(65, 57)
    Me.btnExcel.TabIndex = 12
    Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnExcel.UseVisualStyleBackColor = True
    '
    'btnManual
    '
    Me.btnManual.Image = My.Resources.Resources.help_icon2
    Me.btnManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnManual.Location = New System.Drawing.Point(288, 0)
    Me.btnManual.Name = "btnManual"
    Me.btnManual.Size = New System.Drawing.Size(65, 57)
    Me.btnManual.TabIndex = 6
    Me.btnManual.Text = "Manual"
    Me.btnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnManual.UseVisualStyleBackColor = True
    '
    'btnSair
    '
    Me.btnSair.Image = My.Resources.Resources.Sair3
    Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnSair.Location = New System.Drawing.Point(359, 0)
    Me.btnSair.Name = "btnSair"
    Me.btnSair.Size = New System.Drawing.Size(65, 57)
    Me.btnSair.TabIndex = 7
    Me.btnSair.Text = "Sair"
    Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnSair.UseVisualStyleBackColor = True
    '
    'btnExcluir
    '
    Me.btnExcluir.Image = My.Resources.Resources.Excluir
    Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnExcluir.Location = New System.Drawing.Point(148, 0)
    Me.btnExcluir.Name = "btnExcluir"
    Me.btnExcluir.Size = New System.Drawing.Size(65, 57)
    Me.btnExcluir.TabIndex = 3
    Me.btnExcluir.Text = "Excluir"
    Me.btnExcluir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnExcluir.UseVisualStyleBackColor = True
    '
    'btnEditar
    '
    Me.btnEditar.Image = CType(resources.GetObject("btnEditar.Image"), System.Drawing.Image)
    Me.btnEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnEditar.Location = New System.Drawing.Point(77, 0)
    Me.btnEditar.Name = "btnEditar"
    Me.btnEditar.Size = New System.Drawing.Size(65, 57)
    Me.btnEditar.TabIndex = 2
    Me.btnEditar.Text = "Editar"
    Me.btnEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEditar.UseVisualStyleBackColor = True
    '
    'btnAdicionar
    '
    Me.btnAdicionar.Image = CType(resources.GetObject("btnAdicionar.Image"), System.Drawing.Image)
    Me.btnAdicionar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
    Me.btnAdicionar.Location = New System.Drawing.Point(6, 0)
    Me.btnAdicionar.Name = "btnAdicionar"
    Me.btnAdicionar.Size = New System.Drawing.Size(65, 57)
    Me.btnAdicionar.TabIndex = 1
    Me.btnAdicionar.Text = "Adicionar"
    Me.btnAdicionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnAdicionar.UseVisualStyleBackColor = True
    '
    'FormlivrocaixaListagem
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(758, 497)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.livrocaixaDataGridView)
    Me.Controls.Add(Me.TextBoxRELATORIO)
    Me.Controls.Add(Me.livrocaixaBindingNavigator)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "FormlivrocaixaListagem"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Livro Caixa"
    CType(Me.livrocaixaBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
    Me.livrocaixaBindingNavigator.ResumeLayout(False)
    Me.livrocaixaBindingNavigator.PerformLayout()
    CType(Me.livrocaixaDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents livrocaixaBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents ToolStripComboBoxSELECIONARPOR As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripComboBoxDATA As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBoxVETERINARIO As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripTextBoxREFERENTE As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButtonOK As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxRELATORIO As System.Windows.Forms.TextBox
    Friend WithEvents livrocaixaDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnExcluir As System.Windows.Forms.Button
    Protected WithEvents btnEditar As System.Windows.Forms.Button
    Protected WithEvents btnAdicionar As System.Windows.Forms.Button
    Friend WithEvents ToolStripTextBoxCLIENTE As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnExcel As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormpetshopListProd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormpetshopListProd))
        Me.FillToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ProdutoToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.ProdutoToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.CodigoDeBarraToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.CodigoDeBarraToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.FornecedorToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.FornecedorToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.FillToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnfornecedores = New System.Windows.Forms.Button()
        Me.btnVendas = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnAdicionar = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.FillToolStrip.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FillToolStrip
        '
        Me.FillToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdutoToolStripLabel, Me.ProdutoToolStripTextBox, Me.CodigoDeBarraToolStripLabel, Me.CodigoDeBarraToolStripTextBox, Me.FornecedorToolStripLabel, Me.FornecedorToolStripTextBox, Me.FillToolStripButton})
        Me.FillToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.FillToolStrip.Name = "FillToolStrip"
        Me.FillToolStrip.Size = New System.Drawing.Size(777, 25)
        Me.FillToolStrip.TabIndex = 0
        Me.FillToolStrip.Text = "FillToolStrip"
        '
        'ProdutoToolStripLabel
        '
        Me.ProdutoToolStripLabel.Name = "ProdutoToolStripLabel"
        Me.ProdutoToolStripLabel.Size = New System.Drawing.Size(53, 22)
        Me.ProdutoToolStripLabel.Text = "Produto:"
        '
        'ProdutoToolStripTextBox
        '
        Me.ProdutoToolStripTextBox.Name = "ProdutoToolStripTextBox"
        Me.ProdutoToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        'No Mono a caixa de texto da barra só toma a largura pelo tamanho mínimo
        Me.ProdutoToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.ProdutoToolStripTextBox.ToolTipText = "Clique Enter para filtrar"
        '
        'CodigoDeBarraToolStripLabel
        '
        Me.CodigoDeBarraToolStripLabel.Name = "CodigoDeBarraToolStripLabel"
        Me.CodigoDeBarraToolStripLabel.Size = New System.Drawing.Size(100, 22)
        Me.CodigoDeBarraToolStripLabel.Text = "Código de barras:"
        '
        'CodigoDeBarraToolStripTextBox
        '
        Me.CodigoDeBarraToolStripTextBox.Name = "CodigoDeBarraToolStripTextBox"
        Me.CodigoDeBarraToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        Me.CodigoDeBarraToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.CodigoDeBarraToolStripTextBox.ToolTipText = "Clique Enter para filtrar"
        '
        'FornecedorToolStripLabel
        '
        Me.FornecedorToolStripLabel.Name = "FornecedorToolStripLabel"
        Me.FornecedorToolStripLabel.Size = New System.Drawing.Size(70, 22)
        Me.FornecedorToolStripLabel.Text = "Fornecedor:"
        '
        'FornecedorToolStripTextBox
        '
        Me.FornecedorToolStripTextBox.Name = "FornecedorToolStripTextBox"
        Me.FornecedorToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        Me.FornecedorToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        Me.FornecedorToolStripTextBox.ToolTipText = "Clique Enter para filtrar"
        '
        'FillToolStripButton
        '
        Me.FillToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillToolStripButton.Image = Global.NorroRio.My.Resources.Resources.OK
        Me.FillToolStripButton.Name = "FillToolStripButton"
        Me.FillToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FillToolStripButton.Text = "Fill"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.btnfornecedores)
        Me.Panel1.Controls.Add(Me.btnVendas)
        Me.Panel1.Controls.Add(Me.btnManual)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.btnExcluir)
        Me.Panel1.Controls.Add(Me.btnEditar)
        Me.Panel1.Controls.Add(Me.btnAdicionar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(777, 61)
        Me.Panel1.TabIndex = 12
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleDescription = ""
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Image = Global.NorroRio.My.Resources.Resources.excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcel.Location = New System.Drawing.Point(375, 0)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(65, 57)
        Me.btnExcel.TabIndex = 12
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnfornecedores
        '
        Me.btnfornecedores.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfornecedores.Image = Global.NorroRio.My.Resources.Resources.fonecedores
        Me.btnfornecedores.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btnfornecedores.Location = New System.Drawing.Point(287, 0)
        Me.btnfornecedores.Name = "btnfornecedores"
        Me.btnfornecedores.Size = New System.Drawing.Size(82, 57)
        Me.btnfornecedores.TabIndex = 5
        Me.btnfornecedores.Text = "Fornecedores"
        Me.btnfornecedores.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnfornecedores.UseVisualStyleBackColor = True
        '
        'btnVendas
        '
        Me.btnVendas.AccessibleDescription = ""
        Me.btnVendas.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVendas.Image = Global.NorroRio.My.Resources.Resources.vender2
        Me.btnVendas.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnVendas.Location = New System.Drawing.Point(216, 0)
        Me.btnVendas.Name = "btnVendas"
        Me.btnVendas.Size = New System.Drawing.Size(65, 57)
        Me.btnVendas.TabIndex = 4
        Me.btnVendas.Text = "Vendas"
        Me.btnVendas.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnVendas.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Image = Global.NorroRio.My.Resources.Resources.help_icon2
        Me.btnManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual.Location = New System.Drawing.Point(446, 0)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(65, 57)
        Me.btnManual.TabIndex = 6
        Me.btnManual.Text = "Manual"
        Me.btnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = Global.NorroRio.My.Resources.Resources.Sair3
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(517, 0)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(65, 57)
        Me.btnSair.TabIndex = 7
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = Global.NorroRio.My.Resources.Resources.Excluir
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
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(8, 90)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(757, 372)
        Me.DataGridView1.TabIndex = 13
        '
        'FormpetshopListProd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.ClientSize = New System.Drawing.Size(777, 474)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.FillToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormpetshopListProd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listagem de Produtos"
        Me.FillToolStrip.ResumeLayout(False)
        Me.FillToolStrip.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FillToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ProdutoToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ProdutoToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents CodigoDeBarraToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CodigoDeBarraToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FornecedorToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents FornecedorToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FillToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnExcluir As System.Windows.Forms.Button
    Protected WithEvents btnEditar As System.Windows.Forms.Button
    Protected WithEvents btnAdicionar As System.Windows.Forms.Button
    Friend WithEvents btnfornecedores As System.Windows.Forms.Button
    Friend WithEvents btnVendas As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnExcel As System.Windows.Forms.Button
End Class

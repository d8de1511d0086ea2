<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrecosBtListagem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPrecosBtListagem))
        Me.FillToolStrip = New System.Windows.Forms.ToolStrip()
        Me.RacaToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.RacaToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.ProcedimentoToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.ProcedimentoToolStripTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.FillToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.DataTable5DataGridView = New System.Windows.Forms.DataGridView()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnAtPrecos = New System.Windows.Forms.Button()
        Me.btnManual = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnExcluir = New System.Windows.Forms.Button()
        Me.btnEditar = New System.Windows.Forms.Button()
        Me.btnAdicionar = New System.Windows.Forms.Button()
        Me.FillToolStrip.SuspendLayout()
        CType(Me.DataTable5DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FillToolStrip
        '
        Me.FillToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RacaToolStripLabel, Me.RacaToolStripTextBox, Me.ProcedimentoToolStripLabel, Me.ProcedimentoToolStripTextBox, Me.FillToolStripButton})
        Me.FillToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.FillToolStrip.Name = "FillToolStrip"
        Me.FillToolStrip.Size = New System.Drawing.Size(627, 25)
        Me.FillToolStrip.TabIndex = 1
        Me.FillToolStrip.Text = "FillToolStrip"
        '
        'RacaToolStripLabel
        '
        Me.RacaToolStripLabel.Name = "RacaToolStripLabel"
        Me.RacaToolStripLabel.Size = New System.Drawing.Size(35, 22)
        Me.RacaToolStripLabel.Text = "Raça:"
        '
        'RacaToolStripTextBox
        '
        Me.RacaToolStripTextBox.Name = "RacaToolStripTextBox"
        Me.RacaToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        Me.RacaToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ProcedimentoToolStripLabel
        '
        Me.ProcedimentoToolStripLabel.Name = "ProcedimentoToolStripLabel"
        Me.ProcedimentoToolStripLabel.Size = New System.Drawing.Size(85, 22)
        Me.ProcedimentoToolStripLabel.Text = "Procedimento:"
        '
        'ProcedimentoToolStripTextBox
        '
        Me.ProcedimentoToolStripTextBox.Name = "ProcedimentoToolStripTextBox"
        Me.ProcedimentoToolStripTextBox.Size = New System.Drawing.Size(100, 25)
        Me.ProcedimentoToolStripTextBox.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'FillToolStripButton
        '
        Me.FillToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FillToolStripButton.Image = My.Resources.Resources.OK
        Me.FillToolStripButton.Name = "FillToolStripButton"
        Me.FillToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FillToolStripButton.Text = "Fill"
        '
        'DataTable5DataGridView
        '
        Me.DataTable5DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataTable5DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataTable5DataGridView.Location = New System.Drawing.Point(8, 90)
        Me.DataTable5DataGridView.Name = "DataTable5DataGridView"
        Me.DataTable5DataGridView.ReadOnly = True
        Me.DataTable5DataGridView.Size = New System.Drawing.Size(614, 392)
        Me.DataTable5DataGridView.TabIndex = 2
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Image = My.Resources.Resources.OK
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(252, 488)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(72, 26)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnExcel)
        Me.Panel1.Controls.Add(Me.btnAtPrecos)
        Me.Panel1.Controls.Add(Me.btnManual)
        Me.Panel1.Controls.Add(Me.btnSair)
        Me.Panel1.Controls.Add(Me.btnExcluir)
        Me.Panel1.Controls.Add(Me.btnEditar)
        Me.Panel1.Controls.Add(Me.btnAdicionar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(627, 61)
        Me.Panel1.TabIndex = 13
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleDescription = ""
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Image = My.Resources.Resources.excel
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcel.Location = New System.Drawing.Point(285, 0)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(65, 57)
        Me.btnExcel.TabIndex = 12
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnAtPrecos
        '
        Me.btnAtPrecos.Image = CType(resources.GetObject("btnAtPrecos.Image"), System.Drawing.Image)
        Me.btnAtPrecos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAtPrecos.Location = New System.Drawing.Point(143, 0)
        Me.btnAtPrecos.Name = "btnAtPrecos"
        Me.btnAtPrecos.Size = New System.Drawing.Size(65, 57)
        Me.btnAtPrecos.TabIndex = 8
        Me.btnAtPrecos.Text = "At. Preços"
        Me.btnAtPrecos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAtPrecos.UseVisualStyleBackColor = True
        '
        'btnManual
        '
        Me.btnManual.Image = My.Resources.Resources.help_icon2
        Me.btnManual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnManual.Location = New System.Drawing.Point(356, 0)
        Me.btnManual.Name = "btnManual"
        Me.btnManual.Size = New System.Drawing.Size(65, 57)
        Me.btnManual.TabIndex = 7
        Me.btnManual.Text = "Manual"
        Me.btnManual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnManual.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Image = My.Resources.Resources.Sair3
        Me.btnSair.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSair.Location = New System.Drawing.Point(427, 0)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(65, 57)
        Me.btnSair.TabIndex = 6
        Me.btnSair.Text = "Sair"
        Me.btnSair.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Image = My.Resources.Resources.Excluir
        Me.btnExcluir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnExcluir.Location = New System.Drawing.Point(214, 0)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(65, 57)
        Me.btnExcluir.TabIndex = 4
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
        Me.btnAdicionar.TabIndex = 0
        Me.btnAdicionar.Text = "Adicionar"
        Me.btnAdicionar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAdicionar.UseVisualStyleBackColor = True
        '
        'FormPrecosBtListagem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(627, 522)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.DataTable5DataGridView)
        Me.Controls.Add(Me.FillToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormPrecosBtListagem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Banho e Tosa - Tabela de Preços"
        Me.FillToolStrip.ResumeLayout(False)
        Me.FillToolStrip.PerformLayout()
        CType(Me.DataTable5DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FillToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents RacaToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents RacaToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ProcedimentoToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ProcedimentoToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FillToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataTable5DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnExcluir As System.Windows.Forms.Button
    Protected WithEvents btnEditar As System.Windows.Forms.Button
    Protected WithEvents btnAdicionar As System.Windows.Forms.Button
    Protected WithEvents btnAtPrecos As System.Windows.Forms.Button
    Friend WithEvents btnExcel As System.Windows.Forms.Button
End Class

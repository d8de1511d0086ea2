<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormpetshopCadastro2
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
        Dim Codigo_ItemLabel As System.Windows.Forms.Label
        Dim ItemLabel As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormpetshopCadastro2))
        Me.Codigo_FornecedorTextBox = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ProdutoTextBox = New System.Windows.Forms.TextBox()
        Me.FORNECEDORComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CodigoDeBarraTextBox = New System.Windows.Forms.TextBox()
        Me.Preco_CompraTextBox = New System.Windows.Forms.TextBox()
        Me.Preco_VendaTextBox = New System.Windows.Forms.TextBox()
        Me.EstoqueTextBox = New System.Windows.Forms.TextBox()
        Me.DataDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSalvarPadrao = New System.Windows.Forms.Button()
        Me.LucroTextBox = New System.Windows.Forms.TextBox()
        Me.CALCULOComboBox = New System.Windows.Forms.ComboBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOk2 = New System.Windows.Forms.Button()
        Codigo_ItemLabel = New System.Windows.Forms.Label()
        ItemLabel = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Codigo_ItemLabel
        '
        Codigo_ItemLabel.AutoSize = True
        Codigo_ItemLabel.Location = New System.Drawing.Point(25, 96)
        Codigo_ItemLabel.Name = "Codigo_ItemLabel"
        Codigo_ItemLabel.Size = New System.Drawing.Size(103, 13)
        Codigo_ItemLabel.TabIndex = 1
        Codigo_ItemLabel.Text = "Codigo_Fornecedor:"
        '
        'ItemLabel
        '
        ItemLabel.AutoSize = True
        ItemLabel.Location = New System.Drawing.Point(18, 39)
        ItemLabel.Name = "ItemLabel"
        ItemLabel.Size = New System.Drawing.Size(47, 13)
        ItemLabel.TabIndex = 46
        ItemLabel.Text = "Produto:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(18, 65)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(88, 13)
        Label2.TabIndex = 48
        Label2.Text = "Codigo De Barra:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(18, 119)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(33, 13)
        Label3.TabIndex = 50
        Label3.Text = "Data:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(18, 144)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(63, 13)
        Label4.TabIndex = 52
        Label4.Text = "Compra R$:"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(212, 147)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(58, 13)
        Label5.TabIndex = 54
        Label5.Text = "Venda R$:"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(18, 173)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(49, 13)
        Label6.TabIndex = 56
        Label6.Text = "Estoque:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(10, 43)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(91, 13)
        Label7.TabIndex = 56
        Label7.Text = "Margem lucro (%):"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(10, 16)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(152, 13)
        Label8.TabIndex = 54
        Label8.Text = "Cálculo baseado no preço de :"
        '
        'Codigo_FornecedorTextBox
        '
        Me.Codigo_FornecedorTextBox.Location = New System.Drawing.Point(131, 93)
        Me.Codigo_FornecedorTextBox.Name = "Codigo_FornecedorTextBox"
        Me.Codigo_FornecedorTextBox.Size = New System.Drawing.Size(100, 20)
        Me.Codigo_FornecedorTextBox.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(463, 327)
        Me.TabControl1.TabIndex = 44
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ProdutoTextBox)
        Me.TabPage2.Controls.Add(Me.FORNECEDORComboBox)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(ItemLabel)
        Me.TabPage2.Controls.Add(Me.CodigoDeBarraTextBox)
        Me.TabPage2.Controls.Add(Me.Preco_CompraTextBox)
        Me.TabPage2.Controls.Add(Me.Preco_VendaTextBox)
        Me.TabPage2.Controls.Add(Me.EstoqueTextBox)
        Me.TabPage2.Controls.Add(Label2)
        Me.TabPage2.Controls.Add(Label3)
        Me.TabPage2.Controls.Add(Me.DataDateTimePicker)
        Me.TabPage2.Controls.Add(Label4)
        Me.TabPage2.Controls.Add(Label5)
        Me.TabPage2.Controls.Add(Label6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(455, 301)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cadastro"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ProdutoTextBox
        '
        Me.ProdutoTextBox.Location = New System.Drawing.Point(112, 32)
        Me.ProdutoTextBox.MaxLength = 30
        Me.ProdutoTextBox.Name = "ProdutoTextBox"
        Me.ProdutoTextBox.Size = New System.Drawing.Size(312, 20)
        Me.ProdutoTextBox.TabIndex = 0
        '
        'FORNECEDORComboBox
        '
        Me.FORNECEDORComboBox.FormattingEnabled = True
        Me.FORNECEDORComboBox.Location = New System.Drawing.Point(112, 88)
        Me.FORNECEDORComboBox.MaxLength = 50
        Me.FORNECEDORComboBox.Name = "FORNECEDORComboBox"
        Me.FORNECEDORComboBox.Size = New System.Drawing.Size(312, 21)
        Me.FORNECEDORComboBox.Sorted = True
        Me.FORNECEDORComboBox.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Fornecedor"
        '
        'CodigoDeBarraTextBox
        '
        Me.CodigoDeBarraTextBox.Location = New System.Drawing.Point(112, 62)
        Me.CodigoDeBarraTextBox.MaxLength = 20
        Me.CodigoDeBarraTextBox.Name = "CodigoDeBarraTextBox"
        Me.CodigoDeBarraTextBox.Size = New System.Drawing.Size(312, 20)
        Me.CodigoDeBarraTextBox.TabIndex = 1
        '
        'Preco_CompraTextBox
        '
        Me.Preco_CompraTextBox.Location = New System.Drawing.Point(112, 144)
        Me.Preco_CompraTextBox.MaxLength = 11
        Me.Preco_CompraTextBox.Name = "Preco_CompraTextBox"
        Me.Preco_CompraTextBox.Size = New System.Drawing.Size(93, 20)
        Me.Preco_CompraTextBox.TabIndex = 4
        Me.Preco_CompraTextBox.Text = "0"
        '
        'Preco_VendaTextBox
        '
        Me.Preco_VendaTextBox.Location = New System.Drawing.Point(276, 141)
        Me.Preco_VendaTextBox.MaxLength = 11
        Me.Preco_VendaTextBox.Name = "Preco_VendaTextBox"
        Me.Preco_VendaTextBox.Size = New System.Drawing.Size(148, 20)
        Me.Preco_VendaTextBox.TabIndex = 5
        Me.Preco_VendaTextBox.Text = "0"
        '
        'EstoqueTextBox
        '
        Me.EstoqueTextBox.Location = New System.Drawing.Point(112, 170)
        Me.EstoqueTextBox.MaxLength = 11
        Me.EstoqueTextBox.Name = "EstoqueTextBox"
        Me.EstoqueTextBox.Size = New System.Drawing.Size(46, 20)
        Me.EstoqueTextBox.TabIndex = 6
        Me.EstoqueTextBox.Text = "0"
        '
        'DataDateTimePicker
        '
        Me.DataDateTimePicker.Location = New System.Drawing.Point(112, 115)
        Me.DataDateTimePicker.Name = "DataDateTimePicker"
        Me.DataDateTimePicker.Size = New System.Drawing.Size(312, 20)
        Me.DataDateTimePicker.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(455, 301)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Configurações"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSalvarPadrao)
        Me.GroupBox1.Controls.Add(Label7)
        Me.GroupBox1.Controls.Add(Me.LucroTextBox)
        Me.GroupBox1.Controls.Add(Me.CALCULOComboBox)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(426, 74)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        '
        'btnSalvarPadrao
        '
        Me.btnSalvarPadrao.Image = My.Resources.Resources.OK
        Me.btnSalvarPadrao.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSalvarPadrao.Location = New System.Drawing.Point(309, 23)
        Me.btnSalvarPadrao.Name = "btnSalvarPadrao"
        Me.btnSalvarPadrao.Size = New System.Drawing.Size(52, 37)
        Me.btnSalvarPadrao.TabIndex = 58
        Me.btnSalvarPadrao.Text = "Ok"
        Me.btnSalvarPadrao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSalvarPadrao.UseVisualStyleBackColor = True
        '
        'LucroTextBox
        '
        Me.LucroTextBox.Location = New System.Drawing.Point(168, 40)
        Me.LucroTextBox.MaxLength = 10
        Me.LucroTextBox.Name = "LucroTextBox"
        Me.LucroTextBox.Size = New System.Drawing.Size(46, 20)
        Me.LucroTextBox.TabIndex = 57
        Me.LucroTextBox.Text = "35"
        '
        'CALCULOComboBox
        '
        Me.CALCULOComboBox.FormattingEnabled = True
        Me.CALCULOComboBox.Items.AddRange(New Object() {"VENDA", "COMPRA"})
        Me.CALCULOComboBox.Location = New System.Drawing.Point(168, 13)
        Me.CALCULOComboBox.MaxLength = 6
        Me.CALCULOComboBox.Name = "CALCULOComboBox"
        Me.CALCULOComboBox.Size = New System.Drawing.Size(77, 21)
        Me.CALCULOComboBox.TabIndex = 55
        Me.CALCULOComboBox.Text = "VENDA"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(11, 94)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(426, 201)
        Me.TextBox6.TabIndex = 57
        Me.TextBox6.Text = resources.GetString("TextBox6.Text")
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(292, 357)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(86, 31)
        Me.btnCancelar.TabIndex = 8
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOk2
        '
        Me.btnOk2.Image = My.Resources.Resources.OK
        Me.btnOk2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk2.Location = New System.Drawing.Point(203, 357)
        Me.btnOk2.Name = "btnOk2"
        Me.btnOk2.Size = New System.Drawing.Size(65, 30)
        Me.btnOk2.TabIndex = 45
        Me.btnOk2.Text = "Ok"
        Me.btnOk2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk2.UseVisualStyleBackColor = True
        '
        'FormpetshopCadastro2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 399)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOk2)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Codigo_ItemLabel)
        Me.Controls.Add(Me.Codigo_FornecedorTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormpetshopCadastro2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pet Shop"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Codigo_FornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents FORNECEDORComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CodigoDeBarraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Preco_CompraTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Preco_VendaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EstoqueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSalvarPadrao As System.Windows.Forms.Button
    Friend WithEvents LucroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CALCULOComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ProdutoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnOk2 As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormfornecedoresCadastro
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
        Dim FornecedorLabel As System.Windows.Forms.Label
        Dim EnderecoLabel As System.Windows.Forms.Label
        Dim BairroLabel As System.Windows.Forms.Label
        Dim cepLabel As System.Windows.Forms.Label
        Dim CidadeLabel As System.Windows.Forms.Label
        Dim TelefoneLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim ObservacoesLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormfornecedoresCadastro))
        Me.Codigo_FornecedorTextBox = New System.Windows.Forms.TextBox
        Me.FornecedorTextBox = New System.Windows.Forms.TextBox
        Me.EnderecoTextBox = New System.Windows.Forms.TextBox
        Me.BairroTextBox = New System.Windows.Forms.TextBox
        Me.cepTextBox = New System.Windows.Forms.TextBox
        Me.CidadeTextBox = New System.Windows.Forms.TextBox
        Me.TelefoneTextBox = New System.Windows.Forms.TextBox
        Me.EmailTextBox = New System.Windows.Forms.TextBox
        Me.ObservacoesTextBox = New System.Windows.Forms.TextBox
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        FornecedorLabel = New System.Windows.Forms.Label
        EnderecoLabel = New System.Windows.Forms.Label
        BairroLabel = New System.Windows.Forms.Label
        cepLabel = New System.Windows.Forms.Label
        CidadeLabel = New System.Windows.Forms.Label
        TelefoneLabel = New System.Windows.Forms.Label
        EmailLabel = New System.Windows.Forms.Label
        ObservacoesLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'FornecedorLabel
        '
        FornecedorLabel.AutoSize = True
        FornecedorLabel.Location = New System.Drawing.Point(33, 14)
        FornecedorLabel.Name = "FornecedorLabel"
        FornecedorLabel.Size = New System.Drawing.Size(64, 13)
        FornecedorLabel.TabIndex = 3
        FornecedorLabel.Text = "Fornecedor:"
        '
        'EnderecoLabel
        '
        EnderecoLabel.AutoSize = True
        EnderecoLabel.Location = New System.Drawing.Point(33, 40)
        EnderecoLabel.Name = "EnderecoLabel"
        EnderecoLabel.Size = New System.Drawing.Size(56, 13)
        EnderecoLabel.TabIndex = 5
        EnderecoLabel.Text = "Endereço:"
        '
        'BairroLabel
        '
        BairroLabel.AutoSize = True
        BairroLabel.Location = New System.Drawing.Point(33, 66)
        BairroLabel.Name = "BairroLabel"
        BairroLabel.Size = New System.Drawing.Size(37, 13)
        BairroLabel.TabIndex = 7
        BairroLabel.Text = "Bairro:"
        '
        'cepLabel
        '
        cepLabel.AutoSize = True
        cepLabel.Location = New System.Drawing.Point(328, 66)
        cepLabel.Name = "cepLabel"
        cepLabel.Size = New System.Drawing.Size(31, 13)
        cepLabel.TabIndex = 9
        cepLabel.Text = "CEP:"
        '
        'CidadeLabel
        '
        CidadeLabel.AutoSize = True
        CidadeLabel.Location = New System.Drawing.Point(33, 92)
        CidadeLabel.Name = "CidadeLabel"
        CidadeLabel.Size = New System.Drawing.Size(43, 13)
        CidadeLabel.TabIndex = 11
        CidadeLabel.Text = "Cidade:"
        '
        'TelefoneLabel
        '
        TelefoneLabel.AutoSize = True
        TelefoneLabel.Location = New System.Drawing.Point(313, 95)
        TelefoneLabel.Name = "TelefoneLabel"
        TelefoneLabel.Size = New System.Drawing.Size(34, 13)
        TelefoneLabel.TabIndex = 13
        TelefoneLabel.Text = "Fone:"
        '
        'EmailLabel
        '
        EmailLabel.AutoSize = True
        EmailLabel.Location = New System.Drawing.Point(33, 121)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(35, 13)
        EmailLabel.TabIndex = 15
        EmailLabel.Text = "Email:"
        '
        'ObservacoesLabel
        '
        ObservacoesLabel.AutoSize = True
        ObservacoesLabel.Location = New System.Drawing.Point(33, 147)
        ObservacoesLabel.Name = "ObservacoesLabel"
        ObservacoesLabel.Size = New System.Drawing.Size(73, 13)
        ObservacoesLabel.TabIndex = 17
        ObservacoesLabel.Text = "Observações:"
        '
        'Codigo_FornecedorTextBox
        '
        Me.Codigo_FornecedorTextBox.Location = New System.Drawing.Point(388, 205)
        Me.Codigo_FornecedorTextBox.MaxLength = 50
        Me.Codigo_FornecedorTextBox.Name = "Codigo_FornecedorTextBox"
        Me.Codigo_FornecedorTextBox.Size = New System.Drawing.Size(53, 20)
        Me.Codigo_FornecedorTextBox.TabIndex = 2
        '
        'FornecedorTextBox
        '
        Me.FornecedorTextBox.Location = New System.Drawing.Point(139, 11)
        Me.FornecedorTextBox.MaxLength = 50
        Me.FornecedorTextBox.Name = "FornecedorTextBox"
        Me.FornecedorTextBox.Size = New System.Drawing.Size(326, 20)
        Me.FornecedorTextBox.TabIndex = 4
        '
        'EnderecoTextBox
        '
        Me.EnderecoTextBox.Location = New System.Drawing.Point(139, 37)
        Me.EnderecoTextBox.MaxLength = 50
        Me.EnderecoTextBox.Name = "EnderecoTextBox"
        Me.EnderecoTextBox.Size = New System.Drawing.Size(326, 20)
        Me.EnderecoTextBox.TabIndex = 6
        '
        'BairroTextBox
        '
        Me.BairroTextBox.Location = New System.Drawing.Point(139, 63)
        Me.BairroTextBox.MaxLength = 50
        Me.BairroTextBox.Name = "BairroTextBox"
        Me.BairroTextBox.Size = New System.Drawing.Size(181, 20)
        Me.BairroTextBox.TabIndex = 8
        '
        'cepTextBox
        '
        Me.cepTextBox.Location = New System.Drawing.Point(365, 63)
        Me.cepTextBox.MaxLength = 10
        Me.cepTextBox.Name = "cepTextBox"
        Me.cepTextBox.Size = New System.Drawing.Size(100, 20)
        Me.cepTextBox.TabIndex = 10
        '
        'CidadeTextBox
        '
        Me.CidadeTextBox.Location = New System.Drawing.Point(139, 89)
        Me.CidadeTextBox.MaxLength = 50
        Me.CidadeTextBox.Name = "CidadeTextBox"
        Me.CidadeTextBox.Size = New System.Drawing.Size(165, 20)
        Me.CidadeTextBox.TabIndex = 12
        '
        'TelefoneTextBox
        '
        Me.TelefoneTextBox.Location = New System.Drawing.Point(354, 92)
        Me.TelefoneTextBox.MaxLength = 50
        Me.TelefoneTextBox.Name = "TelefoneTextBox"
        Me.TelefoneTextBox.Size = New System.Drawing.Size(111, 20)
        Me.TelefoneTextBox.TabIndex = 14
        '
        'EmailTextBox
        '
        Me.EmailTextBox.Location = New System.Drawing.Point(139, 118)
        Me.EmailTextBox.MaxLength = 50
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(326, 20)
        Me.EmailTextBox.TabIndex = 16
        '
        'ObservacoesTextBox
        '
        Me.ObservacoesTextBox.Location = New System.Drawing.Point(139, 144)
        Me.ObservacoesTextBox.Multiline = True
        Me.ObservacoesTextBox.Name = "ObservacoesTextBox"
        Me.ObservacoesTextBox.Size = New System.Drawing.Size(326, 239)
        Me.ObservacoesTextBox.TabIndex = 18
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(379, 398)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(86, 31)
        Me.btnCancelar.TabIndex = 20
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(240, 398)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(65, 31)
        Me.btnOK.TabIndex = 19
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FormfornecedoresCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 441)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(FornecedorLabel)
        Me.Controls.Add(Me.FornecedorTextBox)
        Me.Controls.Add(EnderecoLabel)
        Me.Controls.Add(Me.EnderecoTextBox)
        Me.Controls.Add(BairroLabel)
        Me.Controls.Add(Me.BairroTextBox)
        Me.Controls.Add(cepLabel)
        Me.Controls.Add(Me.cepTextBox)
        Me.Controls.Add(CidadeLabel)
        Me.Controls.Add(Me.CidadeTextBox)
        Me.Controls.Add(TelefoneLabel)
        Me.Controls.Add(Me.TelefoneTextBox)
        Me.Controls.Add(EmailLabel)
        Me.Controls.Add(Me.EmailTextBox)
        Me.Controls.Add(ObservacoesLabel)
        Me.Controls.Add(Me.ObservacoesTextBox)
        Me.Controls.Add(Me.Codigo_FornecedorTextBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormfornecedoresCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fornecedores"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Codigo_FornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FornecedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnderecoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BairroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TelefoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ObservacoesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormreceitasCadastro
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelAnimal = New System.Windows.Forms.Label()
        Me.NomeLabel = New System.Windows.Forms.Label()
        Me.NomeTextBox = New System.Windows.Forms.TextBox()
        Me.ReceitaTextBox = New System.Windows.Forms.TextBox()
        Me.btnSalvar = New System.Windows.Forms.Button()
        Me.btnImprimir = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.LabelAnimal.AutoSize = True
        Me.LabelAnimal.Location = New System.Drawing.Point(12, 9)
        Me.LabelAnimal.Name = "LabelAnimal"
        Me.NomeLabel.AutoSize = True
        Me.NomeLabel.Location = New System.Drawing.Point(12, 35)
        Me.NomeLabel.Text = "Nome:"
        Me.NomeTextBox.Location = New System.Drawing.Point(60, 32)
        Me.NomeTextBox.MaxLength = 50
        Me.NomeTextBox.Name = "NomeTextBox"
        Me.NomeTextBox.Size = New System.Drawing.Size(300, 20)
        Me.ReceitaTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceitaTextBox.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.ReceitaTextBox.Location = New System.Drawing.Point(12, 60)
        Me.ReceitaTextBox.Multiline = True
        Me.ReceitaTextBox.Name = "ReceitaTextBox"
        Me.ReceitaTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ReceitaTextBox.Size = New System.Drawing.Size(560, 340)
        Me.btnSalvar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalvar.Location = New System.Drawing.Point(327, 410)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(75, 25)
        Me.btnSalvar.Text = "Salvar"
        Me.btnImprimir.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImprimir.Location = New System.Drawing.Point(412, 410)
        Me.btnImprimir.Name = "btnImprimir"
        Me.btnImprimir.Size = New System.Drawing.Size(75, 25)
        Me.btnImprimir.Text = "Imprimir"
        Me.btnSair.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSair.Location = New System.Drawing.Point(497, 410)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 25)
        Me.btnSair.Text = "Sair"
        '
        'FormreceitasCadastro
        '
        Me.ClientSize = New System.Drawing.Size(584, 445)
        Me.Controls.Add(Me.LabelAnimal)
        Me.Controls.Add(Me.NomeLabel)
        Me.Controls.Add(Me.NomeTextBox)
        Me.Controls.Add(Me.ReceitaTextBox)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnImprimir)
        Me.Controls.Add(Me.btnSair)
        Me.Name = "FormreceitasCadastro"
        Me.Text = "Receituário"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAnimal As System.Windows.Forms.Label
    Friend WithEvents NomeLabel As System.Windows.Forms.Label
    Friend WithEvents NomeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReceitaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnImprimir As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

Partial Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComNotaPromissóriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SemNotaPromissóriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AtestadoVacRaivaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartidaVacRaivaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelDividaEm As System.Windows.Forms.Label
    Friend WithEvents LabelSaldoRS As System.Windows.Forms.Label
    Friend WithEvents EspecieComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPageProprietario As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxProprietario As System.Windows.Forms.GroupBox
    Friend WithEvents ClienteBanhoTosaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CategoriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LembreteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NomeCompletoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CPFTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EstadoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EnderecoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EndComercialTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BairroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cepTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FoneTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LabelNomeProp4 As System.Windows.Forms.Label
    Friend WithEvents LabelNomeProp5 As System.Windows.Forms.Label
    Friend WithEvents LabelNomeProp1 As System.Windows.Forms.Label
    Friend WithEvents btnTabHonor As System.Windows.Forms.Button
    Friend WithEvents GeralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents vacinasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExLab As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents GmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPreencCartVac As System.Windows.Forms.Button
    Friend WithEvents btnEmailVac As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AuxDeAnamneseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents receitasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents medicamentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

Partial Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabPageAnimal As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FotoAnimalPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAnos As System.Windows.Forms.ComboBox
    Friend WithEvents txtIdade As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FotoAnimalComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PelagemComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ObitoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RacaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NomeAnimalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SexoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NascDiaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NascMesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NascAnoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PesoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents IdentificacaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents CreditoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ConvenioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FormaPagComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DataDividaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaldoDevedorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DevedorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents VeterinarioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RelatFinanceiroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataAlteracaoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents VacinaAplicadaDomicilioCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Protected WithEvents btnManual As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Protected WithEvents btnSair As System.Windows.Forms.Button
    Protected WithEvents btnGravar As System.Windows.Forms.Button
    Friend WithEvents RetornoParaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DataRetornoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnpetshop As System.Windows.Forms.Button
    Friend WithEvents btnAuxAnam As System.Windows.Forms.Button
    Friend WithEvents btnDieta As System.Windows.Forms.Button
End Class

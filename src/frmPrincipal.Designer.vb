<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    Private DadosConfig(22) As String

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabClinica As System.Windows.Forms.TabPage
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents TabManutencao As System.Windows.Forms.TabPage
    Friend WithEvents btnUsuario As System.Windows.Forms.Button

    Friend WithEvents PgArquivo As System.Windows.Forms.TabControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TabBanhoTosa As System.Windows.Forms.TabPage
    Friend WithEvents TabPetShop As System.Windows.Forms.TabPage
    Friend WithEvents TabAgendas As System.Windows.Forms.TabPage
    Friend WithEvents Agenda As System.Windows.Forms.Button
    Friend WithEvents btnVendas As System.Windows.Forms.Button
    Friend WithEvents btnEstoque As System.Windows.Forms.Button
    Friend WithEvents btnLinks As System.Windows.Forms.Button
    Friend WithEvents btnTelefones As System.Windows.Forms.Button
    Friend WithEvents btnCompromissos As System.Windows.Forms.Button
    Friend WithEvents btnDieta As System.Windows.Forms.Button
    Friend WithEvents btnEstudos As System.Windows.Forms.Button
    Friend WithEvents btnReceituario As System.Windows.Forms.Button
    Friend WithEvents btnDoses As System.Windows.Forms.Button
    Friend WithEvents btnMedicamentos As System.Windows.Forms.Button
    Friend WithEvents BtnManual1 As System.Windows.Forms.Button
    Friend WithEvents btnManual3 As System.Windows.Forms.Button
    Friend WithEvents btnManual4 As System.Windows.Forms.Button
    Friend WithEvents btnManual5 As System.Windows.Forms.Button
    Friend WithEvents btnFornecedores As System.Windows.Forms.Button
    Friend WithEvents btnAgendaGeral As System.Windows.Forms.Button
    Friend WithEvents btnSistema As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TabPageContab As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnContabilidade As System.Windows.Forms.Button
    Friend WithEvents btnBTPrecos As System.Windows.Forms.Button
    Friend WithEvents btnBTComissao As System.Windows.Forms.Button
    Friend WithEvents btnBTProcedimentos As System.Windows.Forms.Button
    Friend WithEvents btnTosadores As System.Windows.Forms.Button
    Friend WithEvents btnTabHonor As System.Windows.Forms.Button
    Friend WithEvents btnContasPagar As System.Windows.Forms.Button
    Friend WithEvents btnExameLab As System.Windows.Forms.Button
    Friend WithEvents btnVacinas As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ArquivoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClínicaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListagemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatóriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MedicamentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DosesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExLabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceituárioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DietaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VacinasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabelaHonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BanhoETosaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TosadoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreçosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PetShopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstoqueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FornecedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgendasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompromissosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelefonesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContabilidadeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LivroCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContasAPagarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComissãoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcedimentosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HoraMarcadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgConsVacRetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAgCons As System.Windows.Forms.Button
    Friend WithEvents btnRelatorios As System.Windows.Forms.Button
    Friend WithEvents btnVendedores As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnAgendaVacinas As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnManual2 As System.Windows.Forms.Button
    Friend WithEvents TabPageClientes As System.Windows.Forms.TabPage
    Friend WithEvents ButtonSair As System.Windows.Forms.Button
    Friend WithEvents BtnManual As System.Windows.Forms.Button
    Friend WithEvents btnAnimais As System.Windows.Forms.Button
    Friend WithEvents BtnClinClientes As System.Windows.Forms.Button
    Friend WithEvents btnCalcFinanc As System.Windows.Forms.Button
    Friend WithEvents btnFluxoCaixa As System.Windows.Forms.Button
    Friend WithEvents btnRelatVendas As System.Windows.Forms.Button
    Friend WithEvents BtnEspFarm As System.Windows.Forms.Button
    Friend WithEvents btnCovenios As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCastracoes As System.Windows.Forms.Button
    Friend WithEvents btnHonorarios As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatóriosToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VendedoresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CastraçõesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FluxoDeCaixaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CálculosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SistemaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPageHotel As System.Windows.Forms.TabPage
    Friend WithEvents btnHotelSair As System.Windows.Forms.Button
    Friend WithEvents btnHotelManual As System.Windows.Forms.Button
    Friend WithEvents btnHotelClientes As System.Windows.Forms.Button
End Class

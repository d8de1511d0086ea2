Imports System.Net.Mail
Imports System.Security.Cryptography
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the same assembly. WithEvents lets a
    ''' method whose Handles clause names the field receive that control's events. When another
    ''' control is assigned to the field, those handlers move to the new control, and assigning
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents btnLivoCaixa As System.Windows.Forms.Button
    Friend WithEvents btnRelatFinac As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ManualToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CEPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatóriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DosesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExLaboratóriosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstudosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DietaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The fields are declared flat, so this list does not show which tab page or group box holds
    ''' each control; that nesting comes from the Controls collections the controls are added to.
    ''' </summary>
    Friend WithEvents TabPageAnexos As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnVisualizarImpresso As System.Windows.Forms.Button
    Friend WithEvents ComboBoxImpressos As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExcluirAnexo As System.Windows.Forms.Button
    Friend WithEvents btnInserirAnexo As System.Windows.Forms.Button
    Friend WithEvents BtnVisualizarAnexo As System.Windows.Forms.Button
    Friend WithEvents ComboBoxAnexos As System.Windows.Forms.ComboBox
    Friend WithEvents btnExcluirImagem As System.Windows.Forms.Button
    Friend WithEvents btnInserirImagem As System.Windows.Forms.Button
    Friend WithEvents btnVisualizarImagem As System.Windows.Forms.Button
    Friend WithEvents ComboBoxImagens As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents VencimentoCopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHotelExcluir As System.Windows.Forms.Button
    Friend WithEvents btnHotelAdicionar As System.Windows.Forms.Button
    Friend WithEvents btnHotelEditar As System.Windows.Forms.Button
    ''' <summary>
    ''' A Handles clause can only name a WithEvents field of the class. Removing WithEvents from one
    ''' of these fields, or renaming it without updating every Handles clause that names it,
    ''' therefore stops the class from compiling.
    ''' </summary>
    Friend WithEvents DataGridViewHotel As System.Windows.Forms.DataGridView
    Friend WithEvents LabelNomeProp3 As System.Windows.Forms.Label
    Friend WithEvents btnTosaExcluir As System.Windows.Forms.Button
    Friend WithEvents btnTosaCadastrar As System.Windows.Forms.Button
    Friend WithEvents btnTosaEditar As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTosa As System.Windows.Forms.DataGridView
    Friend WithEvents btnTosaExcel As System.Windows.Forms.Button
    Friend WithEvents btnHotelExcel As System.Windows.Forms.Button

#Region "declarações"

    ''' <summary>
    ''' At class level, Dim declares Private fields. Each of these strings is Nothing until
    ''' something assigns it. Calling a String member on one before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim strCodigoAnimal As String
    Dim strCodigoCliente As String
    ''' <summary>
    ''' These fields are Private, so other classes cannot read or set them directly, and any value
    ''' has to reach them through a member of this class, which may be in any part of the partial
    ''' class.
    ''' </summary>
    Dim strAnamnese As String

#End Region

End Class

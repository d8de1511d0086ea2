' Partial Windows Forms form class that releases its designer components on disposal, declares
' event-bound controls and a few private state fields, and builds its controls through
' InitializeComponent.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Drawing.Imaging.ImageFormat

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormSistemaLocal
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form's Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not from finalization, and only
            ' if a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents RalsanexMDBTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents btnLocalizarBcoDados As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnVerConteudo As System.Windows.Forms.Button
    Friend WithEvents btnCadastrarImpresso As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents btnVideo As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label

    ''' <summary>
    ''' The upper bound is 24, so the array holds 25 strings, indices 0 to 24.
    ''' </summary>
    Dim DadosConfig(24) As String
    Dim rotinas As ClasseRotinasDiversas = New ClasseRotinasDiversas()
    Dim xSenhaLogin, xEmailLogin As String
    Dim xId_Impresso As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

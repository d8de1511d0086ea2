<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRelatorios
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataInicial = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataFinal = New System.Windows.Forms.DateTimePicker()
        Me.btnVacinasTela = New System.Windows.Forms.Button()
        Me.btnVacinasArquivo = New System.Windows.Forms.Button()
        Me.btnReceitas = New System.Windows.Forms.Button()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Período de"
        Me.DataInicial.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DataInicial.Location = New System.Drawing.Point(80, 12)
        Me.DataInicial.Name = "DataInicial"
        Me.DataInicial.Size = New System.Drawing.Size(100, 20)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(190, 15)
        Me.Label2.Text = "até"
        Me.DataFinal.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DataFinal.Location = New System.Drawing.Point(220, 12)
        Me.DataFinal.Name = "DataFinal"
        Me.DataFinal.Size = New System.Drawing.Size(100, 20)
        Me.btnVacinasTela.Location = New System.Drawing.Point(12, 45)
        Me.btnVacinasTela.Name = "btnVacinasTela"
        Me.btnVacinasTela.Size = New System.Drawing.Size(170, 25)
        Me.btnVacinasTela.Text = "Vacinas a aplicar (tela)"
        Me.btnVacinasArquivo.Location = New System.Drawing.Point(190, 45)
        Me.btnVacinasArquivo.Name = "btnVacinasArquivo"
        Me.btnVacinasArquivo.Size = New System.Drawing.Size(170, 25)
        Me.btnVacinasArquivo.Text = "Vacinas a aplicar (arquivo)"
        Me.btnReceitas.Location = New System.Drawing.Point(12, 76)
        Me.btnReceitas.Name = "btnReceitas"
        Me.btnReceitas.Size = New System.Drawing.Size(170, 25)
        Me.btnReceitas.Text = "Receitas"
        Me.btnSair.Location = New System.Drawing.Point(285, 76)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 25)
        Me.btnSair.Text = "Sair"
        '
        'FormRelatorios
        '
        Me.ClientSize = New System.Drawing.Size(372, 112)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataInicial)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DataFinal)
        Me.Controls.Add(Me.btnVacinasTela)
        Me.Controls.Add(Me.btnVacinasArquivo)
        Me.Controls.Add(Me.btnReceitas)
        Me.Controls.Add(Me.btnSair)
        Me.Name = "FormRelatorios"
        Me.Text = "Relatórios"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataInicial As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataFinal As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnVacinasTela As System.Windows.Forms.Button
    Friend WithEvents btnVacinasArquivo As System.Windows.Forms.Button
    Friend WithEvents btnReceitas As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHonorariosCadastro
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
        Me.CategoriaLabel = New System.Windows.Forms.Label()
        Me.CategoriaTextBox = New System.Windows.Forms.TextBox()
        Me.ProcedimentoLabel = New System.Windows.Forms.Label()
        Me.ProcedimentoTextBox = New System.Windows.Forms.TextBox()
        Me.ValorLabel = New System.Windows.Forms.Label()
        Me.ValorTextBox = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.CategoriaLabel.AutoSize = True
        Me.CategoriaLabel.Location = New System.Drawing.Point(12, 9)
        Me.CategoriaLabel.Text = "Categoria:"
        Me.CategoriaTextBox.Location = New System.Drawing.Point(95, 6)
        Me.CategoriaTextBox.MaxLength = 5
        Me.CategoriaTextBox.Name = "CategoriaTextBox"
        Me.CategoriaTextBox.Size = New System.Drawing.Size(60, 20)
        Me.ProcedimentoLabel.AutoSize = True
        Me.ProcedimentoLabel.Location = New System.Drawing.Point(12, 35)
        Me.ProcedimentoLabel.Text = "Procedimento:"
        Me.ProcedimentoTextBox.Location = New System.Drawing.Point(95, 32)
        Me.ProcedimentoTextBox.MaxLength = 50
        Me.ProcedimentoTextBox.Name = "ProcedimentoTextBox"
        Me.ProcedimentoTextBox.Size = New System.Drawing.Size(320, 20)
        Me.ValorLabel.AutoSize = True
        Me.ValorLabel.Location = New System.Drawing.Point(12, 61)
        Me.ValorLabel.Text = "Valor:"
        Me.ValorTextBox.Location = New System.Drawing.Point(95, 58)
        Me.ValorTextBox.MaxLength = 10
        Me.ValorTextBox.Name = "ValorTextBox"
        Me.ValorTextBox.Size = New System.Drawing.Size(100, 20)
        Me.btnOK.Location = New System.Drawing.Point(250, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "Ok"
        Me.btnCancelar.Location = New System.Drawing.Point(340, 88)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btnCancelar.Text = "Cancelar"
        '
        'FormHonorariosCadastro
        '
        Me.ClientSize = New System.Drawing.Size(427, 124)
        Me.Controls.Add(Me.CategoriaLabel)
        Me.Controls.Add(Me.CategoriaTextBox)
        Me.Controls.Add(Me.ProcedimentoLabel)
        Me.Controls.Add(Me.ProcedimentoTextBox)
        Me.Controls.Add(Me.ValorLabel)
        Me.Controls.Add(Me.ValorTextBox)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormHonorariosCadastro"
        Me.Text = "Honorários - Cadastro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CategoriaLabel As System.Windows.Forms.Label
    Friend WithEvents CategoriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProcedimentoLabel As System.Windows.Forms.Label
    Friend WithEvents ProcedimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ValorLabel As System.Windows.Forms.Label
    Friend WithEvents ValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

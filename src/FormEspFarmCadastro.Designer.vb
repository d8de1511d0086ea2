<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEspFarmCadastro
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
        Me.DescritivoLabel = New System.Windows.Forms.Label()
        Me.DescritivoTextBox = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.DescritivoLabel.AutoSize = True
        Me.DescritivoLabel.Location = New System.Drawing.Point(12, 9)
        Me.DescritivoLabel.Text = "Especialidade:"
        Me.DescritivoTextBox.Location = New System.Drawing.Point(95, 6)
        Me.DescritivoTextBox.MaxLength = 50
        Me.DescritivoTextBox.Name = "DescritivoTextBox"
        Me.DescritivoTextBox.Size = New System.Drawing.Size(320, 20)
        Me.btnOK.Location = New System.Drawing.Point(250, 36)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "Ok"
        Me.btnCancelar.Location = New System.Drawing.Point(340, 36)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btnCancelar.Text = "Cancelar"
        '
        'FormEspFarmCadastro
        '
        Me.ClientSize = New System.Drawing.Size(427, 72)
        Me.Controls.Add(Me.DescritivoLabel)
        Me.Controls.Add(Me.DescritivoTextBox)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormEspFarmCadastro"
        Me.Text = "Especialidades Farmacêuticas - Cadastro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DescritivoLabel As System.Windows.Forms.Label
    Friend WithEvents DescritivoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

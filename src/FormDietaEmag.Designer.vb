<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormDietaEmag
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
        Me.EspecieLabel = New System.Windows.Forms.Label()
        Me.EspecieComboBox = New System.Windows.Forms.ComboBox()
        Me.PesoLabel = New System.Windows.Forms.Label()
        Me.PesoTextBox = New System.Windows.Forms.TextBox()
        Me.AlimentoLabel = New System.Windows.Forms.Label()
        Me.AlimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.btnCalcular = New System.Windows.Forms.Button()
        Me.EnergiaLabel = New System.Windows.Forms.Label()
        Me.EnergiaTextBox = New System.Windows.Forms.TextBox()
        Me.QuantidadeLabel = New System.Windows.Forms.Label()
        Me.QuantidadeTextBox = New System.Windows.Forms.TextBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.EspecieLabel.AutoSize = True
        Me.EspecieLabel.Location = New System.Drawing.Point(12, 9)
        Me.EspecieLabel.Text = "Espécie:"
        Me.EspecieComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EspecieComboBox.Items.AddRange(New Object() {"CANINA", "FELINA"})
        Me.EspecieComboBox.Location = New System.Drawing.Point(110, 6)
        Me.EspecieComboBox.Name = "EspecieComboBox"
        Me.EspecieComboBox.Size = New System.Drawing.Size(120, 21)
        Me.PesoLabel.AutoSize = True
        Me.PesoLabel.Location = New System.Drawing.Point(12, 36)
        Me.PesoLabel.Text = "Peso ideal (kg):"
        Me.PesoTextBox.Location = New System.Drawing.Point(110, 33)
        Me.PesoTextBox.Name = "PesoTextBox"
        Me.PesoTextBox.Size = New System.Drawing.Size(60, 20)
        Me.AlimentoLabel.AutoSize = True
        Me.AlimentoLabel.Location = New System.Drawing.Point(12, 63)
        Me.AlimentoLabel.Text = "Alimento:"
        Me.AlimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AlimentoComboBox.Location = New System.Drawing.Point(110, 60)
        Me.AlimentoComboBox.Name = "AlimentoComboBox"
        Me.AlimentoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.btnCalcular.Location = New System.Drawing.Point(235, 88)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(75, 25)
        Me.btnCalcular.Text = "Calcular"
        Me.EnergiaLabel.AutoSize = True
        Me.EnergiaLabel.Location = New System.Drawing.Point(12, 124)
        Me.EnergiaLabel.Text = "Energia por dia:"
        Me.EnergiaTextBox.Location = New System.Drawing.Point(110, 121)
        Me.EnergiaTextBox.Name = "EnergiaTextBox"
        Me.EnergiaTextBox.ReadOnly = True
        Me.EnergiaTextBox.Size = New System.Drawing.Size(200, 20)
        Me.QuantidadeLabel.AutoSize = True
        Me.QuantidadeLabel.Location = New System.Drawing.Point(12, 150)
        Me.QuantidadeLabel.Text = "Alimento por dia:"
        Me.QuantidadeTextBox.Location = New System.Drawing.Point(110, 147)
        Me.QuantidadeTextBox.Name = "QuantidadeTextBox"
        Me.QuantidadeTextBox.ReadOnly = True
        Me.QuantidadeTextBox.Size = New System.Drawing.Size(200, 20)
        Me.btnSair.Location = New System.Drawing.Point(235, 178)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 25)
        Me.btnSair.Text = "Sair"
        '
        'FormDietaEmag
        '
        Me.ClientSize = New System.Drawing.Size(322, 213)
        Me.Controls.Add(Me.EspecieLabel)
        Me.Controls.Add(Me.EspecieComboBox)
        Me.Controls.Add(Me.PesoLabel)
        Me.Controls.Add(Me.PesoTextBox)
        Me.Controls.Add(Me.AlimentoLabel)
        Me.Controls.Add(Me.AlimentoComboBox)
        Me.Controls.Add(Me.btnCalcular)
        Me.Controls.Add(Me.EnergiaLabel)
        Me.Controls.Add(Me.EnergiaTextBox)
        Me.Controls.Add(Me.QuantidadeLabel)
        Me.Controls.Add(Me.QuantidadeTextBox)
        Me.Controls.Add(Me.btnSair)
        Me.Name = "FormDietaEmag"
        Me.Text = "Dieta de Emagrecimento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EspecieLabel As System.Windows.Forms.Label
    Friend WithEvents EspecieComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PesoLabel As System.Windows.Forms.Label
    Friend WithEvents PesoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AlimentoLabel As System.Windows.Forms.Label
    Friend WithEvents AlimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents btnCalcular As System.Windows.Forms.Button
    Friend WithEvents EnergiaLabel As System.Windows.Forms.Label
    Friend WithEvents EnergiaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantidadeLabel As System.Windows.Forms.Label
    Friend WithEvents QuantidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

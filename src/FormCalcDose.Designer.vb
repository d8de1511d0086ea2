<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCalcDose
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
        Me.MedicamentoLabel = New System.Windows.Forms.Label()
        Me.MedicamentoComboBox = New System.Windows.Forms.ComboBox()
        Me.PesoLabel = New System.Windows.Forms.Label()
        Me.PesoTextBox = New System.Windows.Forms.TextBox()
        Me.btnCalcular = New System.Windows.Forms.Button()
        Me.DoseTextBox = New System.Windows.Forms.TextBox()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.MedicamentoLabel.AutoSize = True
        Me.MedicamentoLabel.Location = New System.Drawing.Point(12, 9)
        Me.MedicamentoLabel.Text = "Medicamento:"
        Me.MedicamentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MedicamentoComboBox.Location = New System.Drawing.Point(95, 6)
        Me.MedicamentoComboBox.Name = "MedicamentoComboBox"
        Me.MedicamentoComboBox.Size = New System.Drawing.Size(300, 21)
        Me.PesoLabel.AutoSize = True
        Me.PesoLabel.Location = New System.Drawing.Point(12, 36)
        Me.PesoLabel.Text = "Peso (kg):"
        Me.PesoTextBox.Location = New System.Drawing.Point(95, 33)
        Me.PesoTextBox.Name = "PesoTextBox"
        Me.PesoTextBox.Size = New System.Drawing.Size(60, 20)
        Me.btnCalcular.Location = New System.Drawing.Point(165, 31)
        Me.btnCalcular.Name = "btnCalcular"
        Me.btnCalcular.Size = New System.Drawing.Size(75, 25)
        Me.btnCalcular.Text = "Calcular"
        Me.DoseTextBox.Font = New System.Drawing.Font("Courier New", 10.0!)
        Me.DoseTextBox.Location = New System.Drawing.Point(12, 62)
        Me.DoseTextBox.Multiline = True
        Me.DoseTextBox.Name = "DoseTextBox"
        Me.DoseTextBox.ReadOnly = True
        Me.DoseTextBox.Size = New System.Drawing.Size(383, 100)
        Me.btnSair.Location = New System.Drawing.Point(320, 170)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 25)
        Me.btnSair.Text = "Sair"
        '
        'FormCalcDose
        '
        Me.ClientSize = New System.Drawing.Size(407, 205)
        Me.Controls.Add(Me.MedicamentoLabel)
        Me.Controls.Add(Me.MedicamentoComboBox)
        Me.Controls.Add(Me.PesoLabel)
        Me.Controls.Add(Me.PesoTextBox)
        Me.Controls.Add(Me.btnCalcular)
        Me.Controls.Add(Me.DoseTextBox)
        Me.Controls.Add(Me.btnSair)
        Me.Name = "FormCalcDose"
        Me.Text = "Cálculo de Doses"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MedicamentoLabel As System.Windows.Forms.Label
    Friend WithEvents MedicamentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PesoLabel As System.Windows.Forms.Label
    Friend WithEvents PesoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnCalcular As System.Windows.Forms.Button
    Friend WithEvents DoseTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class

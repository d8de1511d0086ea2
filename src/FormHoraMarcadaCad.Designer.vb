<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormHoraMarcadaCad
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
        Me.LabelAnimal = New System.Windows.Forms.Label()
        Me.DataLabel = New System.Windows.Forms.Label()
        Me.DataPicker = New System.Windows.Forms.DateTimePicker()
        Me.HorarioLabel = New System.Windows.Forms.Label()
        Me.HorarioTextBox = New System.Windows.Forms.TextBox()
        Me.VeterinarioLabel = New System.Windows.Forms.Label()
        Me.VeterinarioComboBox = New System.Windows.Forms.ComboBox()
        Me.ProcedimentoLabel = New System.Windows.Forms.Label()
        Me.ProcedimentoTextBox = New System.Windows.Forms.TextBox()
        Me.ValorLabel = New System.Windows.Forms.Label()
        Me.ValorTextBox = New System.Windows.Forms.TextBox()
        Me.PagoCheckBox = New System.Windows.Forms.CheckBox()
        Me.DomicCheckBox = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.LabelAnimal.AutoSize = True
        Me.LabelAnimal.Location = New System.Drawing.Point(12, 9)
        Me.LabelAnimal.Name = "LabelAnimal"
        Me.DataLabel.AutoSize = True
        Me.DataLabel.Location = New System.Drawing.Point(12, 38)
        Me.DataLabel.Text = "Data:"
        Me.DataPicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DataPicker.Location = New System.Drawing.Point(95, 35)
        Me.DataPicker.Name = "DataPicker"
        Me.DataPicker.Size = New System.Drawing.Size(100, 20)
        Me.HorarioLabel.AutoSize = True
        Me.HorarioLabel.Location = New System.Drawing.Point(210, 38)
        Me.HorarioLabel.Text = "Horário:"
        Me.HorarioTextBox.Location = New System.Drawing.Point(260, 35)
        Me.HorarioTextBox.MaxLength = 5
        Me.HorarioTextBox.Name = "HorarioTextBox"
        Me.HorarioTextBox.Size = New System.Drawing.Size(50, 20)
        Me.VeterinarioLabel.AutoSize = True
        Me.VeterinarioLabel.Location = New System.Drawing.Point(12, 64)
        Me.VeterinarioLabel.Text = "Veterinário:"
        Me.VeterinarioComboBox.Location = New System.Drawing.Point(95, 61)
        Me.VeterinarioComboBox.MaxLength = 30
        Me.VeterinarioComboBox.Name = "VeterinarioComboBox"
        Me.VeterinarioComboBox.Size = New System.Drawing.Size(215, 21)
        Me.ProcedimentoLabel.AutoSize = True
        Me.ProcedimentoLabel.Location = New System.Drawing.Point(12, 91)
        Me.ProcedimentoLabel.Text = "Procedimento:"
        Me.ProcedimentoTextBox.Location = New System.Drawing.Point(95, 88)
        Me.ProcedimentoTextBox.MaxLength = 50
        Me.ProcedimentoTextBox.Name = "ProcedimentoTextBox"
        Me.ProcedimentoTextBox.Size = New System.Drawing.Size(215, 20)
        Me.ValorLabel.AutoSize = True
        Me.ValorLabel.Location = New System.Drawing.Point(12, 117)
        Me.ValorLabel.Text = "Valor:"
        Me.ValorTextBox.Location = New System.Drawing.Point(95, 114)
        Me.ValorTextBox.MaxLength = 15
        Me.ValorTextBox.Name = "ValorTextBox"
        Me.ValorTextBox.Size = New System.Drawing.Size(80, 20)
        Me.PagoCheckBox.AutoSize = True
        Me.PagoCheckBox.Location = New System.Drawing.Point(190, 116)
        Me.PagoCheckBox.Name = "PagoCheckBox"
        Me.PagoCheckBox.Text = "Pago"
        Me.DomicCheckBox.AutoSize = True
        Me.DomicCheckBox.Location = New System.Drawing.Point(245, 116)
        Me.DomicCheckBox.Name = "DomicCheckBox"
        Me.DomicCheckBox.Text = "Domicílio"
        Me.btnOK.Location = New System.Drawing.Point(154, 145)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "Ok"
        Me.btnCancelar.Location = New System.Drawing.Point(235, 145)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btnCancelar.Text = "Cancelar"
        '
        'FormHoraMarcadaCad
        '
        Me.ClientSize = New System.Drawing.Size(324, 180)
        Me.Controls.Add(Me.LabelAnimal)
        Me.Controls.Add(Me.DataLabel)
        Me.Controls.Add(Me.DataPicker)
        Me.Controls.Add(Me.HorarioLabel)
        Me.Controls.Add(Me.HorarioTextBox)
        Me.Controls.Add(Me.VeterinarioLabel)
        Me.Controls.Add(Me.VeterinarioComboBox)
        Me.Controls.Add(Me.ProcedimentoLabel)
        Me.Controls.Add(Me.ProcedimentoTextBox)
        Me.Controls.Add(Me.ValorLabel)
        Me.Controls.Add(Me.ValorTextBox)
        Me.Controls.Add(Me.PagoCheckBox)
        Me.Controls.Add(Me.DomicCheckBox)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormHoraMarcadaCad"
        Me.Text = "Hora Marcada"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAnimal As System.Windows.Forms.Label
    Friend WithEvents DataLabel As System.Windows.Forms.Label
    Friend WithEvents DataPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents HorarioLabel As System.Windows.Forms.Label
    Friend WithEvents HorarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents VeterinarioLabel As System.Windows.Forms.Label
    Friend WithEvents VeterinarioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProcedimentoLabel As System.Windows.Forms.Label
    Friend WithEvents ProcedimentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ValorLabel As System.Windows.Forms.Label
    Friend WithEvents ValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PagoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DomicCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

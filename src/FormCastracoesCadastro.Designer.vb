<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormCastracoesCadastro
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
        Me.DataPrevistaLabel = New System.Windows.Forms.Label()
        Me.DataPrevistaPicker = New System.Windows.Forms.DateTimePicker()
        Me.RealizadaCheckBox = New System.Windows.Forms.CheckBox()
        Me.DataCastracaoPicker = New System.Windows.Forms.DateTimePicker()
        Me.ObsLabel = New System.Windows.Forms.Label()
        Me.ObsTextBox = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        Me.LabelAnimal.AutoSize = True
        Me.LabelAnimal.Location = New System.Drawing.Point(12, 9)
        Me.LabelAnimal.Name = "LabelAnimal"
        Me.DataPrevistaLabel.AutoSize = True
        Me.DataPrevistaLabel.Location = New System.Drawing.Point(12, 38)
        Me.DataPrevistaLabel.Text = "Prevista para:"
        Me.DataPrevistaPicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DataPrevistaPicker.Location = New System.Drawing.Point(120, 35)
        Me.DataPrevistaPicker.Name = "DataPrevistaPicker"
        Me.DataPrevistaPicker.Size = New System.Drawing.Size(100, 20)
        Me.RealizadaCheckBox.AutoSize = True
        Me.RealizadaCheckBox.Location = New System.Drawing.Point(12, 63)
        Me.RealizadaCheckBox.Name = "RealizadaCheckBox"
        Me.RealizadaCheckBox.Text = "Realizada em:"
        Me.DataCastracaoPicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DataCastracaoPicker.Location = New System.Drawing.Point(120, 61)
        Me.DataCastracaoPicker.Name = "DataCastracaoPicker"
        Me.DataCastracaoPicker.Size = New System.Drawing.Size(100, 20)
        Me.ObsLabel.AutoSize = True
        Me.ObsLabel.Location = New System.Drawing.Point(12, 90)
        Me.ObsLabel.Text = "Observações:"
        Me.ObsTextBox.Location = New System.Drawing.Point(120, 87)
        Me.ObsTextBox.MaxLength = 255
        Me.ObsTextBox.Multiline = True
        Me.ObsTextBox.Name = "ObsTextBox"
        Me.ObsTextBox.Size = New System.Drawing.Size(250, 60)
        Me.btnOK.Location = New System.Drawing.Point(214, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "Ok"
        Me.btnCancelar.Location = New System.Drawing.Point(295, 155)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(75, 25)
        Me.btnCancelar.Text = "Cancelar"
        '
        'FormCastracoesCadastro
        '
        Me.ClientSize = New System.Drawing.Size(384, 190)
        Me.Controls.Add(Me.LabelAnimal)
        Me.Controls.Add(Me.DataPrevistaLabel)
        Me.Controls.Add(Me.DataPrevistaPicker)
        Me.Controls.Add(Me.RealizadaCheckBox)
        Me.Controls.Add(Me.DataCastracaoPicker)
        Me.Controls.Add(Me.ObsLabel)
        Me.Controls.Add(Me.ObsTextBox)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormCastracoesCadastro"
        Me.Text = "Castrações"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelAnimal As System.Windows.Forms.Label
    Friend WithEvents DataPrevistaLabel As System.Windows.Forms.Label
    Friend WithEvents DataPrevistaPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents RealizadaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DataCastracaoPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ObsLabel As System.Windows.Forms.Label
    Friend WithEvents ObsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

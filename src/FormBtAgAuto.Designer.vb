<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBtAgAuto
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Me.lblAgendamento = New System.Windows.Forms.Label()
        Me.IntervaloNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.QuantidadeNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        CType(Me.IntervaloNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantidadeNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAgendamento
        '
        Me.lblAgendamento.Location = New System.Drawing.Point(12, 9)
        Me.lblAgendamento.Name = "lblAgendamento"
        Me.lblAgendamento.Size = New System.Drawing.Size(320, 36)
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 56)
        Label1.Text = "Repetir a cada (dias):"
        '
        'IntervaloNumericUpDown
        '
        Me.IntervaloNumericUpDown.Location = New System.Drawing.Point(150, 54)
        Me.IntervaloNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.IntervaloNumericUpDown.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.IntervaloNumericUpDown.Value = New Decimal(New Integer() {7, 0, 0, 0})
        Me.IntervaloNumericUpDown.Name = "IntervaloNumericUpDown"
        Me.IntervaloNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.IntervaloNumericUpDown.TabIndex = 0
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(12, 84)
        Label2.Text = "Quantidade de vezes:"
        '
        'QuantidadeNumericUpDown
        '
        Me.QuantidadeNumericUpDown.Location = New System.Drawing.Point(150, 82)
        Me.QuantidadeNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.QuantidadeNumericUpDown.Maximum = New Decimal(New Integer() {52, 0, 0, 0})
        Me.QuantidadeNumericUpDown.Value = New Decimal(New Integer() {4, 0, 0, 0})
        Me.QuantidadeNumericUpDown.Name = "QuantidadeNumericUpDown"
        Me.QuantidadeNumericUpDown.Size = New System.Drawing.Size(60, 20)
        Me.QuantidadeNumericUpDown.TabIndex = 1
        '
        'btnOk
        '
        Me.btnOk.Image = My.Resources.Resources.OK
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(150, 116)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(86, 31)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "Agendar"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(246, 116)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(86, 31)
        Me.btnCancelar.TabIndex = 3
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormBtAgAuto
        '
        Me.ClientSize = New System.Drawing.Size(344, 160)
        Me.Controls.Add(Me.lblAgendamento)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.IntervaloNumericUpDown)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.QuantidadeNumericUpDown)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormBtAgAuto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agendamento automático"
        CType(Me.IntervaloNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantidadeNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAgendamento As System.Windows.Forms.Label
    Friend WithEvents IntervaloNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuantidadeNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

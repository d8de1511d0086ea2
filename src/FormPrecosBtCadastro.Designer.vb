<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrecosBtCadastro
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
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Me.EspecieComboBox = New System.Windows.Forms.ComboBox()
        Me.RacaComboBox = New System.Windows.Forms.ComboBox()
        Me.ProcedimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.ValorTextBox = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Labels
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 15)
        Label1.Text = "Espécie:"
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(12, 42)
        Label2.Text = "Raça:"
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(12, 69)
        Label3.Text = "Procedimento:"
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(12, 96)
        Label4.Text = "Valor R$:"
        '
        'EspecieComboBox
        '
        Me.EspecieComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EspecieComboBox.Location = New System.Drawing.Point(95, 12)
        Me.EspecieComboBox.Name = "EspecieComboBox"
        Me.EspecieComboBox.Size = New System.Drawing.Size(200, 21)
        Me.EspecieComboBox.TabIndex = 0
        '
        'RacaComboBox
        '
        Me.RacaComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RacaComboBox.Location = New System.Drawing.Point(95, 39)
        Me.RacaComboBox.Name = "RacaComboBox"
        Me.RacaComboBox.Size = New System.Drawing.Size(200, 21)
        Me.RacaComboBox.TabIndex = 1
        '
        'ProcedimentoComboBox
        '
        Me.ProcedimentoComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProcedimentoComboBox.Location = New System.Drawing.Point(95, 66)
        Me.ProcedimentoComboBox.Name = "ProcedimentoComboBox"
        Me.ProcedimentoComboBox.Size = New System.Drawing.Size(200, 21)
        Me.ProcedimentoComboBox.TabIndex = 2
        '
        'ValorTextBox
        '
        Me.ValorTextBox.Location = New System.Drawing.Point(95, 93)
        Me.ValorTextBox.Name = "ValorTextBox"
        Me.ValorTextBox.Size = New System.Drawing.Size(80, 20)
        Me.ValorTextBox.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(95, 125)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 31)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(209, 125)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(86, 31)
        Me.btnCancelar.TabIndex = 5
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormPrecosBtCadastro
        '
        Me.ClientSize = New System.Drawing.Size(312, 170)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.EspecieComboBox)
        Me.Controls.Add(Me.RacaComboBox)
        Me.Controls.Add(Me.ProcedimentoComboBox)
        Me.Controls.Add(Me.ValorTextBox)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.Name = "FormPrecosBtCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Preços de banho e tosa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EspecieComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RacaComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ProcedimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

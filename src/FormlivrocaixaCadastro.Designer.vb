<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormlivrocaixaCadastro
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DataDateTimePicker = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ClienteTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CidadeTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ReferenteTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.VeterinarioTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.EntradaTextBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.SaidaTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.HaverTextBox = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FormaDePgtoComboBox = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Data:"
        '
        'DataDateTimePicker
        '
        Me.DataDateTimePicker.Location = New System.Drawing.Point(110, 12)
        Me.DataDateTimePicker.Name = "DataDateTimePicker"
        Me.DataDateTimePicker.Size = New System.Drawing.Size(110, 20)
        Me.DataDateTimePicker.TabIndex = 0
        Me.DataDateTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Cliente:"
        '
        'ClienteTextBox
        '
        Me.ClienteTextBox.Location = New System.Drawing.Point(110, 40)
        Me.ClienteTextBox.Name = "ClienteTextBox"
        Me.ClienteTextBox.Size = New System.Drawing.Size(250, 20)
        Me.ClienteTextBox.TabIndex = 1
        Me.ClienteTextBox.MaxLength = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Cidade:"
        '
        'CidadeTextBox
        '
        Me.CidadeTextBox.Location = New System.Drawing.Point(110, 68)
        Me.CidadeTextBox.Name = "CidadeTextBox"
        Me.CidadeTextBox.Size = New System.Drawing.Size(250, 20)
        Me.CidadeTextBox.TabIndex = 2
        Me.CidadeTextBox.MaxLength = 40
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Referente:"
        '
        'ReferenteTextBox
        '
        Me.ReferenteTextBox.Location = New System.Drawing.Point(110, 96)
        Me.ReferenteTextBox.Name = "ReferenteTextBox"
        Me.ReferenteTextBox.Size = New System.Drawing.Size(250, 20)
        Me.ReferenteTextBox.TabIndex = 3
        Me.ReferenteTextBox.MaxLength = 50
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Funcionário:"
        '
        'VeterinarioTextBox
        '
        Me.VeterinarioTextBox.Location = New System.Drawing.Point(110, 124)
        Me.VeterinarioTextBox.Name = "VeterinarioTextBox"
        Me.VeterinarioTextBox.Size = New System.Drawing.Size(250, 20)
        Me.VeterinarioTextBox.TabIndex = 4
        Me.VeterinarioTextBox.MaxLength = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Entrada R$:"
        '
        'EntradaTextBox
        '
        Me.EntradaTextBox.Location = New System.Drawing.Point(110, 152)
        Me.EntradaTextBox.Name = "EntradaTextBox"
        Me.EntradaTextBox.Size = New System.Drawing.Size(110, 20)
        Me.EntradaTextBox.TabIndex = 5
        Me.EntradaTextBox.MaxLength = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 183)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Saída R$:"
        '
        'SaidaTextBox
        '
        Me.SaidaTextBox.Location = New System.Drawing.Point(110, 180)
        Me.SaidaTextBox.Name = "SaidaTextBox"
        Me.SaidaTextBox.Size = New System.Drawing.Size(110, 20)
        Me.SaidaTextBox.TabIndex = 6
        Me.SaidaTextBox.MaxLength = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 211)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Haver R$:"
        '
        'HaverTextBox
        '
        Me.HaverTextBox.Location = New System.Drawing.Point(110, 208)
        Me.HaverTextBox.Name = "HaverTextBox"
        Me.HaverTextBox.Size = New System.Drawing.Size(110, 20)
        Me.HaverTextBox.TabIndex = 7
        Me.HaverTextBox.MaxLength = 12
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 239)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Forma de pgto.:"
        '
        'FormaDePgtoComboBox
        '
        Me.FormaDePgtoComboBox.Location = New System.Drawing.Point(110, 236)
        Me.FormaDePgtoComboBox.Name = "FormaDePgtoComboBox"
        Me.FormaDePgtoComboBox.Size = New System.Drawing.Size(250, 20)
        Me.FormaDePgtoComboBox.TabIndex = 8
        Me.FormaDePgtoComboBox.MaxLength = 30
        Me.FormaDePgtoComboBox.Items.AddRange(New Object() {"DINHEIRO", "CARTÃO DE CRÉDITO", "CARTÃO DE DÉBITO", "CHEQUE À VISTA", "CHEQUE PRÉ-DATADO", "BOLETO", "NOTA PROMISSÓRIA", "FIADO"})
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(215, 270)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(70, 30)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(290, 270)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(70, 30)
        Me.btnCancelar.TabIndex = 10
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormlivrocaixaCadastro
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(375, 312)
        Me.Controls.Add(Me.DataDateTimePicker)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ClienteTextBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CidadeTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ReferenteTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.VeterinarioTextBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.EntradaTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SaidaTextBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.HaverTextBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.FormaDePgtoComboBox)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormlivrocaixaCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Livro Caixa - Cadastro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataDateTimePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ClienteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CidadeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ReferenteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VeterinarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents EntradaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SaidaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents HaverTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents FormaDePgtoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
End Class

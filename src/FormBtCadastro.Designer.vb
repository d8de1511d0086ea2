<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBtCadastro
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBtCadastro))
        Me.HorarioComboBox = New System.Windows.Forms.ComboBox()
        Me.NomeAnimalTextBox = New System.Windows.Forms.TextBox()
        Me.RacaTextBox = New System.Windows.Forms.TextBox()
        Me.NomeCompletoTextBox = New System.Windows.Forms.TextBox()
        Me.StatusTextBox = New System.Windows.Forms.TextBox()
        Me.ProcedimentoComboBox = New System.Windows.Forms.ComboBox()
        Me.TosadorComboBox = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.ValorTextBox = New System.Windows.Forms.TextBox()
        Me.btntosadores = New System.Windows.Forms.Button()
        Me.TransporteCheckBox = New System.Windows.Forms.CheckBox()
        Me.PagoCheckBox = New System.Windows.Forms.CheckBox()
        Me.PromocaoCheckBox = New System.Windows.Forms.CheckBox()
        Me.btnPrecos = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.DataTable5DataGridView = New System.Windows.Forms.DataGridView()
        Me.btnOk3 = New System.Windows.Forms.Button()
        Me.btnFichaCompleta = New System.Windows.Forms.Button()
        CType(Me.DataTable5DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HorarioComboBox
        '
        Me.HorarioComboBox.FormattingEnabled = True
        Me.HorarioComboBox.Location = New System.Drawing.Point(100, 34)
        Me.HorarioComboBox.MaxLength = 5
        Me.HorarioComboBox.Name = "HorarioComboBox"
        Me.HorarioComboBox.Size = New System.Drawing.Size(104, 21)
        Me.HorarioComboBox.TabIndex = 0
        '
        'NomeAnimalTextBox
        '
        Me.NomeAnimalTextBox.Location = New System.Drawing.Point(100, 61)
        Me.NomeAnimalTextBox.Name = "NomeAnimalTextBox"
        Me.NomeAnimalTextBox.Size = New System.Drawing.Size(325, 20)
        Me.NomeAnimalTextBox.TabIndex = 2
        '
        'RacaTextBox
        '
        Me.RacaTextBox.Location = New System.Drawing.Point(100, 87)
        Me.RacaTextBox.Name = "RacaTextBox"
        Me.RacaTextBox.Size = New System.Drawing.Size(325, 20)
        Me.RacaTextBox.TabIndex = 3
        '
        'NomeCompletoTextBox
        '
        Me.NomeCompletoTextBox.Location = New System.Drawing.Point(100, 113)
        Me.NomeCompletoTextBox.Name = "NomeCompletoTextBox"
        Me.NomeCompletoTextBox.Size = New System.Drawing.Size(325, 20)
        Me.NomeCompletoTextBox.TabIndex = 4
        '
        'StatusTextBox
        '
        Me.StatusTextBox.Location = New System.Drawing.Point(110, 194)
        Me.StatusTextBox.MaxLength = 1
        Me.StatusTextBox.Name = "StatusTextBox"
        Me.StatusTextBox.Size = New System.Drawing.Size(14, 20)
        Me.StatusTextBox.TabIndex = 7
        Me.StatusTextBox.Text = "0"
        '
        'ProcedimentoComboBox
        '
        Me.ProcedimentoComboBox.FormattingEnabled = True
        Me.ProcedimentoComboBox.Location = New System.Drawing.Point(100, 139)
        Me.ProcedimentoComboBox.MaxLength = 25
        Me.ProcedimentoComboBox.Name = "ProcedimentoComboBox"
        Me.ProcedimentoComboBox.Size = New System.Drawing.Size(323, 21)
        Me.ProcedimentoComboBox.TabIndex = 5
        '
        'TosadorComboBox
        '
        Me.TosadorComboBox.FormattingEnabled = True
        Me.TosadorComboBox.Location = New System.Drawing.Point(100, 7)
        Me.TosadorComboBox.Name = "TosadorComboBox"
        Me.TosadorComboBox.Size = New System.Drawing.Size(231, 21)
        Me.TosadorComboBox.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Horário:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Animal:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Procedimento:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Raça:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 169)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 49
        Me.Label6.Text = "Valor R$:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Proprietário:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "Status:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Tosador:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(210, 35)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(214, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'ValorTextBox
        '
        Me.ValorTextBox.Location = New System.Drawing.Point(100, 166)
        Me.ValorTextBox.MaxLength = 25
        Me.ValorTextBox.Name = "ValorTextBox"
        Me.ValorTextBox.Size = New System.Drawing.Size(325, 20)
        Me.ValorTextBox.TabIndex = 6
        '
        'btntosadores
        '
        Me.btntosadores.Location = New System.Drawing.Point(343, 9)
        Me.btntosadores.Name = "btntosadores"
        Me.btntosadores.Size = New System.Drawing.Size(80, 20)
        Me.btntosadores.TabIndex = 63
        Me.btntosadores.Text = "tosadores"
        Me.btntosadores.UseVisualStyleBackColor = True
        '
        'TransporteCheckBox
        '
        Me.TransporteCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TransporteCheckBox.Location = New System.Drawing.Point(3, 222)
        Me.TransporteCheckBox.Name = "TransporteCheckBox"
        Me.TransporteCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.TransporteCheckBox.TabIndex = 8
        Me.TransporteCheckBox.Text = "Transporte"
        Me.TransporteCheckBox.UseVisualStyleBackColor = True
        '
        'PagoCheckBox
        '
        Me.PagoCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PagoCheckBox.Location = New System.Drawing.Point(3, 248)
        Me.PagoCheckBox.Name = "PagoCheckBox"
        Me.PagoCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.PagoCheckBox.TabIndex = 9
        Me.PagoCheckBox.Text = "Pago"
        Me.PagoCheckBox.UseVisualStyleBackColor = True
        '
        'PromocaoCheckBox
        '
        Me.PromocaoCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.PromocaoCheckBox.Location = New System.Drawing.Point(3, 271)
        Me.PromocaoCheckBox.Name = "PromocaoCheckBox"
        Me.PromocaoCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.PromocaoCheckBox.TabIndex = 10
        Me.PromocaoCheckBox.Text = "Promoção"
        Me.PromocaoCheckBox.UseVisualStyleBackColor = True
        '
        'btnPrecos
        '
        Me.btnPrecos.Image = My.Resources.Resources.tabela
        Me.btnPrecos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPrecos.Location = New System.Drawing.Point(343, 190)
        Me.btnPrecos.Name = "btnPrecos"
        Me.btnPrecos.Size = New System.Drawing.Size(82, 65)
        Me.btnPrecos.TabIndex = 11
        Me.btnPrecos.Text = "Preços"
        Me.btnPrecos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnPrecos.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(343, 261)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(85, 39)
        Me.btnCancelar.TabIndex = 13
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'DataTable5DataGridView
        '
        Me.DataTable5DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataTable5DataGridView.Location = New System.Drawing.Point(142, 194)
        Me.DataTable5DataGridView.Name = "DataTable5DataGridView"
        Me.DataTable5DataGridView.Size = New System.Drawing.Size(189, 61)
        Me.DataTable5DataGridView.TabIndex = 69
        Me.DataTable5DataGridView.Visible = False
        '
        'btnOk3
        '
        Me.btnOk3.Image = My.Resources.Resources.OK
        Me.btnOk3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk3.Location = New System.Drawing.Point(246, 261)
        Me.btnOk3.Name = "btnOk3"
        Me.btnOk3.Size = New System.Drawing.Size(85, 39)
        Me.btnOk3.TabIndex = 71
        Me.btnOk3.Text = "Ok"
        Me.btnOk3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk3.UseVisualStyleBackColor = True
        '
        'btnFichaCompleta
        '
        Me.btnFichaCompleta.Image = My.Resources.Resources.man_and_dog_2
        Me.btnFichaCompleta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFichaCompleta.Location = New System.Drawing.Point(142, 262)
        Me.btnFichaCompleta.Name = "btnFichaCompleta"
        Me.btnFichaCompleta.Size = New System.Drawing.Size(85, 39)
        Me.btnFichaCompleta.TabIndex = 133
        Me.btnFichaCompleta.Text = "Ficha"
        Me.btnFichaCompleta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFichaCompleta.UseVisualStyleBackColor = True
        '
        'FormBtCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnFichaCompleta)
        Me.Controls.Add(Me.btnOk3)
        Me.Controls.Add(Me.DataTable5DataGridView)
        Me.Controls.Add(Me.btnPrecos)
        Me.Controls.Add(Me.PromocaoCheckBox)
        Me.Controls.Add(Me.PagoCheckBox)
        Me.Controls.Add(Me.TransporteCheckBox)
        Me.Controls.Add(Me.btntosadores)
        Me.Controls.Add(Me.ValorTextBox)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TosadorComboBox)
        Me.Controls.Add(Me.ProcedimentoComboBox)
        Me.Controls.Add(Me.StatusTextBox)
        Me.Controls.Add(Me.NomeCompletoTextBox)
        Me.Controls.Add(Me.RacaTextBox)
        Me.Controls.Add(Me.NomeAnimalTextBox)
        Me.Controls.Add(Me.HorarioComboBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBtCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Banho e Tosa - Agendar Horários"
        CType(Me.DataTable5DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HorarioComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents NomeAnimalTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RacaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NomeCompletoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ProcedimentoComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TosadorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ValorTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btntosadores As System.Windows.Forms.Button
    Friend WithEvents TransporteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PagoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PromocaoCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrecos As System.Windows.Forms.Button
    Friend WithEvents DataTable5DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents btnOk3 As System.Windows.Forms.Button
    Friend WithEvents btnFichaCompleta As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBtSelecionar
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBtSelecionar))
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.TosadorComboBox = New System.Windows.Forms.ComboBox()
        Me.TosadorCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.DatasCheckBox = New System.Windows.Forms.CheckBox()
        Me.NomeCompletoTextBox = New System.Windows.Forms.TextBox()
        Me.Codigo_ProprietarioTextBox = New System.Windows.Forms.TextBox()
        Me.btnProprietario = New System.Windows.Forms.Button()
        Me.ClienteCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(215, 177)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(81, 35)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Image = My.Resources.Resources.OK
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(110, 177)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(81, 35)
        Me.btnOk.TabIndex = 15
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'TosadorComboBox
        '
        Me.TosadorComboBox.FormattingEnabled = True
        Me.TosadorComboBox.Location = New System.Drawing.Point(24, 39)
        Me.TosadorComboBox.Name = "TosadorComboBox"
        Me.TosadorComboBox.Size = New System.Drawing.Size(272, 21)
        Me.TosadorComboBox.TabIndex = 0
        '
        'TosadorCheckBox
        '
        Me.TosadorCheckBox.AutoSize = True
        Me.TosadorCheckBox.Location = New System.Drawing.Point(3, 42)
        Me.TosadorCheckBox.Name = "TosadorCheckBox"
        Me.TosadorCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.TosadorCheckBox.TabIndex = 18
        Me.TosadorCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox2.Location = New System.Drawing.Point(23, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(273, 105)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datas"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 52)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Período"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(179, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton4.TabIndex = 5
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Semestre"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(128, 22)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(45, 17)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Mes"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(58, 22)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 17)
        Me.RadioButton2.TabIndex = 3
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Semana"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(15, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(41, 17)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Dia"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(9, 19)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(250, 20)
        Me.DateTimePicker1.TabIndex = 1
        '
        'DatasCheckBox
        '
        Me.DatasCheckBox.AutoSize = True
        Me.DatasCheckBox.Checked = True
        Me.DatasCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DatasCheckBox.Location = New System.Drawing.Point(4, 73)
        Me.DatasCheckBox.Name = "DatasCheckBox"
        Me.DatasCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.DatasCheckBox.TabIndex = 20
        Me.DatasCheckBox.UseVisualStyleBackColor = True
        '
        'NomeCompletoTextBox
        '
        Me.NomeCompletoTextBox.Location = New System.Drawing.Point(25, 12)
        Me.NomeCompletoTextBox.Name = "NomeCompletoTextBox"
        Me.NomeCompletoTextBox.Size = New System.Drawing.Size(184, 20)
        Me.NomeCompletoTextBox.TabIndex = 23
        '
        'Codigo_ProprietarioTextBox
        '
        Me.Codigo_ProprietarioTextBox.Location = New System.Drawing.Point(127, 13)
        Me.Codigo_ProprietarioTextBox.Name = "Codigo_ProprietarioTextBox"
        Me.Codigo_ProprietarioTextBox.Size = New System.Drawing.Size(80, 20)
        Me.Codigo_ProprietarioTextBox.TabIndex = 24
        '
        'btnProprietario
        '
        Me.btnProprietario.Location = New System.Drawing.Point(215, 5)
        Me.btnProprietario.Name = "btnProprietario"
        Me.btnProprietario.Size = New System.Drawing.Size(81, 28)
        Me.btnProprietario.TabIndex = 7
        Me.btnProprietario.Text = "Proprietário"
        Me.btnProprietario.UseVisualStyleBackColor = True
        '
        'ClienteCheckBox
        '
        Me.ClienteCheckBox.AutoSize = True
        Me.ClienteCheckBox.Location = New System.Drawing.Point(4, 15)
        Me.ClienteCheckBox.Name = "ClienteCheckBox"
        Me.ClienteCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.ClienteCheckBox.TabIndex = 26
        Me.ClienteCheckBox.UseVisualStyleBackColor = True
        '
        'FormBtSelecionar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 228)
        Me.ControlBox = False
        Me.Controls.Add(Me.ClienteCheckBox)
        Me.Controls.Add(Me.btnProprietario)
        Me.Controls.Add(Me.NomeCompletoTextBox)
        Me.Controls.Add(Me.DatasCheckBox)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TosadorCheckBox)
        Me.Controls.Add(Me.TosadorComboBox)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Codigo_ProprietarioTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormBtSelecionar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Período, tosador e proprietário"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnCancelar As System.Windows.Forms.Button
    Protected WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents TosadorComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TosadorCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DatasCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NomeCompletoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Codigo_ProprietarioTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnProprietario As System.Windows.Forms.Button
    Friend WithEvents ClienteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton

End Class

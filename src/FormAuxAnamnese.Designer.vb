<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAuxAnamnese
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormAuxAnamnese))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FebreTextBox = New System.Windows.Forms.TextBox()
        Me.FebreCheckBox = New System.Windows.Forms.CheckBox()
        Me.OftalmicaTextBox = New System.Windows.Forms.TextBox()
        Me.OftalmicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.OrtopedicaTextBox = New System.Windows.Forms.TextBox()
        Me.OrtopedicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.CardiacaTextBox = New System.Windows.Forms.TextBox()
        Me.CardiacaCheckBox = New System.Windows.Forms.CheckBox()
        Me.DermatologicaTextBox = New System.Windows.Forms.TextBox()
        Me.DermatologicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.ExamCompTextBox = New System.Windows.Forms.TextBox()
        Me.ExamCompCheckBox = New System.Windows.Forms.CheckBox()
        Me.NeurologicaTextBox = New System.Windows.Forms.TextBox()
        Me.UrinariaTextBox = New System.Windows.Forms.TextBox()
        Me.RespiratoriaTextBox = New System.Windows.Forms.TextBox()
        Me.GinecAndroTextBox = New System.Windows.Forms.TextBox()
        Me.DigestivaTextBox = New System.Windows.Forms.TextBox()
        Me.ApetiteTextBox = New System.Windows.Forms.TextBox()
        Me.UrinariaCheckBox = New System.Windows.Forms.CheckBox()
        Me.DigestivaCheckBox = New System.Windows.Forms.CheckBox()
        Me.NeurológicaCheckBox = New System.Windows.Forms.CheckBox()
        Me.GinecAndroCheckBox = New System.Windows.Forms.CheckBox()
        Me.RespiratoriaCheckBox = New System.Windows.Forms.CheckBox()
        Me.ApetiteCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.QueixaTextBox = New System.Windows.Forms.TextBox()
        Me.MedicRecTextBox = New System.Windows.Forms.TextBox()
        Me.TratamentoTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DiagnosticoTextBox = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FebreTextBox)
        Me.GroupBox1.Controls.Add(Me.FebreCheckBox)
        Me.GroupBox1.Controls.Add(Me.OftalmicaTextBox)
        Me.GroupBox1.Controls.Add(Me.OftalmicaCheckBox)
        Me.GroupBox1.Controls.Add(Me.OrtopedicaTextBox)
        Me.GroupBox1.Controls.Add(Me.OrtopedicaCheckBox)
        Me.GroupBox1.Controls.Add(Me.CardiacaTextBox)
        Me.GroupBox1.Controls.Add(Me.CardiacaCheckBox)
        Me.GroupBox1.Controls.Add(Me.DermatologicaTextBox)
        Me.GroupBox1.Controls.Add(Me.DermatologicaCheckBox)
        Me.GroupBox1.Controls.Add(Me.ExamCompTextBox)
        Me.GroupBox1.Controls.Add(Me.ExamCompCheckBox)
        Me.GroupBox1.Controls.Add(Me.NeurologicaTextBox)
        Me.GroupBox1.Controls.Add(Me.UrinariaTextBox)
        Me.GroupBox1.Controls.Add(Me.RespiratoriaTextBox)
        Me.GroupBox1.Controls.Add(Me.GinecAndroTextBox)
        Me.GroupBox1.Controls.Add(Me.DigestivaTextBox)
        Me.GroupBox1.Controls.Add(Me.ApetiteTextBox)
        Me.GroupBox1.Controls.Add(Me.UrinariaCheckBox)
        Me.GroupBox1.Controls.Add(Me.DigestivaCheckBox)
        Me.GroupBox1.Controls.Add(Me.NeurológicaCheckBox)
        Me.GroupBox1.Controls.Add(Me.GinecAndroCheckBox)
        Me.GroupBox1.Controls.Add(Me.RespiratoriaCheckBox)
        Me.GroupBox1.Controls.Add(Me.ApetiteCheckBox)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(762, 319)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Alterações"
        '
        'FebreTextBox
        '
        Me.FebreTextBox.Location = New System.Drawing.Point(157, 42)
        Me.FebreTextBox.Name = "FebreTextBox"
        Me.FebreTextBox.Size = New System.Drawing.Size(599, 20)
        Me.FebreTextBox.TabIndex = 37
        Me.FebreTextBox.Visible = False
        '
        'FebreCheckBox
        '
        Me.FebreCheckBox.Location = New System.Drawing.Point(22, 42)
        Me.FebreCheckBox.Name = "FebreCheckBox"
        Me.FebreCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.FebreCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.FebreCheckBox.TabIndex = 36
        Me.FebreCheckBox.Text = "Febre"
        Me.FebreCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.FebreCheckBox.UseVisualStyleBackColor = True
        '
        'OftalmicaTextBox
        '
        Me.OftalmicaTextBox.Location = New System.Drawing.Point(157, 190)
        Me.OftalmicaTextBox.Name = "OftalmicaTextBox"
        Me.OftalmicaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.OftalmicaTextBox.TabIndex = 35
        Me.OftalmicaTextBox.Visible = False
        '
        'OftalmicaCheckBox
        '
        Me.OftalmicaCheckBox.Location = New System.Drawing.Point(22, 192)
        Me.OftalmicaCheckBox.Name = "OftalmicaCheckBox"
        Me.OftalmicaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OftalmicaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.OftalmicaCheckBox.TabIndex = 34
        Me.OftalmicaCheckBox.Text = "Oftálmica"
        Me.OftalmicaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OftalmicaCheckBox.UseVisualStyleBackColor = True
        '
        'OrtopedicaTextBox
        '
        Me.OrtopedicaTextBox.Location = New System.Drawing.Point(157, 166)
        Me.OrtopedicaTextBox.Name = "OrtopedicaTextBox"
        Me.OrtopedicaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.OrtopedicaTextBox.TabIndex = 33
        Me.OrtopedicaTextBox.Visible = False
        '
        'OrtopedicaCheckBox
        '
        Me.OrtopedicaCheckBox.Location = New System.Drawing.Point(22, 168)
        Me.OrtopedicaCheckBox.Name = "OrtopedicaCheckBox"
        Me.OrtopedicaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OrtopedicaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.OrtopedicaCheckBox.TabIndex = 32
        Me.OrtopedicaCheckBox.Text = "Ortopédica"
        Me.OrtopedicaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OrtopedicaCheckBox.UseVisualStyleBackColor = True
        '
        'CardiacaTextBox
        '
        Me.CardiacaTextBox.Location = New System.Drawing.Point(157, 140)
        Me.CardiacaTextBox.Name = "CardiacaTextBox"
        Me.CardiacaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.CardiacaTextBox.TabIndex = 31
        Me.CardiacaTextBox.Visible = False
        '
        'CardiacaCheckBox
        '
        Me.CardiacaCheckBox.Location = New System.Drawing.Point(22, 142)
        Me.CardiacaCheckBox.Name = "CardiacaCheckBox"
        Me.CardiacaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CardiacaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.CardiacaCheckBox.TabIndex = 30
        Me.CardiacaCheckBox.Text = "Cardíaca"
        Me.CardiacaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CardiacaCheckBox.UseVisualStyleBackColor = True
        '
        'DermatologicaTextBox
        '
        Me.DermatologicaTextBox.Location = New System.Drawing.Point(157, 114)
        Me.DermatologicaTextBox.Name = "DermatologicaTextBox"
        Me.DermatologicaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.DermatologicaTextBox.TabIndex = 29
        Me.DermatologicaTextBox.Visible = False
        '
        'DermatologicaCheckBox
        '
        Me.DermatologicaCheckBox.Location = New System.Drawing.Point(22, 116)
        Me.DermatologicaCheckBox.Name = "DermatologicaCheckBox"
        Me.DermatologicaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DermatologicaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.DermatologicaCheckBox.TabIndex = 28
        Me.DermatologicaCheckBox.Text = "Dermatológica"
        Me.DermatologicaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DermatologicaCheckBox.UseVisualStyleBackColor = True
        '
        'ExamCompTextBox
        '
        Me.ExamCompTextBox.Location = New System.Drawing.Point(157, 288)
        Me.ExamCompTextBox.Name = "ExamCompTextBox"
        Me.ExamCompTextBox.Size = New System.Drawing.Size(599, 20)
        Me.ExamCompTextBox.TabIndex = 27
        Me.ExamCompTextBox.Visible = False
        '
        'ExamCompCheckBox
        '
        Me.ExamCompCheckBox.Location = New System.Drawing.Point(22, 287)
        Me.ExamCompCheckBox.Name = "ExamCompCheckBox"
        Me.ExamCompCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ExamCompCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.ExamCompCheckBox.TabIndex = 26
        Me.ExamCompCheckBox.Text = "Exames Comp"
        Me.ExamCompCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ExamCompCheckBox.UseVisualStyleBackColor = True
        '
        'NeurologicaTextBox
        '
        Me.NeurologicaTextBox.Location = New System.Drawing.Point(157, 262)
        Me.NeurologicaTextBox.Name = "NeurologicaTextBox"
        Me.NeurologicaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.NeurologicaTextBox.TabIndex = 24
        Me.NeurologicaTextBox.Visible = False
        '
        'UrinariaTextBox
        '
        Me.UrinariaTextBox.Location = New System.Drawing.Point(157, 239)
        Me.UrinariaTextBox.Name = "UrinariaTextBox"
        Me.UrinariaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.UrinariaTextBox.TabIndex = 23
        Me.UrinariaTextBox.Visible = False
        '
        'RespiratoriaTextBox
        '
        Me.RespiratoriaTextBox.Location = New System.Drawing.Point(157, 216)
        Me.RespiratoriaTextBox.Name = "RespiratoriaTextBox"
        Me.RespiratoriaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.RespiratoriaTextBox.TabIndex = 22
        Me.RespiratoriaTextBox.Visible = False
        '
        'GinecAndroTextBox
        '
        Me.GinecAndroTextBox.Location = New System.Drawing.Point(157, 88)
        Me.GinecAndroTextBox.Name = "GinecAndroTextBox"
        Me.GinecAndroTextBox.Size = New System.Drawing.Size(599, 20)
        Me.GinecAndroTextBox.TabIndex = 20
        Me.GinecAndroTextBox.Visible = False
        '
        'DigestivaTextBox
        '
        Me.DigestivaTextBox.Location = New System.Drawing.Point(157, 65)
        Me.DigestivaTextBox.Name = "DigestivaTextBox"
        Me.DigestivaTextBox.Size = New System.Drawing.Size(599, 20)
        Me.DigestivaTextBox.TabIndex = 19
        Me.DigestivaTextBox.Visible = False
        '
        'ApetiteTextBox
        '
        Me.ApetiteTextBox.Location = New System.Drawing.Point(157, 16)
        Me.ApetiteTextBox.Name = "ApetiteTextBox"
        Me.ApetiteTextBox.Size = New System.Drawing.Size(599, 20)
        Me.ApetiteTextBox.TabIndex = 18
        Me.ApetiteTextBox.Visible = False
        '
        'UrinariaCheckBox
        '
        Me.UrinariaCheckBox.Location = New System.Drawing.Point(22, 241)
        Me.UrinariaCheckBox.Name = "UrinariaCheckBox"
        Me.UrinariaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.UrinariaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.UrinariaCheckBox.TabIndex = 17
        Me.UrinariaCheckBox.Text = "Urinária"
        Me.UrinariaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.UrinariaCheckBox.UseVisualStyleBackColor = True
        '
        'DigestivaCheckBox
        '
        Me.DigestivaCheckBox.Location = New System.Drawing.Point(22, 68)
        Me.DigestivaCheckBox.Name = "DigestivaCheckBox"
        Me.DigestivaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DigestivaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.DigestivaCheckBox.TabIndex = 16
        Me.DigestivaCheckBox.Text = "Digestiva"
        Me.DigestivaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.DigestivaCheckBox.UseVisualStyleBackColor = True
        '
        'NeurológicaCheckBox
        '
        Me.NeurológicaCheckBox.Location = New System.Drawing.Point(22, 264)
        Me.NeurológicaCheckBox.Name = "NeurológicaCheckBox"
        Me.NeurológicaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NeurológicaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.NeurológicaCheckBox.TabIndex = 14
        Me.NeurológicaCheckBox.Text = "Neurológica"
        Me.NeurológicaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.NeurológicaCheckBox.UseVisualStyleBackColor = True
        '
        'GinecAndroCheckBox
        '
        Me.GinecAndroCheckBox.Location = New System.Drawing.Point(22, 91)
        Me.GinecAndroCheckBox.Name = "GinecAndroCheckBox"
        Me.GinecAndroCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GinecAndroCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.GinecAndroCheckBox.TabIndex = 13
        Me.GinecAndroCheckBox.Text = "Ginec/Andrológica"
        Me.GinecAndroCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.GinecAndroCheckBox.UseVisualStyleBackColor = True
        '
        'RespiratoriaCheckBox
        '
        Me.RespiratoriaCheckBox.Location = New System.Drawing.Point(22, 218)
        Me.RespiratoriaCheckBox.Name = "RespiratoriaCheckBox"
        Me.RespiratoriaCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RespiratoriaCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.RespiratoriaCheckBox.TabIndex = 11
        Me.RespiratoriaCheckBox.Text = "Respiratória"
        Me.RespiratoriaCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RespiratoriaCheckBox.UseVisualStyleBackColor = True
        '
        'ApetiteCheckBox
        '
        Me.ApetiteCheckBox.Location = New System.Drawing.Point(22, 19)
        Me.ApetiteCheckBox.Name = "ApetiteCheckBox"
        Me.ApetiteCheckBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ApetiteCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.ApetiteCheckBox.TabIndex = 10
        Me.ApetiteCheckBox.Text = "Apetite"
        Me.ApetiteCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApetiteCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Queixa Principal:"
        '
        'QueixaTextBox
        '
        Me.QueixaTextBox.Location = New System.Drawing.Point(169, 15)
        Me.QueixaTextBox.Name = "QueixaTextBox"
        Me.QueixaTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.QueixaTextBox.Size = New System.Drawing.Size(605, 20)
        Me.QueixaTextBox.TabIndex = 12
        '
        'MedicRecTextBox
        '
        Me.MedicRecTextBox.Location = New System.Drawing.Point(174, 491)
        Me.MedicRecTextBox.Name = "MedicRecTextBox"
        Me.MedicRecTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MedicRecTextBox.Size = New System.Drawing.Size(600, 20)
        Me.MedicRecTextBox.TabIndex = 13
        '
        'TratamentoTextBox
        '
        Me.TratamentoTextBox.Location = New System.Drawing.Point(174, 395)
        Me.TratamentoTextBox.Multiline = True
        Me.TratamentoTextBox.Name = "TratamentoTextBox"
        Me.TratamentoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TratamentoTextBox.Size = New System.Drawing.Size(600, 90)
        Me.TratamentoTextBox.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 398)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Tratamento:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 494)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "medicamentos receit.:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 372)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Diagnóstico Provável:"
        '
        'DiagnosticoTextBox
        '
        Me.DiagnosticoTextBox.Location = New System.Drawing.Point(174, 369)
        Me.DiagnosticoTextBox.Name = "DiagnosticoTextBox"
        Me.DiagnosticoTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DiagnosticoTextBox.Size = New System.Drawing.Size(600, 20)
        Me.DiagnosticoTextBox.TabIndex = 17
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(536, 517)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(82, 38)
        Me.btnCancelar.TabIndex = 20
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Image = My.Resources.Resources.OK
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(701, 517)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(67, 38)
        Me.btnOk.TabIndex = 19
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'FormAuxAnamnese
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 561)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DiagnosticoTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TratamentoTextBox)
        Me.Controls.Add(Me.MedicRecTextBox)
        Me.Controls.Add(Me.QueixaTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormAuxAnamnese"
        Me.Text = "Auxiliar de anamnese"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents NeurologicaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UrinariaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RespiratoriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GinecAndroTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DigestivaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ApetiteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UrinariaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DigestivaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents NeurológicaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GinecAndroCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RespiratoriaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ApetiteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExamCompTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExamCompCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents QueixaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MedicRecTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TratamentoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DiagnosticoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents OftalmicaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OftalmicaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OrtopedicaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OrtopedicaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CardiacaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CardiacaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DermatologicaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DermatologicaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FebreTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FebreCheckBox As System.Windows.Forms.CheckBox
End Class

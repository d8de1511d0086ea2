<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSobre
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSobre))
        Me.GroupBoxDireitos = New System.Windows.Forms.GroupBox()
        Me.LabelDireitos = New System.Windows.Forms.Label()
        Me.btnRegistrar = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.BtnSair = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelVersao = New System.Windows.Forms.Label()
        Me.GroupBoxContato = New System.Windows.Forms.GroupBox()
        Me.LabelSiteRalsanex = New System.Windows.Forms.Label()
        Me.labelEmail = New System.Windows.Forms.Label()
        Me.GroupBoxLicenca = New System.Windows.Forms.GroupBox()
        Me.LabelLicenca = New System.Windows.Forms.Label()
        Me.btnAtualizar = New System.Windows.Forms.Button()
        Me.GroupBoxDireitos.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxContato.SuspendLayout()
        Me.GroupBoxLicenca.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDireitos
        '
        Me.GroupBoxDireitos.Controls.Add(Me.LabelDireitos)
        Me.GroupBoxDireitos.Location = New System.Drawing.Point(122, 106)
        Me.GroupBoxDireitos.Name = "GroupBoxDireitos"
        Me.GroupBoxDireitos.Size = New System.Drawing.Size(269, 75)
        Me.GroupBoxDireitos.TabIndex = 1
        Me.GroupBoxDireitos.TabStop = False
        Me.GroupBoxDireitos.Text = "Direitos"
        '
        'LabelDireitos
        '
        Me.LabelDireitos.AutoSize = True
        Me.LabelDireitos.Location = New System.Drawing.Point(7, 16)
        Me.LabelDireitos.Name = "LabelDireitos"
        Me.LabelDireitos.Size = New System.Drawing.Size(39, 13)
        Me.LabelDireitos.TabIndex = 0
        Me.LabelDireitos.Text = "Label1"
        '
        'btnRegistrar
        '
        Me.btnRegistrar.Location = New System.Drawing.Point(24, 334)
        Me.btnRegistrar.Name = "btnRegistrar"
        Me.btnRegistrar.Size = New System.Drawing.Size(76, 27)
        Me.btnRegistrar.TabIndex = 2
        Me.btnRegistrar.Text = "Registrar"
        Me.btnRegistrar.UseVisualStyleBackColor = True
        Me.btnRegistrar.Visible = False
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(119, 334)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(76, 27)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        Me.btnOk.Visible = False
        '
        'BtnSair
        '
        Me.BtnSair.Location = New System.Drawing.Point(315, 334)
        Me.BtnSair.Name = "BtnSair"
        Me.BtnSair.Size = New System.Drawing.Size(76, 27)
        Me.BtnSair.TabIndex = 4
        Me.BtnSair.Text = "Sair"
        Me.BtnSair.UseVisualStyleBackColor = True
        Me.BtnSair.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(9, 47)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(102, 134)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(120, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 55)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Ralsanex"
        '
        'LabelVersao
        '
        Me.LabelVersao.AutoSize = True
        Me.LabelVersao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersao.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.LabelVersao.Location = New System.Drawing.Point(128, 62)
        Me.LabelVersao.Name = "LabelVersao"
        Me.LabelVersao.Size = New System.Drawing.Size(97, 16)
        Me.LabelVersao.TabIndex = 7
        Me.LabelVersao.Text = "LabelVersao"
        '
        'GroupBoxContato
        '
        Me.GroupBoxContato.Controls.Add(Me.LabelSiteRalsanex)
        Me.GroupBoxContato.Controls.Add(Me.labelEmail)
        Me.GroupBoxContato.Location = New System.Drawing.Point(13, 269)
        Me.GroupBoxContato.Name = "GroupBoxContato"
        Me.GroupBoxContato.Size = New System.Drawing.Size(378, 59)
        Me.GroupBoxContato.TabIndex = 8
        Me.GroupBoxContato.TabStop = False
        Me.GroupBoxContato.Text = "Contato:"
        '
        'LabelSiteRalsanex
        '
        Me.LabelSiteRalsanex.AutoSize = True
        Me.LabelSiteRalsanex.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LabelSiteRalsanex.Location = New System.Drawing.Point(17, 39)
        Me.LabelSiteRalsanex.Name = "LabelSiteRalsanex"
        Me.LabelSiteRalsanex.Size = New System.Drawing.Size(137, 13)
        Me.LabelSiteRalsanex.TabIndex = 4
        Me.LabelSiteRalsanex.Text = "http://www.vetsistema.example/"
        '
        'labelEmail
        '
        Me.labelEmail.AutoSize = True
        Me.labelEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.labelEmail.Location = New System.Drawing.Point(17, 16)
        Me.labelEmail.Name = "labelEmail"
        Me.labelEmail.Size = New System.Drawing.Size(148, 13)
        Me.labelEmail.TabIndex = 3
        Me.labelEmail.Text = "Email: contato@vetsistema.example"
        '
        'GroupBoxLicenca
        '
        Me.GroupBoxLicenca.Controls.Add(Me.LabelLicenca)
        Me.GroupBoxLicenca.Location = New System.Drawing.Point(13, 203)
        Me.GroupBoxLicenca.Name = "GroupBoxLicenca"
        Me.GroupBoxLicenca.Size = New System.Drawing.Size(378, 60)
        Me.GroupBoxLicenca.TabIndex = 9
        Me.GroupBoxLicenca.TabStop = False
        Me.GroupBoxLicenca.Text = "Licença"
        '
        'LabelLicenca
        '
        Me.LabelLicenca.AutoSize = True
        Me.LabelLicenca.Location = New System.Drawing.Point(6, 16)
        Me.LabelLicenca.Name = "LabelLicenca"
        Me.LabelLicenca.Size = New System.Drawing.Size(39, 13)
        Me.LabelLicenca.TabIndex = 0
        Me.LabelLicenca.Text = "Label3"
        '
        'btnAtualizar
        '
        Me.btnAtualizar.Location = New System.Drawing.Point(217, 334)
        Me.btnAtualizar.Name = "btnAtualizar"
        Me.btnAtualizar.Size = New System.Drawing.Size(76, 27)
        Me.btnAtualizar.TabIndex = 10
        Me.btnAtualizar.Text = "Atualizar"
        Me.btnAtualizar.UseVisualStyleBackColor = True
        '
        'FormSobre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 373)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnAtualizar)
        Me.Controls.Add(Me.GroupBoxLicenca)
        Me.Controls.Add(Me.GroupBoxContato)
        Me.Controls.Add(Me.LabelVersao)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BtnSair)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnRegistrar)
        Me.Controls.Add(Me.GroupBoxDireitos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormSobre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sobre"
        Me.GroupBoxDireitos.ResumeLayout(False)
        Me.GroupBoxDireitos.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxContato.ResumeLayout(False)
        Me.GroupBoxContato.PerformLayout()
        Me.GroupBoxLicenca.ResumeLayout(False)
        Me.GroupBoxLicenca.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxDireitos As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDireitos As System.Windows.Forms.Label
    Friend WithEvents btnRegistrar As Button
    Friend WithEvents btnOk As Button
    Friend WithEvents BtnSair As Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelVersao As Label
    Friend WithEvents GroupBoxContato As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSiteRalsanex As System.Windows.Forms.Label
    Friend WithEvents labelEmail As System.Windows.Forms.Label
    Friend WithEvents GroupBoxLicenca As System.Windows.Forms.GroupBox
    Friend WithEvents LabelLicenca As System.Windows.Forms.Label
    Friend WithEvents btnAtualizar As System.Windows.Forms.Button
End Class

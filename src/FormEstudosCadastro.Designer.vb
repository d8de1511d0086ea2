<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEstudosCadastro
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormEstudosCadastro))
        Dim EspecialidadeLabel As System.Windows.Forms.Label
        Dim TituloLabel As System.Windows.Forms.Label
        Dim EstudoLabel As System.Windows.Forms.Label
        Me.TituloTextBox = New System.Windows.Forms.TextBox()
        Me.EspecialidadeComboBox = New System.Windows.Forms.ComboBox()
        Me.EstudoRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        EspecialidadeLabel = New System.Windows.Forms.Label()
        TituloLabel = New System.Windows.Forms.Label()
        EstudoLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'EspecialidadeLabel
        '
        EspecialidadeLabel.AutoSize = True
        EspecialidadeLabel.Location = New System.Drawing.Point(11, 11)
        EspecialidadeLabel.Name = "EspecialidadeLabel"
        EspecialidadeLabel.Size = New System.Drawing.Size(43, 13)
        EspecialidadeLabel.TabIndex = 3
        EspecialidadeLabel.Text = "Tópico:"
        '
        'TituloLabel
        '
        TituloLabel.AutoSize = True
        TituloLabel.Location = New System.Drawing.Point(11, 33)
        TituloLabel.Name = "TituloLabel"
        TituloLabel.Size = New System.Drawing.Size(36, 13)
        TituloLabel.TabIndex = 5
        TituloLabel.Text = "Titulo:"
        '
        'EstudoLabel
        '
        EstudoLabel.AutoSize = True
        EstudoLabel.Location = New System.Drawing.Point(11, 59)
        EstudoLabel.Name = "EstudoLabel"
        EstudoLabel.Size = New System.Drawing.Size(43, 13)
        EstudoLabel.TabIndex = 7
        EstudoLabel.Text = "Estudo:"
        '
        'TituloTextBox
        '
        Me.TituloTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TituloTextBox.Location = New System.Drawing.Point(60, 35)
        Me.TituloTextBox.MaxLength = 20
        Me.TituloTextBox.Name = "TituloTextBox"
        Me.TituloTextBox.Size = New System.Drawing.Size(654, 20)
        Me.TituloTextBox.TabIndex = 6
        Me.TituloTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'EspecialidadeComboBox
        '
        Me.EspecialidadeComboBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EspecialidadeComboBox.FormattingEnabled = True
        Me.EspecialidadeComboBox.Location = New System.Drawing.Point(60, 8)
        Me.EspecialidadeComboBox.MaxLength = 15
        Me.EspecialidadeComboBox.Name = "EspecialidadeComboBox"
        Me.EspecialidadeComboBox.Size = New System.Drawing.Size(654, 21)
        Me.EspecialidadeComboBox.TabIndex = 9
        '
        'EstudoRichTextBox
        '
        Me.EstudoRichTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EstudoRichTextBox.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.EstudoRichTextBox.Location = New System.Drawing.Point(60, 61)
        Me.EstudoRichTextBox.Name = "EstudoRichTextBox"
        Me.EstudoRichTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.EstudoRichTextBox.Size = New System.Drawing.Size(654, 439)
        Me.EstudoRichTextBox.TabIndex = 10
        Me.EstudoRichTextBox.Text = ""
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(628, 513)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(86, 31)
        Me.btnCancelar.TabIndex = 13
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = My.Resources.Resources.OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(489, 513)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(65, 31)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FormEstudosCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 556)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.EstudoRichTextBox)
        Me.Controls.Add(Me.EspecialidadeComboBox)
        Me.Controls.Add(EspecialidadeLabel)
        Me.Controls.Add(TituloLabel)
        Me.Controls.Add(Me.TituloTextBox)
        Me.Controls.Add(EstudoLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormEstudosCadastro"
        Me.Text = "Estudos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TituloTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EspecialidadeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EstudoRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class

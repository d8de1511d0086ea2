<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormAnimaisLocalizar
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.ComboBoxCamposPesq = New System.Windows.Forms.ComboBox()
        Me.btnLocalizar = New System.Windows.Forms.Button()
        Me.txtInformacao = New System.Windows.Forms.TextBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(118, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "="
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(12, 41)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(433, 190)
        Me.DataGridView1.TabIndex = 22
        '
        'ComboBoxCamposPesq
        '
        Me.ComboBoxCamposPesq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCamposPesq.Items.AddRange(New Object() {"Animal", "Proprietário"})
        Me.ComboBoxCamposPesq.Location = New System.Drawing.Point(12, 14)
        Me.ComboBoxCamposPesq.Name = "ComboBoxCamposPesq"
        Me.ComboBoxCamposPesq.Size = New System.Drawing.Size(103, 21)
        Me.ComboBoxCamposPesq.TabIndex = 21
        Me.ComboBoxCamposPesq.SelectedIndex = 0
        '
        'btnLocalizar
        '
        Me.btnLocalizar.Location = New System.Drawing.Point(365, 12)
        Me.btnLocalizar.Name = "btnLocalizar"
        Me.btnLocalizar.Size = New System.Drawing.Size(67, 23)
        Me.btnLocalizar.TabIndex = 18
        Me.btnLocalizar.Text = "Localizar"
        '
        'txtInformacao
        '
        Me.txtInformacao.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtInformacao.Location = New System.Drawing.Point(137, 15)
        Me.txtInformacao.Name = "txtInformacao"
        Me.txtInformacao.Size = New System.Drawing.Size(222, 20)
        Me.txtInformacao.TabIndex = 17
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(347, 237)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(85, 35)
        Me.btnCancelar.TabIndex = 20
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnOk
        '
        Me.btnOk.Image = My.Resources.Resources.OK
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(254, 237)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(85, 35)
        Me.btnOk.TabIndex = 19
        Me.btnOk.Text = "Ok"
        Me.btnOk.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FormAnimaisLocalizar
        '
        Me.ClientSize = New System.Drawing.Size(461, 282)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.ComboBoxCamposPesq)
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnLocalizar)
        Me.Controls.Add(Me.txtInformacao)
        Me.Name = "FormAnimaisLocalizar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Animais - Localizar"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBoxCamposPesq As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnLocalizar As System.Windows.Forms.Button
    Friend WithEvents txtInformacao As System.Windows.Forms.TextBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormmedicamentosCadastro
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
        Dim ESPFARMLabel As System.Windows.Forms.Label
        Dim NOMELabel As System.Windows.Forms.Label
        Dim PRINCATIVOLabel As System.Windows.Forms.Label
        Dim DOSEVALORLabel As System.Windows.Forms.Label
        Dim APRESENTACLabel As System.Windows.Forms.Label
        Dim UNIDADE_CONTEMLabel As System.Windows.Forms.Label
        Dim ADMINISTRAR_CADALabel As System.Windows.Forms.Label
        Dim PERIODOLabel As System.Windows.Forms.Label
        Dim DOSEPRINCLabel As System.Windows.Forms.Label
        Dim DOSEAPRESLabel As System.Windows.Forms.Label
        Dim USOLabel As System.Windows.Forms.Label
        Dim INDICACAOLabel As System.Windows.Forms.Label
        Dim OBSERVACAOLabel As System.Windows.Forms.Label
        Dim LABORATORILabel As System.Windows.Forms.Label
        Dim LINHALabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormmedicamentosCadastro))
        Me.NOMETextBox = New System.Windows.Forms.TextBox()
        Me.PRINCATIVOTextBox = New System.Windows.Forms.TextBox()
        Me.DOSEVALORTextBox = New System.Windows.Forms.TextBox()
        Me.UNIDADE_CONTEMTextBox = New System.Windows.Forms.TextBox()
        Me.UNIDADE_EMTextBox = New System.Windows.Forms.TextBox()
        Me.ADMINISTRAR_CADATextBox = New System.Windows.Forms.TextBox()
        Me.PERIODOTextBox = New System.Windows.Forms.TextBox()
        Me.DOSEPRINCTextBox = New System.Windows.Forms.TextBox()
        Me.DOSEAPRESTextBox = New System.Windows.Forms.TextBox()
        Me.INDICACAOTextBox = New System.Windows.Forms.TextBox()
        Me.OBSERVACAOTextBox = New System.Windows.Forms.TextBox()
        Me.LABORATORITextBox = New System.Windows.Forms.TextBox()
        Me.LINHATextBox = New System.Windows.Forms.TextBox()
        Me.ESPFARMComboBox = New System.Windows.Forms.ComboBox()
        Me.USOComboBox = New System.Windows.Forms.ComboBox()
        Me.DOSEEMComboBox = New System.Windows.Forms.ComboBox()
        Me.APRESENTACComboBox = New System.Windows.Forms.ComboBox()
        Me.MEDIDA_TEMPOComboBox = New System.Windows.Forms.ComboBox()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        ESPFARMLabel = New System.Windows.Forms.Label()
        NOMELabel = New System.Windows.Forms.Label()
        PRINCATIVOLabel = New System.Windows.Forms.Label()
        DOSEVALORLabel = New System.Windows.Forms.Label()
        APRESENTACLabel = New System.Windows.Forms.Label()
        UNIDADE_CONTEMLabel = New System.Windows.Forms.Label()
        ADMINISTRAR_CADALabel = New System.Windows.Forms.Label()
        PERIODOLabel = New System.Windows.Forms.Label()
        DOSEPRINCLabel = New System.Windows.Forms.Label()
        DOSEAPRESLabel = New System.Windows.Forms.Label()
        USOLabel = New System.Windows.Forms.Label()
        INDICACAOLabel = New System.Windows.Forms.Label()
        OBSERVACAOLabel = New System.Windows.Forms.Label()
        LABORATORILabel = New System.Windows.Forms.Label()
        LINHALabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ESPFARMLabel
        '
        ESPFARMLabel.AutoSize = True
        ESPFARMLabel.Location = New System.Drawing.Point(345, 11)
        ESPFARMLabel.Name = "ESPFARMLabel"
        ESPFARMLabel.Size = New System.Drawing.Size(69, 13)
        ESPFARMLabel.TabIndex = 3
        ESPFARMLabel.Text = "Esp. farmac.:"
        '
        'NOMELabel
        '
        NOMELabel.AutoSize = True
        NOMELabel.Location = New System.Drawing.Point(8, 8)
        NOMELabel.Name = "NOMELabel"
        NOMELabel.Size = New System.Drawing.Size(38, 13)
        NOMELabel.TabIndex = 5
        NOMELabel.Text = "Nome:"
        '
        'PRINCATIVOLabel
        '
        PRINCATIVOLabel.AutoSize = True
        PRINCATIVOLabel.Location = New System.Drawing.Point(8, 34)
        PRINCATIVOLabel.Name = "PRINCATIVOLabel"
        PRINCATIVOLabel.Size = New System.Drawing.Size(63, 13)
        PRINCATIVOLabel.TabIndex = 7
        PRINCATIVOLabel.Text = "Princ. ativo:"
        '
        'DOSEVALORLabel
        '
        DOSEVALORLabel.AutoSize = True
        DOSEVALORLabel.Location = New System.Drawing.Point(8, 86)
        DOSEVALORLabel.Name = "DOSEVALORLabel"
        DOSEVALORLabel.Size = New System.Drawing.Size(63, 13)
        DOSEVALORLabel.TabIndex = 9
        DOSEVALORLabel.Text = "Dose usual:"
        '
        'APRESENTACLabel
        '
        APRESENTACLabel.AutoSize = True
        APRESENTACLabel.Location = New System.Drawing.Point(310, 89)
        APRESENTACLabel.Name = "APRESENTACLabel"
        APRESENTACLabel.Size = New System.Drawing.Size(50, 13)
        APRESENTACLabel.TabIndex = 13
        APRESENTACLabel.Text = "Unidade:"
        '
        'UNIDADE_CONTEMLabel
        '
        UNIDADE_CONTEMLabel.AutoSize = True
        UNIDADE_CONTEMLabel.Location = New System.Drawing.Point(8, 112)
        UNIDADE_CONTEMLabel.Name = "UNIDADE_CONTEMLabel"
        UNIDADE_CONTEMLabel.Size = New System.Drawing.Size(98, 13)
        UNIDADE_CONTEMLabel.TabIndex = 15
        UNIDADE_CONTEMLabel.Text = "Unidade contendo:"
        '
        'ADMINISTRAR_CADALabel
        '
        ADMINISTRAR_CADALabel.AutoSize = True
        ADMINISTRAR_CADALabel.Location = New System.Drawing.Point(310, 112)
        ADMINISTRAR_CADALabel.Name = "ADMINISTRAR_CADALabel"
        ADMINISTRAR_CADALabel.Size = New System.Drawing.Size(88, 13)
        ADMINISTRAR_CADALabel.TabIndex = 19
        ADMINISTRAR_CADALabel.Text = "Administrar cada:"
        '
        'PERIODOLabel
        '
        PERIODOLabel.AutoSize = True
        PERIODOLabel.Location = New System.Drawing.Point(8, 138)
        PERIODOLabel.Name = "PERIODOLabel"
        PERIODOLabel.Size = New System.Drawing.Size(48, 13)
        PERIODOLabel.TabIndex = 23
        PERIODOLabel.Text = "Durante:"
        '
        'DOSEPRINCLabel
        '
        DOSEPRINCLabel.AutoSize = True
        DOSEPRINCLabel.Location = New System.Drawing.Point(8, 190)
        DOSEPRINCLabel.Name = "DOSEPRINCLabel"
        DOSEPRINCLabel.Size = New System.Drawing.Size(85, 13)
        DOSEPRINCLabel.TabIndex = 25
        DOSEPRINCLabel.Text = "Dose (variação):"
        '
        'DOSEAPRESLabel
        '
        DOSEAPRESLabel.AutoSize = True
        DOSEAPRESLabel.Location = New System.Drawing.Point(8, 164)
        DOSEAPRESLabel.Name = "DOSEAPRESLabel"
        DOSEAPRESLabel.Size = New System.Drawing.Size(118, 13)
        DOSEAPRESLabel.TabIndex = 27
        DOSEAPRESLabel.Text = "Dose da apresentação:"
        '
        'USOLabel
        '
        USOLabel.AutoSize = True
        USOLabel.Location = New System.Drawing.Point(8, 60)
        USOLabel.Name = "USOLabel"
        USOLabel.Size = New System.Drawing.Size(29, 13)
        USOLabel.TabIndex = 29
        USOLabel.Text = "Uso:"
        '
        'INDICACAOLabel
        '
        INDICACAOLabel.AutoSize = True
        INDICACAOLabel.Location = New System.Drawing.Point(8, 242)
        INDICACAOLabel.Name = "INDICACAOLabel"
        INDICACAOLabel.Size = New System.Drawing.Size(57, 13)
        INDICACAOLabel.TabIndex = 31
        INDICACAOLabel.Text = "Indicação:"
        '
        'OBSERVACAOLabel
        '
        OBSERVACAOLabel.AutoSize = True
        OBSERVACAOLabel.Location = New System.Drawing.Point(8, 216)
        OBSERVACAOLabel.Name = "OBSERVACAOLabel"
        OBSERVACAOLabel.Size = New System.Drawing.Size(73, 13)
        OBSERVACAOLabel.TabIndex = 33
        OBSERVACAOLabel.Text = "Observações:"
        '
        'LABORATORILabel
        '
        LABORATORILabel.AutoSize = True
        LABORATORILabel.Location = New System.Drawing.Point(8, 268)
        LABORATORILabel.Name = "LABORATORILabel"
        LABORATORILabel.Size = New System.Drawing.Size(63, 13)
        LABORATORILabel.TabIndex = 35
        LABORATORILabel.Text = "Laboratório:"
        '
        'LINHALabel
        '
        LINHALabel.AutoSize = True
        LINHALabel.Location = New System.Drawing.Point(421, 268)
        LINHALabel.Name = "LINHALabel"
        LINHALabel.Size = New System.Drawing.Size(36, 13)
        LINHALabel.TabIndex = 37
        LINHALabel.Text = "Linha:"
        '
        'NOMETextBox
        '
        Me.NOMETextBox.Location = New System.Drawing.Point(131, 8)
        Me.NOMETextBox.MaxLength = 100
        Me.NOMETextBox.Name = "NOMETextBox"
        Me.NOMETextBox.Size = New System.Drawing.Size(205, 20)
        Me.NOMETextBox.TabIndex = 6
        '
        'PRINCATIVOTextBox
        '
        Me.PRINCATIVOTextBox.Location = New System.Drawing.Point(131, 31)
        Me.PRINCATIVOTextBox.MaxLength = 100
        Me.PRINCATIVOTextBox.Name = "PRINCATIVOTextBox"
        Me.PRINCATIVOTextBox.Size = New System.Drawing.Size(438, 20)
        Me.PRINCATIVOTextBox.TabIndex = 8
        '
        'DOSEVALORTextBox
        '
        Me.DOSEVALORTextBox.Location = New System.Drawing.Point(131, 83)
        Me.DOSEVALORTextBox.Name = "DOSEVALORTextBox"
        Me.DOSEVALORTextBox.Size = New System.Drawing.Size(101, 20)
        Me.DOSEVALORTextBox.TabIndex = 10
        '
        'UNIDADE_CONTEMTextBox
        '
        Me.UNIDADE_CONTEMTextBox.Location = New System.Drawing.Point(131, 109)
        Me.UNIDADE_CONTEMTextBox.Name = "UNIDADE_CONTEMTextBox"
        Me.UNIDADE_CONTEMTextBox.Size = New System.Drawing.Size(59, 20)
        Me.UNIDADE_CONTEMTextBox.TabIndex = 16
        '
        'UNIDADE_EMTextBox
        '
        Me.UNIDADE_EMTextBox.Location = New System.Drawing.Point(196, 110)
        Me.UNIDADE_EMTextBox.MaxLength = 15
        Me.UNIDADE_EMTextBox.Name = "UNIDADE_EMTextBox"
        Me.UNIDADE_EMTextBox.Size = New System.Drawing.Size(103, 20)
        Me.UNIDADE_EMTextBox.TabIndex = 18
        '
        'ADMINISTRAR_CADATextBox
        '
        Me.ADMINISTRAR_CADATextBox.Location = New System.Drawing.Point(404, 109)
        Me.ADMINISTRAR_CADATextBox.MaxLength = 5
        Me.ADMINISTRAR_CADATextBox.Name = "ADMINISTRAR_CADATextBox"
        Me.ADMINISTRAR_CADATextBox.Size = New System.Drawing.Size(53, 20)
        Me.ADMINISTRAR_CADATextBox.TabIndex = 20
        '
        'PERIODOTextBox
        '
        Me.PERIODOTextBox.Location = New System.Drawing.Point(131, 135)
        Me.PERIODOTextBox.MaxLength = 100
        Me.PERIODOTextBox.Name = "PERIODOTextBox"
        Me.PERIODOTextBox.Size = New System.Drawing.Size(438, 20)
        Me.PERIODOTextBox.TabIndex = 24
        '
        'DOSEPRINCTextBox
        '
        Me.DOSEPRINCTextBox.Location = New System.Drawing.Point(131, 187)
        Me.DOSEPRINCTextBox.MaxLength = 50
        Me.DOSEPRINCTextBox.Name = "DOSEPRINCTextBox"
        Me.DOSEPRINCTextBox.Size = New System.Drawing.Size(438, 20)
        Me.DOSEPRINCTextBox.TabIndex = 26
        '
        'DOSEAPRESTextBox
        '
        Me.DOSEAPRESTextBox.Location = New System.Drawing.Point(131, 161)
        Me.DOSEAPRESTextBox.MaxLength = 200
        Me.DOSEAPRESTextBox.Name = "DOSEAPRESTextBox"
        Me.DOSEAPRESTextBox.Size = New System.Drawing.Size(438, 20)
        Me.DOSEAPRESTextBox.TabIndex = 28
        '
        'INDICACAOTextBox
        '
        Me.INDICACAOTextBox.Location = New System.Drawing.Point(131, 239)
        Me.INDICACAOTextBox.MaxLength = 150
        Me.INDICACAOTextBox.Name = "INDICACAOTextBox"
        Me.INDICACAOTextBox.Size = New System.Drawing.Size(438, 20)
        Me.INDICACAOTextBox.TabIndex = 32
        '
        'OBSERVACAOTextBox
        '
        Me.OBSERVACAOTextBox.Location = New System.Drawing.Point(131, 213)
        Me.OBSERVACAOTextBox.MaxLength = 150
        Me.OBSERVACAOTextBox.Name = "OBSERVACAOTextBox"
        Me.OBSERVACAOTextBox.Size = New System.Drawing.Size(438, 20)
        Me.OBSERVACAOTextBox.TabIndex = 34
        '
        'LABORATORITextBox
        '
        Me.LABORATORITextBox.Location = New System.Drawing.Point(131, 265)
        Me.LABORATORITextBox.MaxLength = 35
        Me.LABORATORITextBox.Name = "LABORATORITextBox"
        Me.LABORATORITextBox.Size = New System.Drawing.Size(284, 20)
        Me.LABORATORITextBox.TabIndex = 36
        '
        'LINHATextBox
        '
        Me.LINHATextBox.Location = New System.Drawing.Point(469, 265)
        Me.LINHATextBox.MaxLength = 35
        Me.LINHATextBox.Name = "LINHATextBox"
        Me.LINHATextBox.Size = New System.Drawing.Size(100, 20)
        Me.LINHATextBox.TabIndex = 38
        '
        'ESPFARMComboBox
        '
        Me.ESPFARMComboBox.FormattingEnabled = True
        Me.ESPFARMComboBox.Location = New System.Drawing.Point(419, 8)
        Me.ESPFARMComboBox.MaxLength = 50
        Me.ESPFARMComboBox.Name = "ESPFARMComboBox"
        Me.ESPFARMComboBox.Size = New System.Drawing.Size(151, 21)
        Me.ESPFARMComboBox.TabIndex = 39
        '
        'USOComboBox
        '
        Me.USOComboBox.FormattingEnabled = True
        Me.USOComboBox.Items.AddRange(New Object() {"Oral", "I.M.", "S.C.", "I.V.", "Tópico", "Indicado"})
        Me.USOComboBox.Location = New System.Drawing.Point(131, 57)
        Me.USOComboBox.MaxLength = 35
        Me.USOComboBox.Name = "USOComboBox"
        Me.USOComboBox.Size = New System.Drawing.Size(438, 21)
        Me.USOComboBox.TabIndex = 40
        '
        'DOSEEMComboBox
        '
        Me.DOSEEMComboBox.FormattingEnabled = True
        Me.DOSEEMComboBox.Items.AddRange(New Object() {"mg/kg", "UI/kg", "G/kg"})
        Me.DOSEEMComboBox.Location = New System.Drawing.Point(238, 84)
        Me.DOSEEMComboBox.MaxLength = 15
        Me.DOSEEMComboBox.Name = "DOSEEMComboBox"
        Me.DOSEEMComboBox.Size = New System.Drawing.Size(61, 21)
        Me.DOSEEMComboBox.TabIndex = 41
        '
        'APRESENTACComboBox
        '
        Me.APRESENTACComboBox.FormattingEnabled = True
        Me.APRESENTACComboBox.Items.AddRange(New Object() {"ml", "comprimido", "cápsula", "drágea", "gota"})
        Me.APRESENTACComboBox.Location = New System.Drawing.Point(362, 84)
        Me.APRESENTACComboBox.MaxLength = 50
        Me.APRESENTACComboBox.Name = "APRESENTACComboBox"
        Me.APRESENTACComboBox.Size = New System.Drawing.Size(207, 21)
        Me.APRESENTACComboBox.TabIndex = 42
        '
        'MEDIDA_TEMPOComboBox
        '
        Me.MEDIDA_TEMPOComboBox.FormattingEnabled = True
        Me.MEDIDA_TEMPOComboBox.Items.AddRange(New Object() {"horas", "dias", "semanas"})
        Me.MEDIDA_TEMPOComboBox.Location = New System.Drawing.Point(463, 108)
        Me.MEDIDA_TEMPOComboBox.MaxLength = 15
        Me.MEDIDA_TEMPOComboBox.Name = "MEDIDA_TEMPOComboBox"
        Me.MEDIDA_TEMPOComboBox.Size = New System.Drawing.Size(106, 21)
        Me.MEDIDA_TEMPOComboBox.TabIndex = 43
        '
        'btnCancelar
        '
        Me.btnCancelar.Image = Global.NorroRio.My.Resources.Resources.Cancelar
        Me.btnCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancelar.Location = New System.Drawing.Point(487, 291)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(82, 31)
        Me.btnCancelar.TabIndex = 50
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Image = Global.NorroRio.My.Resources.Resources.OK
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(370, 291)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(65, 31)
        Me.btnOK.TabIndex = 49
        Me.btnOK.Text = "Ok"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'FormmedicamentosCadastro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancelar)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MEDIDA_TEMPOComboBox)
        Me.Controls.Add(Me.APRESENTACComboBox)
        Me.Controls.Add(Me.DOSEEMComboBox)
        Me.Controls.Add(Me.USOComboBox)
        Me.Controls.Add(Me.ESPFARMComboBox)
        Me.Controls.Add(ESPFARMLabel)
        Me.Controls.Add(NOMELabel)
        Me.Controls.Add(Me.NOMETextBox)
        Me.Controls.Add(PRINCATIVOLabel)
        Me.Controls.Add(Me.PRINCATIVOTextBox)
        Me.Controls.Add(DOSEVALORLabel)
        Me.Controls.Add(Me.DOSEVALORTextBox)
        Me.Controls.Add(APRESENTACLabel)
        Me.Controls.Add(UNIDADE_CONTEMLabel)
        Me.Controls.Add(Me.UNIDADE_CONTEMTextBox)
        Me.Controls.Add(Me.UNIDADE_EMTextBox)
        Me.Controls.Add(ADMINISTRAR_CADALabel)
        Me.Controls.Add(Me.ADMINISTRAR_CADATextBox)
        Me.Controls.Add(PERIODOLabel)
        Me.Controls.Add(Me.PERIODOTextBox)
        Me.Controls.Add(DOSEPRINCLabel)
        Me.Controls.Add(Me.DOSEPRINCTextBox)
        Me.Controls.Add(DOSEAPRESLabel)
        Me.Controls.Add(Me.DOSEAPRESTextBox)
        Me.Controls.Add(USOLabel)
        Me.Controls.Add(INDICACAOLabel)
        Me.Controls.Add(Me.INDICACAOTextBox)
        Me.Controls.Add(OBSERVACAOLabel)
        Me.Controls.Add(Me.OBSERVACAOTextBox)
        Me.Controls.Add(LABORATORILabel)
        Me.Controls.Add(Me.LABORATORITextBox)
        Me.Controls.Add(LINHALabel)
        Me.Controls.Add(Me.LINHATextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormmedicamentosCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Meus Medicamentos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NOMETextBox As System.Windows.Forms.TextBox
    Friend WithEvents PRINCATIVOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DOSEVALORTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UNIDADE_CONTEMTextBox As System.Windows.Forms.TextBox
    Friend WithEvents UNIDADE_EMTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ADMINISTRAR_CADATextBox As System.Windows.Forms.TextBox
    Friend WithEvents PERIODOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DOSEPRINCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DOSEAPRESTextBox As System.Windows.Forms.TextBox
    Friend WithEvents INDICACAOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OBSERVACAOTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LABORATORITextBox As System.Windows.Forms.TextBox
    Friend WithEvents LINHATextBox As System.Windows.Forms.TextBox
    Friend WithEvents ESPFARMComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents USOComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents DOSEEMComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents APRESENTACComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MEDIDA_TEMPOComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancelar As Button
    Friend WithEvents btnOK As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPetShopVendas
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormPetShopVendas))
    Me.TextBoxESTOQUE = New System.Windows.Forms.TextBox()
    Me.TextBoxUNIDADE = New System.Windows.Forms.TextBox()
    Me.TextBoxUNITARIO = New System.Windows.Forms.TextBox()
    Me.TextBoxPARCIAL = New System.Windows.Forms.TextBox()
    Me.TextBoxTOTAL = New System.Windows.Forms.TextBox()
    Me.TextBoxRECEBIDO = New System.Windows.Forms.TextBox()
    Me.TextBoxTROCO = New System.Windows.Forms.TextBox()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.ToolStripButtonSelecionarCliente = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonADICIONAR = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonEXCLUIR = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonLIMPAR = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonINFORMACOES = New System.Windows.Forms.ToolStripButton()
    Me.ToolStripButtonIMPRIMIR = New System.Windows.Forms.ToolStripButton()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.ComboBoxITEM = New System.Windows.Forms.ComboBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
    Me.ListBox1 = New System.Windows.Forms.ListBox()
    Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
    Me.btnFechar = New System.Windows.Forms.Button()
    Me.BtnVender = New System.Windows.Forms.Button()
    Me.LabelCliente = New System.Windows.Forms.Label()
    Me.ComboBoxVendedor = New System.Windows.Forms.ComboBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.ComboBoxFormaPag = New System.Windows.Forms.ComboBox()
    Me.TextBoxCodigo_Item = New System.Windows.Forms.TextBox()
    Me.btnListaDeVendas = New System.Windows.Forms.Button()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.ToolStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'TextBoxESTOQUE
    '
    Me.TextBoxESTOQUE.Location = New System.Drawing.Point(9, 102)
    Me.TextBoxESTOQUE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxESTOQUE.Name = "TextBoxESTOQUE"
    Me.TextBoxESTOQUE.Size = New System.Drawing.Size(82, 26)
    Me.TextBoxESTOQUE.TabIndex = 0
    '
    'TextBoxUNIDADE
    '
    Me.TextBoxUNIDADE.Location = New System.Drawing.Point(102, 102)
    Me.TextBoxUNIDADE.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxUNIDADE.Name = "TextBoxUNIDADE"
    Me.TextBoxUNIDADE.Size = New System.Drawing.Size(72, 26)
    Me.TextBoxUNIDADE.TabIndex = 1
    Me.TextBoxUNIDADE.Text = "1"
    '
    'TextBoxUNITARIO
    '
    Me.TextBoxUNITARIO.Location = New System.Drawing.Point(497, 102)
    Me.TextBoxUNITARIO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxUNITARIO.Name = "TextBoxUNITARIO"
    Me.TextBoxUNITARIO.Size = New System.Drawing.Size(118, 26)
    Me.TextBoxUNITARIO.TabIndex = 3
    '
    'TextBoxPARCIAL
    '
    Me.TextBoxPARCIAL.Location = New System.Drawing.Point(625, 102)
    Me.TextBoxPARCIAL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxPARCIAL.Name = "TextBoxPARCIAL"
    Me.TextBoxPARCIAL.Size = New System.Drawing.Size(118, 26)
    Me.TextBoxPARCIAL.TabIndex = 4
    '
    'TextBoxTOTAL
    '
    Me.TextBoxTOTAL.Location = New System.Drawing.Point(755, 102)
    Me.TextBoxTOTAL.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxTOTAL.Name = "TextBoxTOTAL"
    Me.TextBoxTOTAL.Size = New System.Drawing.Size(118, 26)
    Me.TextBoxTOTAL.TabIndex = 5
    '
    'TextBoxRECEBIDO
    '
    Me.TextBoxRECEBIDO.Location = New System.Drawing.Point(749, 163)
    Me.TextBoxRECEBIDO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxRECEBIDO.Name = "TextBoxRECEBIDO"
    Me.TextBoxRECEBIDO.Size = New System.Drawing.Size(118, 26)
    Me.TextBoxRECEBIDO.TabIndex = 6
    '
    'TextBoxTROCO
    '
    Me.TextBoxTROCO.Location = New System.Drawing.Point(753, 212)
    Me.TextBoxTROCO.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxTROCO.Name = "TextBoxTROCO"
    Me.TextBoxTROCO.Size = New System.Drawing.Size(118, 26)
    Me.TextBoxTROCO.TabIndex = 7
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSelecionarCliente, Me.ToolStripButtonADICIONAR, Me.ToolStripButtonEXCLUIR, Me.ToolStripButtonLIMPAR, Me.ToolStripButtonINFORMACOES, Me.ToolStripButtonIMPRIMIR})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
    Me.ToolStrip1.Size = New System.Drawing.Size(887, 25)
    Me.ToolStrip1.TabIndex = 11
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'ToolStripButtonSelecionarCliente
    '
    Me.ToolStripButtonSelecionarCliente.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonSelecionarCliente.Image = My.Resources.Resources.clientes1
    Me.ToolStripButtonSelecionarCliente.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonSelecionarCliente.Name = "ToolStripButtonSelecionarCliente"
    Me.ToolStripButtonSelecionarCliente.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonSelecionarCliente.Text = "Cliente"
    Me.ToolStripButtonSelecionarCliente.ToolTipText = "Selecionar Cliente"
    '
    'ToolStripButtonADICIONAR
    '
    Me.ToolStripButtonADICIONAR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonADICIONAR.Image = CType(resources.GetObject("ToolStripButtonADICIONAR.Image"), System.Drawing.Image)
    Me.ToolStripButtonADICIONAR.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonADICIONAR.Name = "ToolStripButtonADICIONAR"
    Me.ToolStripButtonADICIONAR.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonADICIONAR.Text = "ToolStripButton1"
    Me.ToolStripButtonADICIONAR.ToolTipText = "Adicionar item"
    '
    'ToolStripButtonEXCLUIR
    '
    Me.ToolStripButtonEXCLUIR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonEXCLUIR.Image = My.Resources.Resources.Excluir
    Me.ToolStripButtonEXCLUIR.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonEXCLUIR.Name = "ToolStripButtonEXCLUIR"
    Me.ToolStripButtonEXCLUIR.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonEXCLUIR.Text = "ToolStripButton2"
    Me.ToolStripButtonEXCLUIR.ToolTipText = "Excluir item"
    '
    'ToolStripButtonLIMPAR
    '
    Me.ToolStripButtonLIMPAR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonLIMPAR.Image = My.Resources.Resources.Cancelar
    Me.ToolStripButtonLIMPAR.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonLIMPAR.Name = "ToolStripButtonLIMPAR"
    Me.ToolStripButtonLIMPAR.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonLIMPAR.Text = "ToolStripButton4"
    Me.ToolStripButtonLIMPAR.ToolTipText = "Limpar lista"
    '
    'ToolStripButtonINFORMACOES
    '
    Me.ToolStripButtonINFORMACOES.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonINFORMACOES.Image = My.Resources.Resources.help_icon
    Me.ToolStripButtonINFORMACOES.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonINFORMACOES.Name = "ToolStripButtonINFORMACOES"
    Me.ToolStripButtonINFORMACOES.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonINFORMACOES.Text = "ToolStripButton5"
    Me.ToolStripButtonINFORMACOES.ToolTipText = "Informações sobre o produto"
    '
    'ToolStripButtonIMPRIMIR
    '
    Me.ToolStripButtonIMPRIMIR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.ToolStripButtonIMPRIMIR.Image = My.Resources.Resources.Imprimir
    Me.ToolStripButtonIMPRIMIR.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.ToolStripButtonIMPRIMIR.Name = "ToolStripButtonIMPRIMIR"
    Me.ToolStripButtonIMPRIMIR.Size = New System.Drawing.Size(23, 22)
    Me.ToolStripButtonIMPRIMIR.Text = "ToolStripButton6"
    Me.ToolStripButtonIMPRIMIR.ToolTipText = "Imprimir lista"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.Location = New System.Drawing.Point(9, 77)
    Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(803, 13)
    Me.Label1.TabIndex = 9
    Me.Label1.Text = "Estoque:          Unid.:             Item:                                                                       Unitário: R$               Parcial R$                 Total: R$"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.Location = New System.Drawing.Point(13, 135)
    Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(479, 13)
    Me.Label2.TabIndex = 10
    Me.Label2.Text = "Unid.     Item                                    Unitário        Parcial        Total        Estoque"
    '
    'ComboBoxITEM
    '
    Me.ComboBoxITEM.FormattingEnabled = True
    Me.ComboBoxITEM.Location = New System.Drawing.Point(185, 100)
    Me.ComboBoxITEM.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ComboBoxITEM.Name = "ComboBoxITEM"
    Me.ComboBoxITEM.Size = New System.Drawing.Size(301, 28)
    Me.ComboBoxITEM.TabIndex = 2
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(753, 194)
    Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(40, 13)
    Me.Label3.TabIndex = 12
    Me.Label3.Text = "Troco"
    '
    'PrintDialog1
    '
    Me.PrintDialog1.Document = Me.PrintDocument1
    Me.PrintDialog1.UseEXDialog = True
    '
    'PrintDocument1
    '
    '
    'ListBox1
    '
    Me.ListBox1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ListBox1.FormattingEnabled = True
    Me.ListBox1.ItemHeight = 18
    Me.ListBox1.Location = New System.Drawing.Point(13, 153)
    Me.ListBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ListBox1.Name = "ListBox1"
    Me.ListBox1.Size = New System.Drawing.Size(728, 310)
    Me.ListBox1.TabIndex = 13
    '
    'PrintPreviewDialog1
    '
    Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
    Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
    Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
    Me.PrintPreviewDialog1.Document = Me.PrintDocument1
    Me.PrintPreviewDialog1.Enabled = True
    Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
    Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
    Me.PrintPreviewDialog1.Visible = False
    '
    'btnFechar
    '
    Me.btnFechar.Image = My.Resources.Resources.Sair3
    Me.btnFechar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnFechar.Location = New System.Drawing.Point(756, 413)
    Me.btnFechar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnFechar.Name = "btnFechar"
    Me.btnFechar.Size = New System.Drawing.Size(118, 51)
    Me.btnFechar.TabIndex = 10
    Me.btnFechar.Text = "Sair"
    Me.btnFechar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnFechar.UseVisualStyleBackColor = True
    '
    'BtnVender
    '
    Me.BtnVender.Image = CType(resources.GetObject("BtnVender.Image"), System.Drawing.Image)
    Me.BtnVender.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BtnVender.Location = New System.Drawing.Point(755, 353)
    Me.BtnVender.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.BtnVender.Name = "BtnVender"
    Me.BtnVender.Size = New System.Drawing.Size(120, 51)
    Me.BtnVender.TabIndex = 9
    Me.BtnVender.Text = "Vender"
    Me.BtnVender.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BtnVender.UseVisualStyleBackColor = True
    '
    'LabelCliente
    '
    Me.LabelCliente.AutoSize = True
    Me.LabelCliente.Location = New System.Drawing.Point(8, 33)
    Me.LabelCliente.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.LabelCliente.Name = "LabelCliente"
    Me.LabelCliente.Size = New System.Drawing.Size(57, 20)
    Me.LabelCliente.TabIndex = 16
    Me.LabelCliente.Text = "Label4"
    '
    'ComboBoxVendedor
    '
    Me.ComboBoxVendedor.FormattingEnabled = True
    Me.ComboBoxVendedor.Location = New System.Drawing.Point(625, 30)
    Me.ComboBoxVendedor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ComboBoxVendedor.Name = "ComboBoxVendedor"
    Me.ComboBoxVendedor.Size = New System.Drawing.Size(246, 28)
    Me.ComboBoxVendedor.TabIndex = 0
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(533, 35)
    Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(83, 20)
    Me.Label4.TabIndex = 18
    Me.Label4.Text = "Vendedor:"
    '
    'ComboBoxFormaPag
    '
    Me.ComboBoxFormaPag.FormattingEnabled = True
    Me.ComboBoxFormaPag.Items.AddRange(New Object() {"DINHEIRO", "CARTÃO DE CRÉDITO", "CARTÃO DE DÉBITO", "CHEQUE À VISTA", "CHEQUE PRÉ-DATADO", "BOLETO", "NOTA PROMISSÓRIA", "FIADO"})
    Me.ComboBoxFormaPag.Location = New System.Drawing.Point(753, 252)
    Me.ComboBoxFormaPag.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.ComboBoxFormaPag.Name = "ComboBoxFormaPag"
    Me.ComboBoxFormaPag.Size = New System.Drawing.Size(116, 28)
    Me.ComboBoxFormaPag.TabIndex = 8
    Me.ComboBoxFormaPag.Text = "DINHEIRO"
    '
    'TextBoxCodigo_Item
    '
    Me.TextBoxCodigo_Item.Location = New System.Drawing.Point(439, 30)
    Me.TextBoxCodigo_Item.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.TextBoxCodigo_Item.Name = "TextBoxCodigo_Item"
    Me.TextBoxCodigo_Item.Size = New System.Drawing.Size(82, 26)
    Me.TextBoxCodigo_Item.TabIndex = 19
    Me.TextBoxCodigo_Item.Visible = False
    '
    'btnListaDeVendas
    '
    Me.btnListaDeVendas.Image = CType(resources.GetObject("btnListaDeVendas.Image"), System.Drawing.Image)
    Me.btnListaDeVendas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnListaDeVendas.Location = New System.Drawing.Point(753, 296)
    Me.btnListaDeVendas.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.btnListaDeVendas.Name = "btnListaDeVendas"
    Me.btnListaDeVendas.Size = New System.Drawing.Size(118, 48)
    Me.btnListaDeVendas.TabIndex = 20
    Me.btnListaDeVendas.Tag = ""
    Me.btnListaDeVendas.Text = "Lista"
    Me.btnListaDeVendas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnListaDeVendas.UseVisualStyleBackColor = True
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(748, 138)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(65, 13)
    Me.Label5.TabIndex = 21
    Me.Label5.Text = "Recebido:"
    '
    'FormPetShopVendas
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(887, 499)
    Me.ControlBox = False
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.btnListaDeVendas)
    Me.Controls.Add(Me.TextBoxCodigo_Item)
    Me.Controls.Add(Me.ComboBoxFormaPag)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.ComboBoxVendedor)
    Me.Controls.Add(Me.LabelCliente)
    Me.Controls.Add(Me.BtnVender)
    Me.Controls.Add(Me.btnFechar)
    Me.Controls.Add(Me.ListBox1)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.ComboBoxITEM)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.TextBoxTROCO)
    Me.Controls.Add(Me.TextBoxRECEBIDO)
    Me.Controls.Add(Me.TextBoxTOTAL)
    Me.Controls.Add(Me.TextBoxPARCIAL)
    Me.Controls.Add(Me.TextBoxUNITARIO)
    Me.Controls.Add(Me.TextBoxUNIDADE)
    Me.Controls.Add(Me.TextBoxESTOQUE)
    Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
    Me.Name = "FormPetShopVendas"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Pet Shop     -      Vendas"
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
    Friend WithEvents TextBoxESTOQUE As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUNIDADE As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxUNITARIO As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxPARCIAL As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTOTAL As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRECEBIDO As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTROCO As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxITEM As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButtonADICIONAR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonEXCLUIR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonLIMPAR As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonINFORMACOES As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonIMPRIMIR As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents btnFechar As System.Windows.Forms.Button
    Friend WithEvents BtnVender As System.Windows.Forms.Button
    Friend WithEvents LabelCliente As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVendedor As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFormaPag As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButtonSelecionarCliente As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBoxCodigo_Item As System.Windows.Forms.TextBox
    Friend WithEvents btnListaDeVendas As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class

''' <summary>
''' Point-of-sale form for a pet shop. Products are loaded from the petshop table into Produtos, and
''' picking one fills in the unit price, stock and line total. Each added line is kept both as a
''' text row in ListBox1 and in parallel string arrays indexed by list position. Deleting a line
''' shifts later entries down and rebuilds the running subtotals. Selling walks the list: for lines
''' with a product code it lowers stock and writes a sales-report row, and for every line it writes
''' a cash-book row, then copies a receipt to the clipboard. CarregaVetores must run before the
''' combo is filled or a row is added, because it sizes those arrays and fills Produtos.
''' </summary>
Public Class FormPetShopVendas
    Public acao As String = ""
    ''' <summary>
    ''' Parallel row arrays: index n in each holds one field of the nth ListBox1 line, so adding,
    ''' deleting and selling must keep them in the same order as the list.
    ''' </summary>
    Private Unidades() As String
    Private Item() As String
    Private Preco() As String
    Private Parcial() As String
    Private SubTotal() As String
    Private Estoque() As String
    ''' <summary>
    ''' Codigo takes the product code from Produtos column 2 and decides whether Vender touches
    ''' stock. xCodigo_Item takes TextBoxCodigo_Item and ends up after the "|" in the list line.
    ''' </summary>
    Private Codigo() As String
    Private xCodigo_Item() As String
    Private rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' One row per product in PRODUTO order, filled from PRODUTO, PRECO_VENDA, Codigo_Item,
    ''' CodigoDeBarra, Estoque and Preco_Compra as columns 0 to 5. ComboBoxITEM index i refers to
    ''' row i because both are filled from the same ordered query.
    ''' </summary>
    Private Produtos(,) As String
    Private xProp As String = ""
    Private xCidade As String = ""
    ''' <summary>
    ''' Customer code from the constructor; it is written as Codigo_Proprietario in both inserts and
    ''' used to look up the address for printing.
    ''' </summary>
    Private xCodProp As String = "0"
    Private CodigoRegComprador As String = "0"
    Private xEndereco As String = ""

    ''' <summary>
    ''' Stores the customer data supplied by the caller. The name is shown in LabelCliente on load
    ''' and printed in the report header.
    ''' </summary>
    Public Sub New(NomeCompleto As String, CodigoProp As String, Cidade As String, Endereco As String)

        InitializeComponent()
        xProp = NomeCompleto
        xCodProp = CodigoProp
        xCidade = Cidade
        xEndereco = Endereco
    End Sub

    Private Sub ToolStripButtonADICIONAR_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonADICIONAR.Click

        AdicionarItemALista()

    End Sub

    ''' <summary>
    ''' Builds one list line from the input boxes and adds the partial to the running total. Empty
    ''' units become 1, and that assignment raises TextBoxUNIDADE_TextChanged, which recomputes the
    ''' partial.
    ''' </summary>
    Private Sub AdicionarItemALista()
        If Len(TextBoxUNIDADE.Text) = 0 Then
            TextBoxUNIDADE.Text = 1
        Else
            FormataParcial()
        End If

        ' The partial is empty when PoemValores could not price the selection, so an unpriced item
        ' is refused here.
        If Len(ComboBoxITEM.Text) = 0 Or Len(TextBoxPARCIAL.Text) = 0 Then
            MsgBox("Escolha o item e digite as unidades")
            Exit Sub
        End If
        ' Running total, for example "10.00" plus partial "5.50" gives 15.5, which the next step
        ' reformats to "15.50" with the current culture's separators.
        If Len(TextBoxTOTAL.Text) > 0 Then
            TextBoxTOTAL.Text = CDbl(TextBoxTOTAL.Text) + CDbl(TextBoxPARCIAL.Text)
        Else
            TextBoxTOTAL.Text = Format(CDbl(TextBoxPARCIAL.Text), "#,##0.00")
        End If
        TextBoxTOTAL.Text = Format(CDbl(TextBoxTOTAL.Text), "#,##0.00")
        TextBoxTOTAL.Enabled = True
        Dim n As Integer

        ' The count is taken before adding, so the new row's array index equals its position in
        ' the list.
        n = ListBox1.Items.Count

        Try

            ' With no selection, SelectedIndex is -1 and the lookup throws. Codigo(n) then keeps
            ' whatever that slot held before, and the line is still added.
            Codigo(n) = Produtos(ComboBoxITEM.SelectedIndex, 2)

        Catch ex As Exception

        End Try
        Item(n) = rotinas.TamanhoFixo(ComboBoxITEM.Text.ToUpper, " ", 15, "E")

        ' Each field is cut to a fixed width (3, 15, 5, 5, 5, 3). Vender and ListaDeVendas read
        ' the list text back by character position, so changing a width moves every later column.
        Unidades(n) = rotinas.TamanhoFixo(TextBoxUNIDADE.Text, " ", 3, "E")
        Item(n) = rotinas.TamanhoFixo(ComboBoxITEM.Text.ToUpper, " ", 15, "E")
        Preco(n) = rotinas.TamanhoFixo(TextBoxUNITARIO.Text, " ", 5, "E")
        Parcial(n) = rotinas.TamanhoFixo(TextBoxPARCIAL.Text, " ", 5, "E")
        SubTotal(n) = rotinas.TamanhoFixo(TextBoxTOTAL.Text, " ", 5, "E")
        Estoque(n) = rotinas.TamanhoFixo(TextBoxESTOQUE.Text, " ", 3, "E")

        xCodigo_Item(n) = TextBoxCodigo_Item.Text
        ' Line layout: units, item, unit price, partial, subtotal and stock, separated by two
        ' spaces, then "|" and the item code. Vender takes the code from after the "|".
        ListBox1.Items.Add(Unidades(n) & "  " &
                           Item(n) & "  " &
                           Preco(n) & "  " &
                           Parcial(n) & "  " &
                           SubTotal(n) & "  " &
                           Estoque(n) &
                           "  |" &
                           xCodigo_Item(n))
    End Sub

    ''' <summary>
    ''' Copies price, stock and code from the Produtos row of the selected product and computes
    ''' units times price. For example, price 12.5 and units 3 give partial "37.50". If there is no
    ''' selection or the price is not numeric, the unit and partial boxes are cleared.
    ''' </summary>
    Private Sub PoemValores()
        If (TextBoxUNIDADE.Text.Length = 0) Then TextBoxUNIDADE.Text = "1"
        Try
            Dim aserProcurado As String
            Dim totalPorItem As Double
            Dim iq, precoVenda As String
            Dim indice As Integer = ComboBoxITEM.SelectedIndex

            aserProcurado = Produtos(indice, 2)
            precoVenda = Produtos(indice, 1)
            totalPorItem = CDbl(precoVenda) * CDbl(TextBoxUNIDADE.Text)
            TextBoxESTOQUE.Text = Produtos(indice, 4)
            TextBoxUNITARIO.Text = Format(CDbl(precoVenda), "#,##0.00")
            TextBoxPARCIAL.Text = Format(totalPorItem, "#,##0.00")
            TextBoxCodigo_Item.Text = aserProcurado
        Catch ex As Exception
            TextBoxUNITARIO.Text = ""
            TextBoxPARCIAL.Text = ""

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected line, or the last one when nothing is selected. Later entries are
    ''' copied one slot down into temporary arrays, running subtotals are rebuilt from the preceding
    ''' subtotal plus each shifted partial, and the list is redrawn from the arrays.
    ''' </summary>
    Private Sub ToolStripButtonEXCLUIR_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonEXCLUIR.Click
        On Error GoTo Erro
        Dim i, k, tl As Integer
        Dim sUnidades(100) As String
        Dim sItem(100) As String
        Dim sPreco(100) As String
        Dim sParcial(100) As String
        Dim sSubTotal(100) As String
        Dim sEstoque(100) As String
        Dim xCodigoO(100) As String
        Dim sCodigo(100) As String
        ' With an empty list this sets -1, and the array reads below raise an error that lands in
        ' the handler at Erro.
        If ListBox1.SelectedIndex = -1 Then ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        k = ListBox1.SelectedIndex
        i = k
        tl = ListBox1.Items.Count
        ' Answering No leaves both the list and the arrays unchanged.
        If MsgBoxResult.No = MsgBox("Remover " & Item(i) & " R$ " & Preco(i), vbYesNo, "Vendas - Pet Shop") Then Exit Sub
        For k = i To tl - 2
            sUnidades(k) = Unidades(k + 1)
            sItem(k) = Item(k + 1)
            sPreco(k) = Preco(k + 1)
            sParcial(k) = Parcial(k + 1)
            sEstoque(k) = Estoque(k + 1)
            xCodigoO(k) = xCodigo_Item(k + 1)
            sCodigo(k) = Codigo(k + 1)
        Next k
        If i > 0 Then
            ' Example: partials 10, 15 and 5 with subtotals 10, 25 and 30. Deleting index 1 moves
            ' partial 5 into slot 1, and its subtotal becomes 10 + 5 = 15.
            sSubTotal(i) = CDbl(SubTotal(i - 1)) + CDbl(sParcial(i))
        Else
            sSubTotal(i) = sParcial(i)
        End If

        For k = i + 1 To tl - 1
            sSubTotal(k) = CDbl(sSubTotal(k - 1)) + CDbl(sParcial(k))
        Next k
        ' This also overwrites the old last slot, tl - 1, with the temporary values, which are
        ' blank apart from its recomputed subtotal.
        For k = i To tl - 1
            Unidades(k) = sUnidades(k)
            Item(k) = sItem(k)
            Preco(k) = sPreco(k)
            Parcial(k) = sParcial(k)
            Estoque(k) = sEstoque(k)
            SubTotal(k) = sSubTotal(k)
            xCodigo_Item(k) = xCodigoO(k)
            Codigo(k) = sCodigo(k)
        Next k
        ListBox1.Items.Clear()
        For k = 0 To tl - 2
            ListBox1.Items.Add(Unidades(k) & "  " &
                               Item(k) & "  " &
                               Preco(k) & "  " &
                               Parcial(k) & "  " &
                               SubTotal(k) & "  " &
                               Estoque(k) & "  |" &
                               xCodigo_Item(k)
            )
        Next k

        ' After the shift, slot tl - 1 holds the last value computed by the subtotal loop, and it
        ' becomes the shown total.
        TextBoxTOTAL.Text = SubTotal(tl - 1)
        Exit Sub
' Any runtime error in the steps above jumps here and is only reported. Arrays already rewritten
' stay as they are.
Erro:
        MsgBox("Aviso: " & Err.Description, MsgBoxStyle.Critical, "Rotina CmdExcluirLinha_Click")
    End Sub

    ''' <summary>
    ''' Writes the sale to the database line by line and builds a receipt. The receipt is the date,
    ''' then the first 34 characters of each line (units through partial), then a total when there
    ''' is more than one line.
    ''' </summary>
    Private Sub Vender()

        Try
            Dim i, unidadesVendidas As Integer
            Dim aItem As Integer = 0
            Dim CodigoDoItem As String

            Dim Pedido_De_Produtos() As String
            Dim strComando As String
            Dim livrosVendidos As String
            ' Used as the cash-book customer whenever LabelCliente is empty.
            Dim cliente As String = "NÃO IDENTIFICADO"
            Dim saida As String
            Dim recibo As String = "0"
            Dim Texto As String = Today.ToShortDateString & ":"
            Dim odDados As New ClasseOleDb
            odDados.Abrir()

            If ListBox1.Items.Count = 0 Then
                Exit Sub
            End If
            If MsgBoxResult.No = MsgBox("Gravar no livro caixa e subtrair itens do estoque?", vbYesNo, "vendas") Then
                Exit Sub
            End If

            ReDim Pedido_De_Produtos(0 To ListBox1.Items.Count - 1)

            For i = 0 To ListBox1.Items.Count - 1
                aItem = i
                ' Val reads the leading number of the padded text, so "2  " gives 2.
                unidadesVendidas = Val(Unidades(i))
                Texto = Texto & vbNewLine & Mid(ListBox1.Items(i).ToString, 1, 34)
                Pedido_De_Produtos(i) = ListBox1.Items(i).ToString
                ' VB string comparison treats Nothing as equal to "", so rows without a code skip
                ' both the stock update and the sales-report insert.
                If Codigo(i) <> Nothing Then
                    If Codigo(i).Length > 0 Then
                        ' Each write sits in its own Try, so a failed statement does not stop the
                        ' remaining statements or rows. The units come off the stock as it is now,
                        ' so two rows of the same product both count.
                        Try
                            ' Id_do_Assinante is joined into the text, while the units and the
                            ' code go in as parameters.
                            odDados.ComandoSQL = "UPDATE petshop SET estoque = estoque - @vendidas WHERE id_assinante = " & Id_do_Assinante & " AND CODIGO_ITEM  = @codigo"
                            odDados.CriaComandoSQL()
                            odDados.AdicionaParametros("@vendidas", unidadesVendidas)
                            odDados.AdicionaParametros("@codigo", Codigo(i))
                            If odDados.ExecutaSQL = False Then MsgBox("Falha ao salvar dados no pet shop")
                        Catch ex As Exception

                        End Try
                        Try
                            ' Clears the stock statement's parameters so they are not attached to
                            ' the insert that follows.
                            odDados.LimparParametros()
                            ' Takes up to 20 characters after the "|" and trims them, so a line
                            ' ending in "|A12" gives "A12". This comes from the list text, not
                            ' from Codigo(i).
                            CodigoDoItem = Mid(ListBox1.Items(i).ToString, InStr(1, ListBox1.Items(i).ToString, "|") + 1, 20).ToString.Trim
                            strComando = "INSERT INTO relat_vendas (id_assinante,Data,Codigo_Item,Unidades,Codigo_Proprietario) "
                            strComando = strComando & " VALUES ("
                            strComando = strComando & Id_do_Assinante.ToString & ", "
                            ' Today's date is passed through rotinas.DataInvertida and embedded as
                            ' a quoted literal.
                            strComando = strComando & "'" & rotinas.DataInvertida(Today.ToShortDateString, False) & "', "
                            strComando = strComando & "@codigo_item, "
                            strComando = strComando & unidadesVendidas.ToString & ", "
                            strComando = strComando & "@codprop)"
                            odDados.ComandoSQL = strComando

                            odDados.CriaComandoSQL()
                            odDados.AdicionaParametros("@codigo_item", CodigoDoItem)
                            odDados.AdicionaParametros("@codprop", xCodProp)
                            If odDados.ExecutaSQL = False Then MsgBox("Falha ao salvar dados em relatório de vendas")
                        Catch ex As Exception
                        End Try
                    End If
                End If
                Try

                    Try
                        ' Cleared again because the coded-row block may have been skipped, or may
                        ' have failed with parameters still attached.
                        odDados.LimparParametros()
                    Catch ex As Exception

                    End Try

                    ' With widths 3 + 2 spaces + 15, the first 20 characters are the units and the
                    ' item name, which become the "referente" text.
                    livrosVendidos = Mid(ListBox1.Items(i).ToString, 1, 20).ToString.Trim
                    If LabelCliente.Text.Length > 0 Then cliente = LabelCliente.Text
                    ' Characters 30 to 34 fall on the partial field (after units, item, unit price
                    ' and their spacing). That amount goes into the entrada column, while saida is
                    ' fixed at '0,00'.
                    saida = Mid(ListBox1.Items(i).ToString, 30, 5).ToString.Trim
                    strComando = "INSERT INTO livrocaixa (id_assinante, Codigo_Proprietario, data, cliente, cidade, referente, veterinario, entrada, saida, FormaDePgto) "
                    strComando = strComando & " VALUES ("
                    strComando = strComando & Id_do_Assinante.ToString & ", "
                    strComando = strComando & "@codprop, "
                    strComando = strComando & "'" & rotinas.DataInvertida(Today.ToShortDateString, False) & "', "
                    strComando = strComando & "@cliente, "
                    strComando = strComando & "@cidade, "
                    strComando = strComando & "@referente, "
                    strComando = strComando & "@veterinario,"
                    strComando = strComando & "@entrada, "
                    strComando = strComando & "'0,00', "
                    strComando = strComando & "@formapgto)"
                    odDados.ComandoSQL = strComando
                    odDados.CriaComandoSQL()
                    odDados.AdicionaParametros("@codprop", xCodProp)
                    odDados.AdicionaParametros("@cliente", cliente)
                    odDados.AdicionaParametros("@cidade", xCidade)
                    odDados.AdicionaParametros("@referente", livrosVendidos)
                    odDados.AdicionaParametros("@veterinario", ComboBoxVendedor.Text)
                    odDados.AdicionaParametros("@entrada", saida)
                    odDados.AdicionaParametros("@formapgto", Me.ComboBoxFormaPag.Text)
                    If odDados.ExecutaSQL = False Then MsgBox("Falha ao salvar dados no Livro Caixa")
                    odDados.LimparParametros()

                Catch ex As Exception

                End Try

            Next i

            If ListBox1.Items.Count > 1 Then
                Texto = Texto & vbNewLine & "-------------------" & vbNewLine & "Total: R$ " & TextBoxTOTAL.Text
            End If

            Try

                ' Clipboard failures are ignored, so the completion message still appears.
                Clipboard.SetText(Texto)
            Catch ex As Exception

            End Try
            MsgBox("Operação concluída.", , "Controle de Estoque e Livro Caixa")
            odDados.Fechar()

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try


    End Sub

    ''' <summary>
    ''' After confirmation, resets the input boxes, sets units back to 1 and empties ListBox1. With
    ''' the count at 0, the next added line writes into index 0 of the row arrays.
    ''' </summary>
    Private Sub ToolStripButtonLIMPAR_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonLIMPAR.Click
        If MsgBoxResult.No = MsgBox("Excluir todos os itens da lista?", vbYesNo, "Lista de venda") Then
            Exit Sub
        End If
        Dim Unidades(0 To 51) As String
        Dim Item(0 To 51) As String
        Dim Preco(0 To 51) As String
        Dim Parcial(0 To 51) As String
        Dim SubTotal(0 To 51) As String
        Dim Estoque(0 To 51) As String
        Dim xCodigo_Item(0 To 51) As String
        Dim i As Integer

        For i = 0 To 50
            Unidades(i) = ""
            Item(i) = ""
            Preco(i) = ""
            Parcial(i) = ""
            SubTotal(i) = ""
            Estoque(i) = ""
            xCodigo_Item(i) = ""
        Next i
        TextBoxUNITARIO.Text = ""
        TextBoxESTOQUE.Text = ""
        TextBoxUNIDADE.Text = "1"
        TextBoxPARCIAL.Text = ""
        TextBoxTOTAL.Text = ""
        TextBoxRECEBIDO.Text = ""
        TextBoxTROCO.Text = ""
        ListBox1.Items.Clear()
    End Sub

    Private Sub ToolStripButtonINFORMACOES_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonINFORMACOES.Click
        Try

            ' Shows the purchase price from column 5, captioned with the product name. With no
            ' selection, the lookup throws and nothing is shown.
            MsgBox("Preço de compra: R$ " & Format(CDbl(Produtos(ComboBoxITEM.SelectedIndex, 5)), "##,##0.00"), MsgBoxStyle.OkOnly, Produtos(ComboBoxITEM.SelectedIndex, 0))


        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButtonIMPRIMIR_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonIMPRIMIR.Click

        PrintPreviewDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds the plain-text report shared by printing and the clipboard export. When cliente is
    ''' True and a customer name exists, the address is looked up by xCodProp and added to the
    ''' header.
    ''' </summary>
    Private Function ListaDeVendas(cliente As Boolean) As String

        Dim textoImpr, Proprietario, endereco As String
        Dim i As Integer

        endereco = ""

        textoImpr = Today.ToShortDateString & "    *** RELATÓRIO DE SERVIÇOS E PRODUTOS ***"

        If cliente = True Then

            If xProp.Length > 0 Then
                endereco = rotinas.RetornaConteudoCampo("SELECT Endereco FROM clientes WHERE Codigo_Proprietario = " & xCodProp)
                textoImpr = textoImpr & vbNewLine & vbNewLine & "Cliente: " & xProp
                textoImpr = textoImpr & vbNewLine & "Endereço: " & endereco
            End If
        End If


        textoImpr = textoImpr & vbNewLine & vbNewLine & "UN.  ITEM             UNIT.  PARC.  SUBTOTAL"

        For i = 0 To ListBox1.Items.Count - 1

            ' The first 42 characters of each line cover units through subtotal, leaving out stock
            ' and the code after "|".
            textoImpr = textoImpr & vbNewLine & Mid(ListBox1.Items(i), 1, 42)
        Next

        textoImpr = textoImpr & vbNewLine & rotinas.Replicar(63, "=")
        textoImpr = textoImpr & vbNewLine & vbNewLine & "Total: R$ " & TextBoxTOTAL.Text

        Return textoImpr
    End Function

    ''' <summary>
    ''' Draws a single page: logo, clinic name, an underline and the header notice from the
    ''' configuration, then the sales report in a rectangle. HasMorePages is never set, so there is
    ''' only one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'Declare variables and fonts.

        Try

            Dim g As Graphics = e.Graphics
            Dim alturaThePapermm, larguraThePapermm, thePaperPoints, alturaThePaperPoints, posY As Integer
            Dim endereco, nomePapel, Txto As String
            Dim f10 As New Font("Courier New", 16, System.Drawing.FontStyle.Bold)
            Dim f7 As New Font("Courier New", 8, System.Drawing.FontStyle.Bold)
            Dim f12B As New Font("Courier New", 12, System.Drawing.FontStyle.Bold)
            Dim leftMargin As Single
            Dim topMargin As Single
            Dim rightMargin As Single
            Dim bottomMargin As Single
            Dim config As ClasseRotinasDiversas.DadosConfig

            nomePapel = Me.PrintDocument1.DefaultPageSettings.PaperSize.PaperName
            thePaperPoints = PrintDocument1.DefaultPageSettings.PaperSize.Width               ' O padrão da impressora é Portrait
            alturaThePapermm = PrintDocument1.DefaultPageSettings.PaperSize.Height
            ' PaperSize is in hundredths of an inch, and each margin is a tenth of the paper size.
            ' A width of 827 gives margins of 82.7 and a text width of 661.6, stored as 662.
            rightMargin = PrintDocument1.DefaultPageSettings.PaperSize.Width / 10
            bottomMargin = PrintDocument1.DefaultPageSettings.PaperSize.Height / 10
            leftMargin = rightMargin
            topMargin = bottomMargin
            Dim iLPP, posText As Integer
            iLPP = 50
            Dim rightJustFormat As StringFormat
            rightJustFormat = New StringFormat(StringFormat.GenericDefault)
            rightJustFormat.Alignment = StringAlignment.Far

            Dim leftJustFormat As StringFormat
            leftJustFormat = New StringFormat(StringFormat.GenericDefault)
            leftJustFormat.Alignment = StringAlignment.Near

            Dim centerJustFormat As StringFormat
            centerJustFormat = New StringFormat(StringFormat.GenericDefault)
            centerJustFormat.Alignment = StringAlignment.Center

            larguraThePapermm = thePaperPoints - 2 * rightMargin

            ' The logo is read from Arquivos\BMP\Logotipo.bmp under the application folder. If
            ' that fails, the outer Catch reports it and nothing further is drawn.
            g.DrawImage(Image.FromFile(My.Application.Info.DirectoryPath & "\Arquivos\BMP\Logotipo.bmp"), rightMargin, iLPP)
            config = rotinas.CarregaConfig
            Txto = config.NomeDaClinica

            ' Centred with CentraCourier for the font size and paper width, then drawn at x = 50
            ' with the line advanced by the font height.
            Txto = rotinas.CentraCourier(f10.SizeInPoints, thePaperPoints, Txto)
            g.DrawString(Txto, f10, Brushes.Black, 50, iLPP)        ' The Papermm A4
            iLPP = iLPP + f10.Height

            Try
                ' The underline matches the header notice in length. If that fails, it falls back
                ' to 60 underscores on A4 and 30 on other papers.
                Txto = rotinas.Replicar(config.AvisoCabecalho.Length, "_")
            Catch ex As Exception
                Txto = IIf(nomePapel = "A4", rotinas.Replicar(60, "_"), rotinas.Replicar(30, "_"))
            End Try

            Txto = rotinas.CentraCourier(f7.SizeInPoints, thePaperPoints, Txto)
            g.DrawString(Txto, f7, Brushes.Black, 50, iLPP)       ' The Papermm A4

            iLPP = iLPP + f7.Height

            Txto = config.AvisoCabecalho
            Try
                Txto = rotinas.CentraCourier(f7.SizeInPoints, thePaperPoints, Txto)
                g.DrawString(Txto, f7, Brushes.Black, 50, iLPP)       ' The Papermm A4
                iLPP = iLPP + f7.Height

            Catch ex As Exception

            End Try

            iLPP = iLPP + 30

            Txto = ListaDeVendas(True)

            ' The report is laid out in a rectangle from the current y down to the bottom margin,
            ' so text beyond that height does not appear.
            g.DrawString(Txto, f7, Brushes.Black, New RectangleF(leftMargin, iLPP, larguraThePapermm, alturaThePapermm - iLPP - topMargin), leftJustFormat)
            g.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' CarregaVetores runs first so Produtos is filled before the combo lists names from it. Then
    ''' sellers are loaded, the first one is selected, and the customer name from the constructor is
    ''' shown.
    ''' </summary>
    Private Sub FormpetshopVendas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        CarregaVetores()

        Dim i As Integer
        Dim comando As String = "SELECT * FROM petshop WHERE id_assinante = " & Id_do_Assinante & " ORDER BY PRODUTO"
        Dim ods As New ClasseOleDb
        ods.Abrir()
        ' The count is queried separately from CarregaVetores, so combo index i maps to Produtos
        ' row i only while both queries return the same number of rows.
        Dim numeroDeRegistros As Integer = ods.NumeroDeRegistros(comando)
        ods.Fechar()

        Try
            ' Errors while filling are swallowed, leaving the combo with whatever names were added
            ' up to that point.
            For i = 0 To numeroDeRegistros - 1
                ComboBoxITEM.Items.Add(Produtos(i, 0))
            Next i
        Catch
        End Try

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Try
            Dim dados As Array
            dados = rotinas.CriaMatrizCampos("vendedores", "SELECT vendedor FROM vendedores WHERE id_assinante = " & Id_do_Assinante & " ORDER BY vendedor")
            ComboBoxVendedor.Items.Clear()
            For i = 0 To dados.Length - 1
                ComboBoxVendedor.Items.Add(dados(i, 0))
            Next i

        Catch ex As Exception
        End Try

        Try
            ' Throws when there are no sellers, and the error is ignored, leaving the seller box
            ' empty.
            ComboBoxVendedor.SelectedIndex = 0
        Catch ex As Exception

        End Try

        LabelCliente.Text = xProp


    End Sub

    ''' <summary>
    ''' Reloads the product table and resizes every row array to the current product count,
    ''' keeping the rows already in the list. A read error on a column leaves that cell empty and
    ''' moves on.
    ''' </summary>
    Private Sub CarregaVetores()

        Dim np As Integer

        Dim j As Integer
        Dim comandoSelect As String

        Dim odDados As New ClasseOleDb
        odDados.Abrir()

        Try
            comandoSelect = "SELECT * FROM petshop  WHERE id_assinante = " & Id_do_Assinante & "  ORDER BY PRODUTO"
            np = odDados.NumeroDeRegistros(comandoSelect)

            ' Produtos is rebuilt without Preserve, so its contents are fully replaced. It and the
            ' row arrays get np + 1 slots, with indexes 0 to np.
            ReDim Produtos(0 To np, 0 To 6)
            ReDim Preserve Unidades(0 To np)
            ReDim Preserve Item(0 To np)
            ReDim Preserve Preco(0 To np)
            ReDim Preserve Parcial(0 To np)
            ReDim Preserve SubTotal(0 To np)
            ReDim Preserve Estoque(0 To np)
            ReDim Preserve Codigo(0 To np)
            ReDim Preserve xCodigo_Item(0 To np)

            ' Row j of Produtos takes the jth record of the same ordered query used for the count.
            odDados.AtivaRdrRegistro(comandoSelect)
            For j = 0 To np - 1
                odDados.rdrRegistro.Read()
                Try
                    Produtos(j, 0) = odDados.rdrRegistro.Item("PRODUTO")
                Catch ex As Exception

                End Try

                Try
                    Produtos(j, 1) = odDados.rdrRegistro.Item("PRECO_VENDA")
                Catch ex As Exception

                End Try
                Try
                    Produtos(j, 2) = odDados.rdrRegistro.Item("Codigo_Item")
                Catch ex As Exception

                End Try

                Try
                    Produtos(j, 3) = odDados.rdrRegistro.Item("CodigoDeBarra")
                Catch ex As Exception

                End Try
                Try
                    Produtos(j, 4) = odDados.rdrRegistro.Item("Estoque")
                Catch ex As Exception


                End Try
                Try
                    Produtos(j, 5) = odDados.rdrRegistro.Item("Preco_Compra")

                Catch ex As Exception


                End Try
            Next
        Catch ex As Exception

        End Try
        odDados.Fechar()



    End Sub


    ''' <summary>
    ''' Recomputes the partial on every units change, for example 2 × 12.50 gives "25.00". Text that
    ''' is not numeric leaves the previous partial in place.
    ''' </summary>
    Private Sub TextBoxUNIDADE_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxUNIDADE.TextChanged
        Try
            TextBoxPARCIAL.Text = Format(CDbl(TextBoxUNIDADE.Text) * CDbl(TextBoxUNITARIO.Text), "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same calculation as the units handler, run by AdicionarItemALista when units were already
    ''' entered.
    ''' </summary>
    Private Sub FormataParcial()
        Try
            TextBoxPARCIAL.Text = Format(CDbl(TextBoxUNIDADE.Text) * CDbl(TextBoxUNITARIO.Text), "#,##0.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBoxITEM_Click(sender As System.Object, e As System.EventArgs) Handles ComboBoxITEM.Click
        PoemValores()
    End Sub

    ''' <summary>
    ''' Enter in the item combo or the three value boxes adds the current item. If nothing is
    ''' selected and the typed text reads as a positive number, it is matched exactly against the
    ''' barcode column first.
    ''' </summary>
    Private Sub ComboBoxITEM_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxITEM.KeyPress, TextBoxPARCIAL.KeyPress, TextBoxTOTAL.KeyPress, TextBoxUNITARIO.KeyPress

        If e.KeyChar = Chr(13) Then
            If ComboBoxITEM.SelectedIndex = -1 Then
                If Val(ComboBoxITEM.Text) > 0 Then
                    For i As Integer = 0 To ComboBoxITEM.Items.Count - 1
                        If Produtos(i, 3) = ComboBoxITEM.Text Then
                            ' Setting SelectedIndex raises SelectedIndexChanged, which runs
                            ' PoemValores, so price and partial are filled before the line is
                            ' added.
                            ComboBoxITEM.SelectedIndex = i
                            ComboBoxITEM.SelectionStart = 0
                            ComboBoxITEM.SelectionLength = ComboBoxITEM.Text.Length
                            Exit For
                        End If
                    Next
                End If
            End If
            AdicionarItemALista()
        End If


    End Sub

    ''' <summary>
    ''' Both this and the Click handler run PoemValores, so the price boxes follow every change of
    ''' product.
    ''' </summary>
    Private Sub ComboBoxITEM_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxITEM.SelectedIndexChanged

        PoemValores()

    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Change equals received minus total, for example 50 minus 37.50 gives "12.50". It is cleared
    ''' when either value is not numeric.
    ''' </summary>
    Private Sub TextBoxRECEBIDO_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxRECEBIDO.TextChanged
        Try
            TextBoxTROCO.Text = Format(CDbl(TextBoxRECEBIDO.Text) - CDbl(TextBoxTOTAL.Text), "#,##0.00")
        Catch ex As Exception
            TextBoxTROCO.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' CarregaVetores rereads Produtos so the stock shown for later picks includes this sale. The
    ''' rows still in the list keep their entries in the row arrays.
    ''' </summary>
    Private Sub BtnVender_Click(sender As System.Object, e As System.EventArgs) Handles BtnVender.Click
        Vender()
        CarregaVetores()
    End Sub

    ''' <summary>
    ''' Puts the customer from the constructor back into the label and CodigoRegComprador.
    ''' </summary>
    Private Sub ToolStripButtonSelecionarCliente_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonSelecionarCliente.Click
        Try
            LabelCliente.Text = xProp
            CodigoRegComprador = xCodProp
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Copies the report without the customer header (cliente False) to the clipboard.
    ''' </summary>
    Private Sub btnListaDeVendas_Click(sender As System.Object, e As System.EventArgs) Handles btnListaDeVendas.Click
        Try

            Clipboard.SetText(ListaDeVendas(False))
            MsgBox("Copiado lista de vendas para a memória." & vbNewLine & "Utilize [Ctrl/V] para colar o texto.", , "Lista de Vendas")
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

End Class

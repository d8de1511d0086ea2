''' <summary>
''' Maintains one pet shop product record through a Windows form, either creating it or editing the
''' row chosen by the item code passed to the constructor. On load it fills the supplier list, reads
''' the default margin settings from a two-line file, and then either loads the existing row or
''' clears the fields and applies those defaults. The supplier combo box and the supplier code box
''' are kept in step through a shared two-column array of names and codes. Typing a purchase price
''' recalculates the sale price from the margin. Saving builds an INSERT or an UPDATE according to
''' the action string.
''' </summary>
Public Class FormpetshopCadastro2

    Dim rotinas As New ClasseRotinasDiversas
    Dim ValPadrao() As String
    ''' <summary>
    ''' Two-dimensional array filled by CarregaMatriz: column 0 holds the supplier name and column 1
    ''' its code, one row per supplier.
    ''' </summary>
    Dim xFornecedorECodigo As Array
    Dim strValorCodProduto As String = ""
    ''' <summary>
    ''' Chooses both the load path and the SQL built on save; the shown code tests for "EDITAR" and
    ''' "ADICIONAR".
    ''' </summary>
    Dim acao As String = ""

    Public Sub New(ByVal id As Integer, ByVal Cad_Edita As String)

        InitializeComponent()
        ' The integer id is stored as its text form, which is concatenated directly into the
        ' SELECT and UPDATE filters.
        strValorCodProduto = id
        acao = Cad_Edita

    End Sub
    Private Sub FormpetshopCadastro2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaMatriz()

        ' The built-in defaults come first, so they stay in place when the settings file is
        ' missing or unreadable.
        ReDim ValPadrao(1)
        ValPadrao(0) = "VENDA"
        ValPadrao(1) = "35"
        Dim x As Short
        x = FreeFile()
        Try
            ' If opening or reading fails, the catch closes the handle and keeps whatever was
            ' already assigned; if only the first line was read, the mode comes from the file and
            ' the margin stays at 35.
            FileOpen(x, My.Application.Info.DirectoryPath & "\Arquivos\SVT\MargemLucro.SVT",
                 OpenMode.Input)

            ValPadrao(0) = LineInput(x)
            ValPadrao(1) = LineInput(x)

            FileClose(x)
        Catch ex As Exception
            FileClose(x)
        End Try
        ' Any mode other than VENDA or COMPRA falls back to VENDA.
        ValPadrao(0) = IIf(ValPadrao(0) = "VENDA" Or ValPadrao(0) = "COMPRA", ValPadrao(0), "VENDA")
        ' The margin must lie strictly between 0 and 100, otherwise it becomes 35. For example,
        ' "120" and "abc" (Val gives 0) both become "35", while "40" is kept.
        ValPadrao(1) = IIf((Val(ValPadrao(1)) > 0) And (Val(ValPadrao(1)) < 100), ValPadrao(1), "35")

        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            LimparTela()
            CALCULOComboBox.Text = ValPadrao(0)
            LucroTextBox.Text = ValPadrao(1)
        End If
    End Sub
    Private Sub LimparTela()
        ProdutoTextBox.Text = ""
        CodigoDeBarraTextBox.Text = ""
        Preco_CompraTextBox.Text = ""
        Preco_VendaTextBox.Text = ""
        EstoqueTextBox.Text = ""

    End Sub
    Private Sub PreencherCampos()
        ' With no item code there is no row to load, so the fields keep their designer values.
        If strValorCodProduto = "" Then Exit Sub
        Dim banco As New ClasseOleDb
        banco.Abrir()
        Try
            Dim str1 As String
            str1 = "SELECT * FROM petshop WHERE id_assinante = " & Id_do_Assinante &
                " AND Codigo_Item = " & strValorCodProduto
            banco.AtivaRdrRegistro(str1)
            ' Only the first row returned is used. If there is none, reading the fields throws and
            ' the error message box is shown instead.
            banco.rdrRegistro.Read()

            ProdutoTextBox.Text = banco.rdrRegistro.Item("Produto").ToString
            CodigoDeBarraTextBox.Text = banco.rdrRegistro.Item("CodigoDeBarra").ToString
            ' The date is converted back from its stored form with DesinverteData before CDate,
            ' mirroring the DataInvertida call used when saving.
            DataDateTimePicker.Value = CDate(rotinas.DesinverteData(banco.rdrRegistro.Item("Data").ToString))
            Preco_CompraTextBox.Text = banco.rdrRegistro.Item("Preco_Compra").ToString
            ' Setting the code fires its TextChanged handler, which looks up the supplier name;
            ' the stored name is then assigned explicitly on the next lines.
            Codigo_FornecedorTextBox.Text = banco.rdrRegistro.Item("Codigo_Fornecedor").ToString
            Preco_VendaTextBox.Text = banco.rdrRegistro.Item("Preco_Venda").ToString
            EstoqueTextBox.Text = banco.rdrRegistro.Item("Estoque").ToString
            LucroTextBox.Text = banco.rdrRegistro.Item("Lucro").ToString
            CALCULOComboBox.Text = banco.rdrRegistro.Item("Calculo").ToString
            FORNECEDORComboBox.Text = banco.rdrRegistro.Item("Fornecedor").ToString
        Catch ex As Exception
            MsgBox(ex.ToString(), , "Erro ao carregar campos")
        End Try
        banco.Fechar()
    End Sub

    Private Sub CarregaMatriz()

        ' The loaded array is kept in the field so the later lookups in both directions reuse it
        ' without querying again.
        xFornecedorECodigo = rotinas.CriaMatrizCampos("fornecedores",
                                                     "SELECT Fornecedor, Codigo_Fornecedor FROM fornecedores")
        FORNECEDORComboBox.Items.Clear()
        ' The array has two columns, so half its Length is the number of rows. For example, 6
        ' elements give rows 0 to 2.
        For Y As Integer = 0 To xFornecedorECodigo.Length / 2 - 1
            Try
                FORNECEDORComboBox.Items.Add(xFornecedorECodigo(Y, 0))
            Catch ex As Exception
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Finds the first row whose code equals the code box and shows that supplier's name. When
    ''' nothing matches, the combo box is left empty.
    ''' </summary>
    Private Sub AcertaCombofornecedor()

        FORNECEDORComboBox.Text = ""

        Try
            For Y As Integer = 0 To xFornecedorECodigo.Length / 2 - 1
                If xFornecedorECodigo(Y, 1) = Codigo_FornecedorTextBox.Text Then
                    FORNECEDORComboBox.Text = xFornecedorECodigo(Y, 0)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every repaint, so the combo box keeps matching the code box even after other code
    ''' changes either control.
    ''' </summary>
    Private Sub FormpetshopCadastro_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        AcertaCombofornecedor()

    End Sub

    Private Sub Codigo_ItemTextBox_TextChanged(sender As Object, e As EventArgs)
        If Codigo_FornecedorTextBox.Text.Length = 0 Then
            FORNECEDORComboBox.SelectedIndex = -1
            FORNECEDORComboBox.Text = ""
        End If
    End Sub
    Private Sub CalcularLucro()
        Try

            If Preco_CompraTextBox.Text.Length <> 0 Then Exit Sub
            If CALCULOComboBox.Text = "VENDA" Then
                LucroTextBox.Text = FormatNumber(100 * (Preco_VendaTextBox.Text - Preco_CompraTextBox.Text) / Preco_VendaTextBox.Text,
                    2)
            Else
                LucroTextBox.Text = FormatNumber(100 * (Preco_VendaTextBox.Text - Preco_CompraTextBox.Text) / Preco_CompraTextBox.Text,
                    2)

            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CalcularPrecoDeVenda()
        Try
            If Preco_CompraTextBox.Text.Length = 0 Then Exit Sub
            If LucroTextBox.Text.Length = 0 Then Exit Sub
            If LucroTextBox.Text = 0 Then Exit Sub
            ' The margin is typed as a percentage, so 35 becomes 0.35. Text that is not numeric
            ' throws and is silently ignored by the catch.
            Dim Lucro As Double = LucroTextBox.Text / 100


            If CALCULOComboBox.Text = "VENDA" Then
                ' Under VENDA the margin is a share of the sale price, so a value of 1 or more
                ' would make the divisor zero or negative.
                If Lucro >= 1 Then

                    MsgBox("O valor máximo para a margem de lucro é 99%")
                    Exit Sub
                End If

                ' Example: a purchase price of 65 with a 35% margin gives 65 / 0.65 = 100.
                Preco_VendaTextBox.Text = Preco_CompraTextBox.Text / (1 - Lucro)
            Else
                ' Under COMPRA the margin is a markup on cost, so 65 with 35% gives 65 * 1.35 =
                ' 87.75.
                Preco_VendaTextBox.Text = Preco_CompraTextBox.Text * (1 + Lucro)

            End If
            Preco_VendaTextBox.Text = FormatNumber(Preco_VendaTextBox.Text, 2)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnSalvarPadrao_Click(sender As System.Object, e As System.EventArgs) Handles btnSalvarPadrao.Click
        ' Overwrites the settings file with the mode on the first line and the margin on the
        ' second, the same order the Load handler reads them. The values are not checked here; the
        ' checks in Load replace invalid ones on the next open.
        Dim q As New System.IO.StreamWriter(My.Application.Info.DirectoryPath &
            "\Arquivos\SVT\MargemLucro.SVT")
        Dim W As String = ""
        W += CALCULOComboBox.Text & vbNewLine
        W += LucroTextBox.Text

        q.Write(W)
        q.Close()
    End Sub
    Private Sub Preco_CompraTextBox_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Preco_CompraTextBox.KeyPress
        ' The typed character is replaced by the character whose code NumeroEVirgula returns for
        ' this key event.
        e.KeyChar = Chr(rotinas.NumeroEVirgula(e))

    End Sub
    Private Sub Preco_CompraTextBox_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preco_CompraTextBox.TextChanged
        CalcularPrecoDeVenda()
    End Sub
    Private Sub Codigo_FornecedorTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codigo_FornecedorTextBox.TextChanged
        AcertaCombofornecedor()
    End Sub
    Private Sub FORNECEDORComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FORNECEDORComboBox.SelectedIndexChanged
        AcertaCodigo_Fornecedor()
    End Sub

    ''' <summary>
    ''' Works in the opposite direction from AcertaCombofornecedor: it copies the code of the first
    ''' supplier whose name matches the combo text. Writing the code box then fires its TextChanged
    ''' handler, which sets the same name back in the combo.
    ''' </summary>
    Private Sub AcertaCodigo_Fornecedor()
        Try
            For Y As Integer = 0 To xFornecedorECodigo.Length / 2 - 1
                If xFornecedorECodigo(Y, 0) = FORNECEDORComboBox.Text Then

                    Codigo_FornecedorTextBox.Text = xFornecedorECodigo(Y, 1)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SalvarAlteracoes()
    End Sub
    ''' <summary>
    ''' Returns True only when the command runs successfully, so btnOk2 closes the form only after a
    ''' successful save.
    ''' </summary>
    Private Function SalvarAlteracoes() As Boolean
        SalvarAlteracoes = False

        ' A supplier code is required, and this check runs before any connection is opened.
        If Codigo_FornecedorTextBox.Text.Length = 0 Then
            MsgBox("Selecione um fornecedor")
            Exit Function
        End If

        Dim banco As New ClasseOleDb
        banco.Abrir()
        Try
            Dim str1 As String
            If acao = "ADICIONAR" Then
                str1 = "INSERT INTO petshop ("
                str1 &= "id_assinante, Produto, Codigo_Fornecedor, CodigoDeBarra, Data, Preco_Compra, Preco_Venda, Estoque, Lucro, Calculo, Fornecedor"
                str1 &= ") VALUES ("
                str1 &= Id_do_Assinante.ToString & ", " 'id_assinante
                ' Every value, numeric columns included, is written as a quoted text literal after
                ' passing through SanitizaCampo.
                str1 &= "'" & rotinas.SanitizaCampo(ProdutoTextBox.Text) & "', " 'Produto
                str1 &= "'" & rotinas.SanitizaCampo(Codigo_FornecedorTextBox.Text) & "', " 'Codigo_Fornecedor
                str1 &= "'" & rotinas.SanitizaCampo(CodigoDeBarraTextBox.Text) & "', " 'CodigoDeBarra
                str1 &= "'" & rotinas.SanitizaCampo(rotinas.DataInvertida(DataDateTimePicker.Value.ToShortDateString(), False)) & "', "
                str1 &= "'" & rotinas.SanitizaCampo(Preco_CompraTextBox.Text) & "', " 'Preco_Compra
                str1 &= "'" & rotinas.SanitizaCampo(Preco_VendaTextBox.Text) & "', " 'Preco_Venda
                str1 &= "'" & rotinas.SanitizaCampo(EstoqueTextBox.Text) & "', " 'Estoque
                str1 &= "'" & rotinas.SanitizaCampo(LucroTextBox.Text) & "', " 'Lucro
                str1 &= "'" & rotinas.SanitizaCampo(CALCULOComboBox.Text) & "', " 'Calculo
                str1 &= "'" & rotinas.SanitizaCampo(FORNECEDORComboBox.Text) & "' " 'Fornecedor
                str1 &= ")"
                banco.ComandoSQL = str1
            ElseIf acao = "EDITAR" Then
                str1 = "UPDATE petshop SET "
                str1 &= "Produto = '" & rotinas.SanitizaCampo(ProdutoTextBox.Text) & "', "
                str1 &= "CodigoDeBarra = '" & rotinas.SanitizaCampo(CodigoDeBarraTextBox.Text) & "', "
                str1 &= "Data = '" & rotinas.SanitizaCampo(rotinas.DataInvertida(DataDateTimePicker.Value.ToShortDateString(), False)) & "', "
                str1 &= "Preco_Compra = '" & rotinas.SanitizaCampo(Preco_CompraTextBox.Text) & "', "
                str1 &= "Codigo_Fornecedor = '" & rotinas.SanitizaCampo(Codigo_FornecedorTextBox.Text) & "', "
                str1 &= "Preco_Venda = '" & rotinas.SanitizaCampo(Preco_VendaTextBox.Text) & "', "
                str1 &= "Estoque = '" & rotinas.SanitizaCampo(EstoqueTextBox.Text) & "', "
                str1 &= "Lucro = '" & rotinas.SanitizaCampo(LucroTextBox.Text) & "', "
                str1 &= "Calculo = '" & rotinas.SanitizaCampo(CALCULOComboBox.Text) & "', "
                str1 &= "Fornecedor = '" & rotinas.SanitizaCampo(FORNECEDORComboBox.Text) & "' "
                ' The update is limited to the current subscriber and to the item code received by
                ' the constructor.
                str1 &= " WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Item = " & strValorCodProduto
                banco.ComandoSQL = str1
            End If
            banco.CriaComandoSQL()
            If banco.ExecutaSQL = True Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", , "Pet Shop - Cadastro")

                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", , "Pet Shop - Cadastro")
                End If
                SalvarAlteracoes = True

            Else

                MsgBox("Falha ao executar comando.")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        ' The connection is closed after the Try block, whether the command succeeded, failed or
        ' raised an exception.
        banco.Fechar()

    End Function
    Private Sub Preco_CompraTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preco_CompraTextBox.Leave
        ' An empty price or stock field becomes "0" when focus leaves it, so the saved record
        ' holds a number instead of an empty string.
        If Preco_CompraTextBox.Text.Length = 0 Then Preco_CompraTextBox.Text = "0"
    End Sub
    Private Sub Preco_VendaTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preco_VendaTextBox.Leave
        If Preco_VendaTextBox.Text.Length = 0 Then Preco_VendaTextBox.Text = "0"
    End Sub
    Private Sub EstoqueTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles EstoqueTextBox.Leave
        If EstoqueTextBox.Text.Length = 0 Then EstoqueTextBox.Text = "0"
    End Sub
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
    Private Sub btnOk2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk2.Click
        If SalvarAlteracoes() Then
            Me.Close()
        End If

    End Sub
End Class

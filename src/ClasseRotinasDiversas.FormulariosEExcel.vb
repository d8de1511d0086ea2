Imports NorroRio.Parametros
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Resources
Imports System.Io


Partial Public Class ClasseRotinasDiversas

    ''' <summary>
    ''' Matches on the Name property, not on the instance, so any open form whose Name equals
    ''' frm.Name counts, even a different object of the same form class. It returns True as soon as
    ''' the count of such forms is at least one.
    ''' </summary>
    Public Function isOpened(ByVal frm As Form) As Boolean
        Dim listaDeForms As FormCollection = New FormCollection()
        listaDeForms = Application.OpenForms()

        Dim formencontrado As Form

        'buscando por objeto
        Dim qtdFormAberto As Integer
        qtdFormAberto = 0
        ' Walks every form in the application's open-forms collection and counts the name matches.
        ' Only whether the count is above zero matters to the result.
        For Each formencontrado In listaDeForms
            If formencontrado.Name = frm.Name Then
                qtdFormAberto += 1
            End If
        Next
        Return IIf(qtdFormAberto > 0, True, False)
    End Function
    ''' <summary>
    ''' Returns True only when no open form shares frm's name, meaning the caller may go on and show
    ''' it. When a match exists, the result stays False; it can show a warning and then calls Focus
    ''' on the frm passed in, which may not be the open one.
    ''' </summary>
    Public Function JaAberto(ByVal frm As Form, ByVal msg As Boolean)

        Dim result As Boolean = False
        Try
            If Not isOpened(frm) Then
                result = True
            Else
                If msg = True Then
                    MsgBox("Formulário já aberto")
                End If
                frm.Focus()
            End If
        Catch ex As Exception
            ' Any exception is shown in a message box and leaves the result False.
            MsgBox(ex.ToString, , "Ralsanex")
        End Try

        Return result

    End Function
    ''' <summary>
    ''' Uses the same name check as JaAberto but acts on it directly. It shows frm when no form with
    ''' that name is open; otherwise it can warn and focuses frm.
    ''' </summary>
    Public Sub AbrirFormulario(ByVal frm As Form, ByVal msg As Boolean)
        Try
            If Not isOpened(frm) Then
                frm.Show()

            Else
                If msg = True Then
                    MsgBox("Formulário já aberto")
                End If
                frm.Focus()
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, , "Ralsanex")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the rtf column of the row named 'Cabeçalho' in impressos for the current
    ''' Id_do_Assinante. It then turns every ¨ back into an apostrophe and every ~ back into a
    ''' backslash, so a stored "¨x~par" comes back as "'x\par".
    ''' </summary>
    Public Function RetornaTextoCabecalho() As String
        Dim comSql As New ClasseOleDb
        Dim sql As String
        comSql.Abrir()
        sql = "SELECT rtf FROM impressos WHERE id_assinante = " & Id_do_Assinante & " AND nome = 'Cabeçalho'"
        ' Opening the reader sits outside the Try, so a failure here goes up to the caller instead
        ' of to the message box below.
        comSql.AtivaRdrRegistro(sql)
        ' The result of Read is not checked. Any failure while reading the column falls to the
        ' Catch, which closes the connection, shows the error and returns the empty string.
        comSql.rdrRegistro.Read()
        Dim TextoRTF As String = ""
        Try

            TextoRTF = comSql.rdrRegistro.Item("rtf").ToString
            ' The connection is closed before the replacements, so the success path and the Catch
            ' path both end with Fechar.
            comSql.Fechar()
            TextoRTF = Replace(TextoRTF, "¨", "'")
            TextoRTF = Replace(TextoRTF, "~", "\")
        Catch ex As Exception
            comSql.Fechar()
            MsgBox(ex.ToString, , "Texto rtf Cabeçalho")
        End Try

        Return TextoRTF
    End Function

    'Exportar tabelas
    Public Sub DataGridParaExcel(ByRef xDataGrid As DataGridView)
        ' The wait cursor stays on until the end of the method, for both the success path and the
        ' caught-error path.
        Cursor.Current = Cursors.WaitCursor

        Dim x, y As Integer
        ' The Excel instance starts here, before the row check, which is why the empty-grid branch
        ' must Quit it.
        Dim XlsApp As New Microsoft.Office.Interop.Excel.Application

        If xDataGrid.Rows.Count > 0 Then
            Try

                ' Adding a workbook gives Cells an active sheet to write to.
                XlsApp.Application.Workbooks.Add(Type.Missing)
                For i As Integer = 1 To xDataGrid.Columns.Count
                    ' Excel cells are 1-based while grid columns are 0-based, so heading i comes
                    ' from column i - 1 and row 1 holds only headings.
                    XlsApp.Cells(1, i) = xDataGrid.Columns(i - 1).HeaderText
                Next

                For y = 0 To xDataGrid.Rows.Count - 1
                    'A linha nova da grade, quando há, fica fora
                    If xDataGrid.Rows(y).IsNewRow Then Exit For
                    For x = 0 To xDataGrid.Columns.Count - 1
                        ' Grid row y goes to sheet row y + 2 below the headings. For example, grid
                        ' cell (0, 0) lands in A2. Convert.ToString turns a Nothing value into an
                        ' empty cell.
                        XlsApp.Cells(y + 2, x + 1) = Convert.ToString(xDataGrid.Rows(y).Cells(x).Value)

                    Next
                Next
                XlsApp.Columns.AutoFit()
                ' On success Excel is left open and visible for the user instead of being quit.
                XlsApp.Visible = True                                            'Exibe o excel para o usuário
            Catch ex As Exception
                MessageBox.Show("Erro : " & ex.Message)
                ' On error the half-filled instance is quit so no hidden Excel process stays
                ' behind.
                XlsApp.Quit()
            End Try
        Else
            XlsApp.Quit()
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Builds an HTML table as one string and writes it to planilha.xls in the application folder,
    ''' then opens that file with ExecutarArquivo. Headings here come from column Name, not
    ''' HeaderText.
    ''' </summary>
    Public Sub DataGridParaExcel_antigo(ByRef xDataGrid As DataGridView)

        ' An empty grid ends the method with a notice, and no file is written.
        If xDataGrid.RowCount < 1 Then
            MsgBox("A pesquisa está vazia.", MsgBoxStyle.Information, "Exportar tabela para Excel")
            Exit Sub
        End If

        Dim arquivo As System.IO.StreamWriter
        Dim y As Integer, x As Integer, valor As String

        'Inicio do texto para o HTML
        Dim conteudo As String = _
            "<table>" & vbCrLf & _
            "<tr>" & vbCrLf


        valor = ""

        'Cria a linha do cabeçalho
        Cursor.Current = Cursors.WaitCursor
        For x = 0 To xDataGrid.ColumnCount - 1
            'determinando a legenda de cada coluna
            valor = xDataGrid.Columns.Item(x).Name
            conteudo = conteudo _
                & "<td>" & TransformaHtml(valor) & "</td>" & vbCrLf
        Next

        'Cria as logo abaixo do cabeçalho
        conteudo = conteudo & "</tr>" & vbCrLf
        For y = 0 To xDataGrid.RowCount - 1
            conteudo = conteudo & "<tr>" & vbCrLf
            'determinando dados das linhas
            For x = 0 To xDataGrid.ColumnCount - 1
                Try
                    ' Because And does not short-circuit, valor.Length is evaluated for every
                    ' cell, not just date columns. A cell that is Nothing or cannot be turned into
                    ' a String therefore raises inside the Try and is written as an empty cell.
                    valor = xDataGrid.Rows(y).Cells(x).Value
                    ' Only columns whose Name matches DATA* with values shorter than 10 characters
                    ' go through DesinverteData. A 10-character value is written as it is.
                    If xDataGrid.Columns.Item(x).Name Like "DATA*" And valor.Length < 10 Then
                        valor = DesinverteData(valor)
                    End If
                Catch ex As Exception
                    valor = ""
                End Try

                conteudo = conteudo _
                    & "<td>" & TransformaHtml(valor) & "</td>" & vbCrLf
            Next
            ' Each data row is closed without a line break, unlike the heading row.
            conteudo = conteudo & "</tr>"
        Next

        'Fim do texto para o HTML
        conteudo = conteudo & "</table>"

        'Abrindo o arquivo de texto em HTML..
        arquivo = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls")

        'gravando os dados em HTML
        arquivo.Write(conteudo)

        'fechando o arquivo após a gravação
        arquivo.Close()

        'mostra a planilha no Excel
        ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls")

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes one row to acessos recording which form, user and action touched a record. It first
    ''' looks up Codigo_Formulario by the form name in tabela, then inserts with the current
    ''' subscriber, the time, the action code and xCodigoDoRegistro.
    ''' </summary>
    Public Sub gravar_acesso(ByVal tabela, ByVal xAcao, ByVal xCodigoDoRegistro)
        Dim comsql As New ClasseOleDb
        'Capturar o codigo do formulario
        Dim sql As String
        comsql.Abrir()
        ' Single quotes in the form name are doubled so the name stays inside the SQL string
        ' literal.
        sql = "SELECT Codigo_Formulario FROM formularios WHERE Formulario = '" & Replace(CStr(tabela), "'", "''") & "'"
        comsql.AtivaRdrRegistro(sql)
        comsql.rdrRegistro.Read()
        Try
            Dim cod_formulario As Integer

            ' The text is converted implicitly to Integer. A failed read or a non-numeric code
            ' lands in the Catch, so no access row is inserted.
            cod_formulario = comsql.rdrRegistro.Item(0).ToString
            ' The reader is closed and the connection reopened before the same object is reused to
            ' run the INSERT.
            comsql.rdrRegistro.Close()
            comsql.Fechar()
            comsql.Abrir()
            Dim codigo_acao As Integer
            codigo_acao = 0
            ' Exact matches map login to 0, ADICIONAR to 1, EDITAR to 2 and EXCLUIR to 3. Any
            ' other text keeps 0, so it is recorded the same way as a login.
            If xAcao = "login" Then codigo_acao = 0
            If xAcao = "ADICIONAR" Then codigo_acao = 1
            If xAcao = "EDITAR" Then codigo_acao = 2
            If xAcao = "EXCLUIR" Then codigo_acao = 3
            Dim data_hora As String
            ' Minute precision only; the seconds are dropped from the stored time.
            data_hora = Format(DateTime.Now(), "yyyy-MM-dd HH:mm")
            ' Id_do_Assinante, cod_formulario, codigo_acao and xCodigoDoRegistro go in unquoted,
            ' so xCodigoDoRegistro must already be numeric SQL text. Only the user code is quoted,
            ' with its apostrophes doubled.
            sql = "INSERT INTO acessos(id_assinante,Codigo_Formulario,data_hora,Cod_Usuario,acao,CodigoDoRegistro) VALUES (" & Id_do_Assinante & "," & _
            cod_formulario & ",'" & _
            data_hora & "','" & _
            Replace(strUsuarioCodigo, "'", "''") & "'," & _
            codigo_acao & "," & _
                xCodigoDoRegistro & ")"
            comsql.ComandoSQL = sql
            comsql.CriaComandoSQL()
            ' A False result only shows a message. The connection is closed in every branch
            ' afterwards.
            Dim resp_sql As Boolean = comsql.ExecutaSQL()
            If resp_sql = True Then

            Else
                MsgBox("Erro ao gravar acesso")
            End If
            comsql.Fechar()
        Catch ex As Exception
            comsql.Fechar()
            MsgBox(ex.ToString)
        End Try
    End Sub

    'este metodo recebe uma string sql e seus campos e valores...
    'formatados conforme sequencia abaixo e coloca numa string de retorno
    Public Function Tabela_str(ByVal sql As String) As String
        ' Runs sql and returns a fixed-width text table: one line of column names, then one line
        ' per row, with each cell padded by TamanhoFixo and followed by five spaces.
        Dim rtorno_funcao As String
        rtorno_funcao = ""
        Dim x As Integer = 0
        Dim valor As String
        valor = ""
        ' Holds indexes 0 to 20, so at most 21 columns fit. A 22nd column raises inside the Try,
        ' and the error is swallowed, returning the text built so far.
        Dim tamanho_campo(20) As Integer
        ' A fresh instance of this class supplies the TamanhoFixo and DesinverteData helpers.
        Dim oper As New ClasseRotinasDiversas
        Dim comsql As New ClasseOleDb
        'esta tabela temporaria de campos
        'serve pra qeu nao haja maior tamanho que tabela ao ser displayeda no text arena
        comsql.Abrir()
        Try


            comsql.AtivaRdrRegistro(sql)
            ' The heading line is written only after the first row is read, so a query with no
            ' rows returns an empty string.
            If comsql.rdrRegistro.Read Then
                For i As Integer = 0 To comsql.rdrRegistro.FieldCount - 1
                    ' Widths are chosen from the first pattern that matches: Data* 10, NOME* 20,
                    ' *ANIMAL* 10, END* 30, and 15 for everything else. NOMEANIMAL matches NOME*
                    ' first and gets 20, not 10.
                    If comsql.rdrRegistro.GetName(i).ToString Like "Data*" Then
                        tamanho_campo(i) = 10
                    ElseIf comsql.rdrRegistro.GetName(i).ToString Like "NOME*" Then
                        tamanho_campo(i) = 20
                    ElseIf comsql.rdrRegistro.GetName(i).ToString Like "*ANIMAL*" Then
                        tamanho_campo(i) = 10
                    ElseIf comsql.rdrRegistro.GetName(i).ToString Like "END*" Then
                        tamanho_campo(i) = 30
                    Else
                        tamanho_campo(i) = 15
                    End If

                    ' The heading is formatted with the same width as its column's values, so
                    ' headings and values share each column's width.
                    rtorno_funcao = rtorno_funcao & oper.TamanhoFixo(comsql.rdrRegistro.GetName(i).ToString, " ", tamanho_campo(i), "E") & "     "
                Next
                rtorno_funcao = rtorno_funcao & vbCrLf

                ' The first row has already been consumed by the Read above, so it is formatted
                ' here before the loop reads the rest.
                For i As Integer = 0 To comsql.rdrRegistro.FieldCount - 1
                    If comsql.rdrRegistro.GetName(i).ToString Like "Data*" Then
                        ' Columns whose name matches Data* go through DesinverteData before the
                        ' width is applied.
                        valor = oper.DesinverteData(comsql.rdrRegistro(i).ToString)
                    Else
                        valor = comsql.rdrRegistro(i).ToString
                    End If
                    valor = oper.TamanhoFixo(valor, " ", tamanho_campo(i), "E")
                    rtorno_funcao = rtorno_funcao & valor & "     "
                Next
                rtorno_funcao = rtorno_funcao & vbCrLf
                ' Each remaining row repeats the same per-column formatting as the first row.
                Do While comsql.rdrRegistro.Read
                    For i As Integer = 0 To comsql.rdrRegistro.FieldCount - 1
                        If comsql.rdrRegistro.GetName(i).ToString Like "Data*" Then
                            valor = oper.DesinverteData(comsql.rdrRegistro(i).ToString)
                        Else
                            valor = comsql.rdrRegistro(i).ToString
                        End If
                        valor = oper.TamanhoFixo(valor, " ", tamanho_campo(i), "E")
                        rtorno_funcao = rtorno_funcao & valor & "     "
                    Next

                    rtorno_funcao = rtorno_funcao & vbCrLf
                Loop
            End If
        Catch ex As Exception

        End Try

        ' Runs whether or not the query failed, because the Catch above is empty.
        comsql.Fechar()


        Return rtorno_funcao

    End Function



    ''' <summary>
    ''' Exports the rows of sql to the same planilha.xls as an HTML table. Headings come from
    ''' NomeCampo, and each data cell is a text input whose value is wrapped in braces. Columns are
    ''' read by position, so the query's first NomeCampo.Length columns must follow the order of
    ''' NomeCampo.
    ''' </summary>
    Public Sub SqlParaExcell(ByVal sql As String, ByVal NomeCampo() As String)
        Dim arquivo As System.IO.StreamWriter


        Dim conteudo As String = _
            "<table>" & vbCrLf & _
            "<tr>"

        Dim valor As String = ""

        Dim primeiro_nome As String = ""
        Dim click_duplo As String = ""
        For i As Integer = 0 To NomeCampo.Length - 1

            ' Heading cells get a gray background and white text; each name passes through
            ' TransformaHtml first.
            conteudo = conteudo & "<td bgcolor = 'gray'> <font color = 'white'> " & TransformaHtml(NomeCampo(i)) & " </font></td>" & vbCrLf

        Next
        conteudo = conteudo & "</tr>"
        click_duplo = "<td bgcolor = 'white'></td>"
        Dim comsql As New ClasseOleDb
        comsql.Abrir()
        Try
        comsql.AtivaRdrRegistro(sql)
        Do While comsql.rdrRegistro.Read
            conteudo = conteudo & "<tr>"

            For i As Integer = 0 To NomeCampo.Length - 1
                ' Each value is read by position i and passed through TransformaHtml before the
                ' cell is built.
                valor = comsql.rdrRegistro(i).ToString
                valor = TransformaHtml(valor)
                ' This white, size-10 cell is the default. The cases below replace it only when
                ' their condition holds, and otherwise it stays.
                click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 10 maxlength= 100  value = '{" & valor & "}'></td>"
                Select Case NomeCampo(i)
                    Case "Data"
                        ' Values of two characters or fewer, such as an empty one, keep the
                        ' default cell and are not converted.
                        If valor.Length > 2 Then

                            valor = DesinverteData(valor)
                            click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></td>"
                        End If
                    Case "Hora"
                        click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 3 maxlength= 4  value = '{" & valor & "}'></td>"
                    Case "Proprietário"
                        ' This checks the last of the NomeCampo positions in the same row. An "S"
                        ' there turns the owner cell red.
                        If comsql.rdrRegistro(NomeCampo.Length - 1).ToString = "S" Then
                            click_duplo = "<td bgcolor = 'red'><input type='text' name='xxx' size = 10 maxlength= 100 value = '{" & valor & "}'></td>"
                        End If

                    Case "Data_Vac_1"
                        ' The length check uses the raw reader value, while the conversion uses
                        ' the value already passed through TransformaHtml.
                        If comsql.rdrRegistro(i).ToString.Length > 2 Then
                            valor = DesinverteData(valor)
                            click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></td>"
                        End If
                    Case "Data_Vac_2"
                        If comsql.rdrRegistro(i).ToString.Length > 2 Then
                            valor = DesinverteData(valor)
                            click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></td>"
                        End If

                    Case "Data_Prox_Vac_1"
                        If comsql.rdrRegistro(i).ToString.Length > 2 Then
                            valor = DesinverteData(valor)
                            ' The converted date is compared with Today: past dates give red,
                            ' today gives yellow, later dates give green. A value that IsDate
                            ' rejects keeps the default white size-10 cell.
                            If IsDate(valor) AndAlso CDate(valor) < Today Then
                                click_duplo = "<td bgcolor = 'red'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"
                            End If
                            If IsDate(valor) AndAlso CDate(valor) = Today Then
                                click_duplo = "<td bgcolor = 'yellow'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"

                            End If
                            If IsDate(valor) AndAlso CDate(valor) > Today Then
                                click_duplo = "<td bgcolor = 'green'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"
                            End If
                        End If
                    Case "Data_Prox_Vac_2"
                        If comsql.rdrRegistro(i).ToString.Length > 2 Then
                            valor = DesinverteData(valor)
                            If IsDate(valor) AndAlso CDate(valor) < Today Then
                                click_duplo = "<td bgcolor = 'red'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"
                            End If
                            If IsDate(valor) AndAlso CDate(valor) = Today Then
                                click_duplo = "<td bgcolor = 'yellow'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"
                            End If
                            If IsDate(valor) AndAlso CDate(valor) > Today Then
                                click_duplo = "<td bgcolor = 'green'><font color = 'white'><input type='text' name='xxx' size = 7 maxlength=8  value = '{" & valor & "}'></font></td>"
                            End If
                        End If

                    Case "Pg"
                        ' The value is reread raw, skipping TransformaHtml. "S" gives blue and "N"
                        ' gives red; any other value keeps the default cell built from the
                        ' converted value.
                        valor = comsql.rdrRegistro(i).ToString

                        If valor = "S" Then
                            click_duplo = "<td bgcolor = 'blue'><input type='text' name='xxx' size = 1 maxlength= 1  value = '{" & valor & "}'></td>"

                        End If
                        If valor = "N" Then

                            click_duplo = "<td bgcolor = 'red'><input type='text' name='xxx' size = 1 maxlength= 1  value = '{" & valor & "}'></td>"
                        End If
                    Case "Tp"
                        valor = comsql.rdrRegistro(i).ToString

                        ' "S" is shown yellow; any other value, including empty, is shown white
                        ' with size 1.
                        If valor = "S" Then
                            click_duplo = "<td bgcolor = 'yellow'><input type='text' name='xxx' size = 1 maxlength= 1  value = '{" & valor & "}'></td>"
                        Else
                            click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 1 maxlength= 1  value = '{" & valor & "}'></td>"
                        End If

                    Case "Pr"
                        valor = comsql.rdrRegistro(i).ToString

                        click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 1 maxlength= 1  value = '{" & valor & "}'></td>"

                    Case "St"
                        valor = comsql.rdrRegistro(i).ToString

                        ' Codes 1, 2 and 3 map to red, yellow and green. Any other code keeps the
                        ' default size-10 white cell.
                        If valor = "1" Then
                            click_duplo = "<td bgcolor = 'red'><input type='text' name='xxx' size = 1 maxlength = 1  value = '{" & valor & "}'></td>"
                        End If
                        If valor = "2" Then
                            click_duplo = "<td bgcolor = 'yellow'><input type='text' name='xxx' size = 1 maxlength = 1  value = '{" & valor & "}'></td>"
                        End If
                        If valor = "3" Then
                            click_duplo = "<td bgcolor = 'green'><input type='text' name='xxx' size = 1 maxlength = 1  value = '{" & valor & "}'></td>"
                        End If
                    Case Else

                        click_duplo = "<td bgcolor = 'white'><input type='text' name='xxx' size = 10 maxlength= 100  value = '{" & valor & "}'></td>"

                End Select
                conteudo = conteudo & click_duplo
            Next

            conteudo = conteudo & "</tr>"
        Loop
        'Fim do texto para o HTML
        conteudo = conteudo & "</table>"
        Finally
        ' Finally closes the connection even on error. The exception still reaches the caller, so
        ' no file is written or opened in that case.
        comsql.Fechar()
        End Try
        'Abrindo o arquivo de texto em HTML..
        arquivo = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls")

        'gravando os dados em HTML
        arquivo.Write(conteudo)

        'fechando o arquivo após a gravação
        arquivo.Close()

        'mostra a planilha no Excel
        ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\planilha.xls")

    End Sub

    ''' <summary>
    ''' Counts the matches by restarting InStr one position past the last hit, so overlapping
    ''' matches count. For "aa" in "aaa", the search finds positions 1 and 2, then 0, giving 2.
    ''' </summary>
    Public Function TotalNaString(ByVal Caractere As String, ByVal Texto As String) As Integer
        Dim b As Integer, c As Integer
        b = 0
        c = 0
        Try
            Do
                b = InStr(b + 1, Texto, Caractere)
                If b > 0 Then c = c + 1
            Loop While b > 0
        Catch ex As Exception

        End Try
        TotalNaString = c
    End Function

    Public Function DiaDaSemana(ByVal xData As Date) As String

        Dim dia_da_semana As String = ""
        Try
            ' Maps the .NET DayOfWeek to the Portuguese day name; the result stays an empty string
            ' only if no case matches.
            Select Case xData.DayOfWeek
                Case DayOfWeek.Sunday
                    dia_da_semana = "Domingo"
                Case DayOfWeek.Monday
                    dia_da_semana = "Segunda Feira"
                Case DayOfWeek.Tuesday
                    dia_da_semana = "Terça Feira"
                Case DayOfWeek.Wednesday
                    dia_da_semana = "Quarta Feira"
                Case DayOfWeek.Thursday
                    dia_da_semana = "Quinta Feira"
                Case DayOfWeek.Friday
                    dia_da_semana = "Sexta Feira"
                Case DayOfWeek.Saturday
                    dia_da_semana = "Sábado"
            End Select

        Catch ex As Exception

        End Try

        Return dia_da_semana
    End Function
    ''' <summary>
    ''' Busy-waits by polling Now until segundos have passed, which keeps the calling thread, and a
    ''' UI thread's repainting, occupied the whole time. With zero or negative seconds, the loop
    ''' runs about once and returns.
    ''' </summary>
    Public Sub DaUmTempo(ByVal segundos As Integer)
        Dim today1 As Date
        Dim today2 As Date
        today2 = Now
        today2 = today2.AddSeconds(segundos)
        ' today1 starts at the minimum Date, so the loop body always runs at least once.
        While today1 < today2
            today1 = Now
        End While
    End Sub

    Public Function ListaDeCampos(ByVal Pasta As String) As String()
        Dim AllDocumentFiles() As String = {"Codigo_Proprietario", "NOMECOMPLETO", "NOMEANIMAL", _
                                             "SEXO", "NASCDIA", "NASCMES", _
                                             "NASCANO", _
                                             "ESPECIE", "RACA", "PESO", "PELAGEM", "IDENTIFICACAO", _
                                             "DataAlteracao", "RelatorioClinico", "DataRetorno", "RETORNOPARA", _
                                             "UltimaVacina1", "ProximaVacina1", "DataDaUltimaVacina1", "DataDaProximaVacina1", _
                                             "UltimaVacina2", "ProximaVacina2", "DataDaUltimaVacina2", "DataDaProximaVacina2", _
                                             "RelatorioDevacinas", "RelatorioBanhoTosa", "RelatorioHospedagem", _
                                             "HospedagemEntrada", "HospedagemSaida", "VacinaAplicadaDomicilio", "OBITO", _
                                             "FotoAnimal"}
        ' Only the exact text "animais" returns the field list. Any other folder gets an empty
        ' array, not Nothing, so callers can loop over it without a null check.
        Select Case Pasta
            Case "animais"
                ListaDeCampos = AllDocumentFiles
            Case Else
                ListaDeCampos = {}
        End Select


    End Function

End Class

' Lists the subscriber's grooming appointments from bthorarios for a chosen period in
' DataGridView1, and offers per-day reminders, bookings, edits, deletions, a printable report, a
' client sheet and a paid total. The private key strSelecionarPor drives every query.
' SelecionarSemIntermediario turns the key into a date range plus an optional groomer or owner
' filter, binds the grid and calls AcertaDataTranspStatus to reformat the cells; the navigation
' buttons and the selection dialog rewrite the key and call it again. Dialogs that change data are
' followed by DaUmTempo and a reload. Setting LabelData.Text loads that day's reminder into two
' text boxes, which the report reads for its per-day lines, and the handlers read grid columns by
' position, so they all depend on the SELECT column order.
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class FormBtListagem
    ''' <summary>
    ''' Selection key: a type character (d, s, m, 6 or a), then the eight-character date made by
    ''' DataInvertida, then optionally a tenth character and a numeric code from position 11. A "c"
    ''' in position 10 makes the code an owner code, and any other tenth character makes it a
    ''' groomer code. SelecionarSemIntermediario, SelecionarProximoOuAnterior and
    ''' btnFinanceiro_Click parse the key, and the report puts it verbatim into its output file
    ''' name.
    ''' </summary>
    Private strSelecionarPor As String
    ''' <summary>
    ''' Flags reset and set on every load to record which kind of period the key selected.
    ''' SelTosador adds the groomer name to the status message, and SelDia decides whether LabelData
    ''' shows the key's own date or the first row's date.
    ''' </summary>
    Private SelTosador As Boolean
    Private SelDia As Boolean
    Private SelSemana As Boolean
    Private SelMes As Boolean
    Private SelSemestre As Boolean
    Private SelAno As Boolean
    ''' <summary>
    ''' Promotion flags per weekday, read from the first seven lines of PromocaoComissao.svt into
    ''' indices 0 to 6. EDiaDePromocao treats an entry as on only when its text is exactly "True".
    ''' Index 7 is never filled.
    ''' </summary>
    Private vProm(7) As String
    ''' <summary>
    ''' Commission percentage as text, taken from the ninth line of the configuration file, after
    ''' the seven flags and the description line.
    ''' </summary>
    Private vComissao As String
    ''' <summary>
    ''' Value charged per transport, taken from the tenth line of the configuration file. The report
    ''' multiplies it by the count of transported rows through CDbl, which reads it under the
    ''' current culture.
    ''' </summary>
    Private vValorTransp As String
    Private vDescProm As String

    ''' <summary>
    ''' Status text built by each load and by the reminder save, then shown in lblMensagem.
    ''' btnFinanceiro_Click also overwrites it without displaying it.
    ''' </summary>
    Private mensagem As String
    ''' <summary>
    ''' Date text handed to the selection dialog. btnSelecionar_Click refreshes it from LabelData
    ''' just before use.
    ''' </summary>
    Private DiaSelecionado As String

    ''' <summary>
    ''' Codes read from the grid's current row for the dialogs. They keep the last value sent, so a
    ''' failed read in btnSelecionar_Click passes the previous owner code again.
    ''' </summary>
    Private EnviaCodigoAnimal As String = ""
    Private EnviaCodigoProprietario As String = ""
    ''' <summary>
    ''' Public field. btnExcluir_Click declares a local with the same name, so deleting does not
    ''' change this field.
    ''' </summary>
    Public strCodigoDoRegistro As String = ""

    ''' <summary>
    ''' Starts on today's single-day view and loads the list before reading the promotion and
    ''' commission settings, which the list itself does not use. A missing configuration file leaves
    ''' those fields unset.
    ''' </summary>
    Private Sub FormBanhoTosaVisualiza_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        Dim X As Integer
        SelTosador = False
        ' "d" plus today's date in DataInvertida form makes a one-day key with no filter. The
        ' today button rebuilds the same key.
        strSelecionarPor = "d" & objRotinasDiversas.DataInvertida(Today.ToShortDateString, False)

        SelecionarSemIntermediario()

        'Carrega variaveis de arquivos de configuração:
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt") Then
            Dim strConfig As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt", System.Text.Encoding.Default)
            Try
                ' Reads exactly seven weekday flags. ReadLine returns Nothing past the end of the
                ' file, so in a shorter file Trim throws, the empty Catch swallows it, and the
                ' remaining flags stay unset.
                For X = 0 To 6 Step 1
                    vProm(X) = strConfig.ReadLine.Trim
                Next
            Catch ex As Exception
            End Try

            ' Kept apart from the flags so each block stops on its own. The three values are read
            ' in order, and the first missing line leaves that value and the later ones unset.
            Try
                vDescProm = strConfig.ReadLine.Trim 'Menssagem
                vComissao = strConfig.ReadLine.Trim
                vValorTransp = strConfig.ReadLine.Trim
            Catch ex As Exception
            End Try
            ' The reader is closed outside both Try blocks, so it is released even when a line was
            ' missing.
            strConfig.Close()
        End If
    End Sub


    Private Sub btnAgendar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgendar.Click, AgendarToolStripMenuItem.Click
        Dim objRotinasDiversas As New ClasseRotinasDiversas

        ' Checks permission to add to bthorarios and tells the user when refused. Agendar repeats
        ' the same check without a message, so the same-owner booking gives no feedback on
        ' refusal.
        If objRotinasDiversas.PodeCadastrar("bthorarios") = False Then
            MsgBox("Acesso não permitido")
            Exit Sub
        End If
        Agendar("ADICIONAR")


    End Sub

    Private Sub SelecionarSemIntermediario()
        Dim objClasseDiversas As New ClasseRotinasDiversas
        Dim strComando As String = ""
        ' Columns 0 to 13 are visible data, and 14 to 17 are the appointment, groomer, animal and
        ' owner codes. Handlers read cells by these positions (6 owner name, 8 value, 9 paid, 10
        ' transport, 12 status, 13 groomer), so inserting or reordering a column shifts them all.
        ' The tables are joined in the WHERE clause, so an appointment lacking a matching animal,
        ' client, breed or groomer is not listed.
        strComando = "SELECT " &
                     "bthorarios.Data, " &
                     "bthorarios.Hora, " &
                     "animais.NomeAnimal AS Animal, " &
                     "racas.Raca AS Raça, " &
                     "bthorarios.Procedimento, " &
                     "clientes.Fone, " &
                     "clientes.NomeCompleto AS Proprietário, " &
                     "clientes.Endereco AS Endereço, " &
                     "bthorarios.Credito AS 'R$', " &
                     "bthorarios.Pago AS Pg, " &
                     "bthorarios.Transporte AS Tp, " &
                     "bthorarios.Promocao AS Pr, " &
                     "bthorarios.Status AS St, " &
                     "tosadores.Tosador, " &
                     "bthorarios.Codigo_Horarios, " &
                     "tosadores.Codigo_Tosador, " &
                     "animais.Codigo_Animal, " &
                     "clientes.Codigo_Proprietario " &
                     "FROM  animais, bthorarios, clientes, racas, tosadores " &
                     "WHERE bthorarios.Codigo_Animal = animais.Codigo_Animal " &
                     "AND animais.Codigo_Proprietario = clientes.Codigo_Proprietario " &
                     "AND animais.Codigo_raca = racas.Codigo_raca " &
                     "AND bthorarios.Codigo_Tosador = tosadores.Codigo_Tosador "

        Dim vMatriz(2) As String
        SelTosador = False
        SelDia = False
        SelSemana = False
        SelMes = False
        SelAno = False
        SelSemestre = False
        If Mid(strSelecionarPor, 10, 1) = "c" Then
            ' Owner mode builds only month and semester ranges: a key of type "m" gets the month
            ' around its date, and any other type gets the half-year. IIf evaluates both calls
            ' before choosing.
            vMatriz = IIf(Mid(strSelecionarPor, 1, 1) = "m", DiasDoMes(objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8))), DiasDoSemestre(objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8))))
            ' Long.Parse reduces the owner code to digits. This branch has no Try, so a
            ' non-numeric code throws out of the method.
            strComando = strComando & "AND animais.id_assinante = " & Id_do_Assinante & " " & "AND bthorarios.Data BETWEEN '" & objClasseDiversas.SanitizaCampo(vMatriz(0)) & "' AND '" & objClasseDiversas.SanitizaCampo(vMatriz(1)) & "' AND bthorarios.Codigo_Proprietario = " & Long.Parse(Mid(strSelecionarPor, 11, (strSelecionarPor.Length) - 10)).ToString() & " "
            Try
                ' Reads the owner name from the row still selected in the old grid, because the
                ' new data is bound only afterwards. With an empty grid the message keeps its
                ' previous text.
                mensagem = "Selecionado: " & Me.DataGridView1.CurrentRow.Cells(6).Value.ToString & " - Período: " & objClasseDiversas.DesinverteData(vMatriz(0)) & " a " & objClasseDiversas.DesinverteData(vMatriz(1))
            Catch ex As Exception
            End Try
        Else
            ' Type d is one day, s the Sunday-to-Saturday week, m the calendar month, 6 the
            ' half-year and a the calendar year. An unknown type leaves both range values Nothing.
            Select Case Mid(strSelecionarPor, 1, 1)
                Case "d"
                    SelDia = True
                    vMatriz(0) = Mid(strSelecionarPor, 2, 8)
                    vMatriz(1) = vMatriz(0)
                    mensagem = "Agenda do dia " & objClasseDiversas.DesinverteData(vMatriz(0)) & "."
                Case "s"
                    SelSemana = True
                    vMatriz = DiasDaSemana(objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objClasseDiversas.DesinverteData(vMatriz(0)) & " a " & objClasseDiversas.DesinverteData(vMatriz(1)) & "."
                Case "m"
                    SelMes = True
                    vMatriz = DiasDoMes(objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objClasseDiversas.DesinverteData(vMatriz(0)) & " a " & objClasseDiversas.DesinverteData(vMatriz(1)) & "."
                Case "6"
                    SelSemestre = True
                    vMatriz = DiasDoSemestre(objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objClasseDiversas.DesinverteData(vMatriz(0)) & " a " & objClasseDiversas.DesinverteData(vMatriz(1)) & "."
                Case "a"
                    SelAno = True
                    ' The year case takes the first four characters of the date part and appends
                    ' "0101" and "1231" as the range ends, without calling a helper.
                    vMatriz(0) = Mid(strSelecionarPor, 2, 4) & "0101"
                    vMatriz(1) = Mid(strSelecionarPor, 2, 4) & "1231"
                    mensagem = "Agenda do período de " & objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 4) & "0101") & " a " & objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 4) & "1231") & "."
            End Select

            ' Every listing is limited to the current subscriber's animals. BETWEEN includes both
            ' ends, so a day key uses the same value for both.
            strComando = strComando & "AND animais.id_assinante = " & Id_do_Assinante & " " & "AND bthorarios.Data BETWEEN '" & vMatriz(0) & "' AND '" & vMatriz(1) & "' "
            Try
                ' Here any key longer than nine characters is a groomer filter: position 10 is
                ' skipped and the rest is parsed as a number. If parsing fails the flag is cleared
                ' and the query runs without the groomer clause.
                If strSelecionarPor.Length > 9 Then
                    SelTosador = True
                    strComando = strComando & "AND  bthorarios.Codigo_Tosador = " & Long.Parse(Mid(strSelecionarPor, 11)).ToString() & " "
                End If
            Catch ex As Exception
                SelTosador = False
            End Try
        End If
        ' Sorting by date and then time keeps each day's rows together, which the report's per-day
        ' reminder lines depend on.
        strComando = strComando & "ORDER BY bthorarios.Data, bthorarios.Hora "
        ' A clipboard held by another program does not stop the list.
        Try
            Clipboard.SetText(strComando)
        Catch ex As Exception
        End Try
        ' Opens a new connection on each load. RetornaTable's result is bound to the grid before
        ' the connection is closed below.
        Dim oAbre As New ClasseOleDb
        oAbre.Abrir()
        DataGridView1.DataSource = oAbre.RetornaTable(strComando)

        'Colocar centro, direita e esquerda e definir tamnho da tela - para tosa:
        Try
            ' Widths are set by position for the visible columns. If the result has fewer columns,
            ' the first missing index throws and the remaining widths are skipped.
            DataGridView1.Columns(0).Width = 70 'Data()
            DataGridView1.Columns(1).Width = 70 'Hora()
            DataGridView1.Columns(2).Width = 70 'Animal()
            DataGridView1.Columns(3).Width = 70 'Raça()
            DataGridView1.Columns(4).Width = 100 'Procedimento()
            DataGridView1.Columns(5).Width = 110 'Fone()
            DataGridView1.Columns(6).Width = 100 'Proprietário()
            DataGridView1.Columns(7).Width = 125 'Endereço()
            DataGridView1.Columns(8).Width = 70 'R$()
            DataGridView1.Columns(9).Width = 25 'Pg()
            DataGridView1.Columns(10).Width = 25 'Tp()
            DataGridView1.Columns(11).Width = 25 'Pr()
            DataGridView1.Columns(12).Width = 25 'St()
            DataGridView1.Columns(13).Width = 70 'Tosador()
        Catch ex As Exception
        End Try

        oAbre.Fechar()
        '------------------------------------------------------------------

        'Acerta data nas colunas...
        AcertaDataTranspStatus()
        '------------------------------------------------------------------

        Try
            ' In day view the label takes the key's own date, so it is set even when the day has
            ' no rows. In other views it copies the first row's date; with no rows the CurrentRow
            ' access throws, and the label and message keep their old text. Changing the label
            ' loads that date's reminder.
            If SelDia = True Then
                LabelData.Text = objClasseDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8))
            Else
                LabelData.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString
            End If
            ' The groomer name comes from column 13 of the first row, which is the filtered
            ' groomer because the query is restricted to that code.
            If SelTosador = True Then
                mensagem = mensagem & " Tosador: " & DataGridView1.CurrentRow.Cells(13).Value.ToString
            End If
            lblMensagem.Text = mensagem
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the selection dialog modally with the current day and the current row's owner code,
    ''' and reloads only when the dialog returns a non-empty key.
    ''' </summary>
    Private Sub btnSelecionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelecionar.Click, SelecionarToolStripMenuItem.Click
        Dim objCadastro As FormBtSelecionar
        Try
            DiaSelecionado = LabelData.Text
        Catch ex As Exception
            DiaSelecionado = Today.ToShortDateString
        End Try
        Try
            EnviaCodigoProprietario = DataGridView1.CurrentRow.Cells(17).Value.ToString
        Catch ex As Exception
        End Try
        objCadastro = New FormBtSelecionar(EnviaCodigoProprietario, DiaSelecionado)
        objCadastro.ShowDialog()
        ' The returned text replaces strSelecionarPor whole, so it must follow the format
        ' SelecionarSemIntermediario parses.
        If objCadastro.strValorRetorno.Length > 0 Then
            strSelecionarPor = objCadastro.strValorRetorno
            objCadastro.Dispose()
            SelecionarSemIntermediario()
        End If
    End Sub

    ''' <summary>
    ''' Returns the Sunday and the Saturday around the date as DataInvertida strings in elements 0
    ''' and 1. For a Wednesday, the first loop steps back three days and the second steps forward
    ''' three. A Sunday skips the first loop and a Saturday skips the second.
    ''' </summary>
    Private Function DiasDaSemana(ByVal dtData As Date) As Array
        'Calcula data inicial e final para uma selecionada...
        Dim X As Integer
        Dim vMatriz(2) As String
        Dim DataAux1 As Date = dtData
        Dim DataAux2 As Date = dtData
        If DataAux1.DayOfWeek <> DayOfWeek.Sunday Then
            For X = 0 To 6 Step +1
                DataAux1 = DataAux1.AddDays(-1)
                If DataAux1.DayOfWeek = DayOfWeek.Sunday Then
                    Exit For
                End If
            Next
        End If

        If DataAux2.DayOfWeek <> DayOfWeek.Saturday Then
            For X = 0 To 6 Step +1
                DataAux2 = DataAux2.AddDays(+1)
                If DataAux2.DayOfWeek = DayOfWeek.Saturday Then
                    Exit For
                End If
            Next
        End If

        Dim obj As New ClasseRotinasDiversas
        ' Both ends go through DataInvertida, so they compare with bthorarios.Data in the same
        ' form as the day key.
        vMatriz(0) = obj.DataInvertida(DataAux1, False)
        vMatriz(1) = obj.DataInvertida(DataAux2, False)
        Return vMatriz
    End Function

    ''' <summary>
    ''' Returns the first and last day of the date's month as DataInvertida strings.
    ''' </summary>
    Public Function DiasDoMes(ByVal dtData As Date) As Array
        Dim dtDataAux1 As Date
        Dim dtDataAux2 As Date
        Dim inMes As Integer
        Dim Auxiliar As Integer
        inMes = Month(dtData)
        Dim vMatriz(2) As String
        Dim obj As ClasseRotinasDiversas

        dtDataAux2 = dtData
        ' Finds the month's last day by stepping forward until the day number is 1, then stepping
        ' back once. From day 20 of a 30-day month it takes eleven steps to reach day 1 of the
        ' next month and returns day 30. Up to 32 steps are allowed, which covers a start on any
        ' day.
        If dtDataAux2.Day + 1 <> 1 Then
            For Auxiliar = 0 To 31 Step +1
                dtDataAux2 = dtDataAux2.AddDays(+1)
                If dtDataAux2.Day = 1 Then
                    dtDataAux2 = dtDataAux2.AddDays(-1)
                    Exit For
                End If
            Next
        End If
        ' The first day is built as the text "01/month/year" and converted to Date implicitly
        ' under the current culture. It therefore reads as the first of the month only where the
        ' culture puts the day first.
        dtDataAux1 = "01/" & Month(dtData).ToString & "/" & Year(dtData).ToString

        obj = New ClasseRotinasDiversas()
        vMatriz(0) = obj.DataInvertida(dtDataAux1, False)
        vMatriz(1) = obj.DataInvertida(dtDataAux2, False)
        Return vMatriz
    End Function

    ''' <summary>
    ''' Returns the half-year containing the date as DataInvertida strings: months 1 to 6 give the
    ''' first half and months 7 to 12 the second.
    ''' </summary>
    Public Function DiasDoSemestre(ByVal dtData As Date) As Array
        Dim vMatriz(2) As String
        Dim obj As ClasseRotinasDiversas
        Dim DtAuxI As Date
        Dim DtAuxF As Date


        ' Both IIf results are text converted to Date under the current culture, with the same
        ' day-first requirement as DiasDoMes.
        DtAuxI = IIf(dtData.Month <= 6, "01/01/" & dtData.Year.ToString, "01/07/" & dtData.Year.ToString)
        DtAuxF = IIf(dtData.Month <= 6, "30/06/" & dtData.Year.ToString, "31/12/" & dtData.Year.ToString)

        obj = New ClasseRotinasDiversas
        vMatriz(0) = obj.DataInvertida(DtAuxI, False)
        vMatriz(1) = obj.DataInvertida(DtAuxF, False)
        Return vMatriz
    End Function

    Private Sub btnEditar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditar.Click, EditarToolStripMenuItem.Click
        Editar()
    End Sub

    
    ''' <summary>
    ''' Opens the appointment editor for the current row, then reloads and tries to put the cursor
    ''' back on the same row index. The index is saved before the reload because the grid is
    ''' rebound.
    ''' </summary>
    Private Sub Editar()
        Dim objDialogoHorarios As FormBtCadastro
        Dim intLinha As Integer
        intLinha = DataGridView1.CurrentCellAddress.Y
        'Agenda vazia: sem linha atual não há horário para editar
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim NumeroCadastro As String
        ' Column 14 holds the appointment code. An empty value ends the method before any dialog
        ' opens.
        NumeroCadastro = DataGridView1.CurrentRow.Cells(14).Value.ToString
        EnviaCodigoAnimal = DataGridView1.CurrentRow.Cells(16).Value.ToString

        Dim Cliente As String
        Cliente = DataGridView1.CurrentRow.Cells(15).Value.ToString

        If NumeroCadastro.Length = 0 Then
            Exit Sub
        End If

        objDialogoHorarios = New FormBtCadastro(EnviaCodigoAnimal, NumeroCadastro, "", "EDITAR", Cliente, "0")
        objDialogoHorarios.ShowDialog()
        objDialogoHorarios.Dispose()
        NumeroCadastro = ""
        Try
            Dim obj As New ClasseRotinasDiversas
            ' As in every path here that changes data, DaUmTempo(2) runs before the reload. If the
            ' list is shorter after the edit, selecting the old index throws and the cursor stays
            ' on the first row.
            obj.DaUmTempo(2)
            SelecionarSemIntermediario()
            DataGridView1.CurrentCell = DataGridView1.Item(0, intLinha)
        Catch EX As Exception

        End Try

    End Sub

    Private Sub btnSair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSair.Click, SairToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub btnTabPrecos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTabPrecos.Click, PreçosToolStripMenuItem.Click
        ' Shows the form's default instance, so repeated clicks reuse the open window instead of
        ' creating new ones.
        FormPrecosBtListagem.Show()
    End Sub

    ''' <summary>
    ''' Maps weekday numbers 1 to 7 to vProm indices 0 to 6, so 1 reads vProm(0). A value of 8 reads
    ''' the unfilled vProm(7) and gives False, and 0 throws.
    ''' </summary>
    Private Function EDiaDePromocao(ByVal DiaDaSemana As Integer) As Boolean
        EDiaDePromocao = IIf(vProm(DiaDaSemana - 1) = "True", True, False)
    End Function

    ''' <summary>
    ''' Reformats every row after binding: column 0 is turned back into a display date, the status,
    ''' paid and transport flags become colors, and the value column gets two decimals. Each step
    ''' has its own Try, so a bad cell skips only that step.
    ''' </summary>
    Private Sub AcertaDataTranspStatus()
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        Dim X As Integer
        For X = 0 To DataGridView1.RowCount - 1 Step 1
            ' Moving CurrentCell to each row fires the grid's row events along the way. After the
            ' loop the cursor is put back on the first row.
            Try
                'inverte data da primeira coluna
                DataGridView1.CurrentCell = DataGridView1.Item(0, X)
                Dim AcertoData As String = DataGridView1.CurrentCell.Value
                DataGridView1.CurrentCell.Value = objRotinasDiversas.DesinverteData(AcertoData)
            Catch ex As Exception
            End Try

            '-----------------------------------7  
            'Acerta Status:
            Try
                ' Status codes 0 to 3 give the cell the same fore and back color, which hides the
                ' code and leaves only the color. Other codes keep the default style.
                With DataGridView1.Rows(X).Cells(12)
                    Select Case .Value.ToString
                        Case "0"
                            .Style.BackColor = Color.White
                            .Style.ForeColor = Color.White
                        Case "1"
                            .Style.BackColor = Color.Red
                            .Style.ForeColor = Color.Red
                        Case "2"
                            .Style.BackColor = Color.Yellow
                            .Style.ForeColor = Color.Yellow
                        Case "3"
                            .Style.BackColor = Color.Green
                            .Style.ForeColor = Color.Green
                    End Select
                End With
            Catch ex As exception
            End Try

            Try
                ' A paid flag of "S" colors the owner name in column 6 blue.
                If DataGridView1.Rows(X).Cells(9).Value.ToString = "S" Then
                    With DataGridView1.Rows(X).Cells(6)
                        .Style.ForeColor = Color.Blue
                    End With
                End If
            Catch ex As exception
            End Try

            Try
                ' A transport flag of "S" shows the animal name in column 2 in blue on yellow.
                If DataGridView1.Rows(X).Cells(10).Value.ToString = "S" Then
                    With DataGridView1.Rows(X).Cells(2)
                        .Style.ForeColor = Color.Blue
                        .Style.BackColor = Color.Yellow
                    End With
                End If
            Catch ex As exception
            End Try


            '-----------------------------------8
            'Acerta Valores: Pode ter outras colunas com valores
            Dim strColunaValor As String
            Try


                strColunaValor = DataGridView1.Rows(X).Cells(8).Value.ToString
                ' Parses the value under the current culture and writes it back with grouping and
                ' two decimals, so with a comma decimal culture "1250,5" becomes "1.250,50".
                ' Because "#" drops leading zeros, zero becomes the decimal separator followed by
                ' 00. The report and the Excel export read these reformatted strings.
                DataGridView1.Rows(X).Cells(8).Value = Format(CType(strColunaValor, Double), "##,###.00")
            Catch ex As Exception
            End Try
            '-----------------------------------9
        Next

        Try
            ' Puts the cursor on the first row. With an empty grid, Item(0, 0) throws and the
            ' error is ignored.
            DataGridView1.CurrentCell = DataGridView1.Item(0, 0)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also bound to KeyDown and KeyUp, so keyboard moves copy the row's date into LabelData as
    ''' well, which reloads that day's reminder.
    ''' </summary>
    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Click, DataGridView1.KeyDown, DataGridView1.KeyUp
        'Aqui utiliza-se parametro para o texto da data:
        Try
            If DataGridView1.CurrentRow.Cells(0).Value.ToString.Length > 0 Then
                LabelData.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs whenever the label text changes, including from the report loop. For a valid date it
    ''' loads that date's Despesa and Lembrete into the text boxes, or clears them when no row
    ''' exists, and then shows the weekday name. Text that is not a date leaves the boxes untouched.
    ''' </summary>
    Private Sub LabelData_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelData.TextChanged
        Dim objRotinasDiversas As New ClasseRotinasDiversas()
        Dim clOleDb As ClasseOleDb
        Dim strTexto As String
        Dim intRegistros As Integer
        Dim strData As String = LabelData.Text
        If Not IsDate(strData) Then
            Exit Sub
        End If

        Dim vCamposSelecionados As Array
        Dim strComandoSql As String
        strComandoSql = "SELECT Data, Despesa, Lembrete FROM btlembretes WHERE id_assinante = " & Id_do_Assinante & " AND Data = '" & objRotinasDiversas.DataInvertida(CDate(strData), False) & "'"
        clOleDb = New ClasseOleDb()
        clOleDb.Abrir()

        ' Counts the rows first on a short-lived connection. CriaMatrizCampos then reads the
        ' fields, and its row 0 columns 1 and 2 follow the SELECT order of Despesa and Lembrete.
        intRegistros = clOleDb.NumeroDeRegistros(strComandoSql)
        clOleDb.Fechar()

        If intRegistros > 0 Then
            vCamposSelecionados = objRotinasDiversas.CriaMatrizCampos("btlembretes", strComandoSql)
            TextBoxDespesas.Text = vCamposSelecionados(0, 1)
            TextBoxLembretes.Text = vCamposSelecionados(0, 2)

        Else
            TextBoxDespesas.Text = ""
            TextBoxLembretes.Text = ""

        End If
        DiaOuMesTextBox.Text = objRotinasDiversas.DiaDaSemana(CDate(strData))
    End Sub

    ''' <summary>
    ''' Saves the reminder boxes for LabelData's date: an existing row for the subscriber and date
    ''' is updated, otherwise a new one is inserted. Text values go through MySqlHelper.EscapeString
    ''' before they are put into the command.
    ''' </summary>
    Private Sub GravarOuInserirLembre()
        Dim objOleDb As ClasseOleDb
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        Dim strVerificaComandoSql As String
        Dim strComandoSql As String
        Dim intRegistros As Integer
        Dim strData As String = LabelData.Text
        Dim Acao As String
        Dim DataInvertida As String

        If Not IsDate(strData) Then
            Exit Sub
        End If

        objOleDb = New ClasseOleDb()
        objOleDb.Abrir()

        ' The count runs on a second connection while objOleDb stays open for the write.
        strVerificaComandoSql = "SELECT Data, Despesa, Lembrete FROM btlembretes WHERE id_assinante = " & Id_do_Assinante & " AND Data = '" & objRotinasDiversas.DataInvertida(CDate(strData), False) & "'"
        Dim clOleDb As New ClasseOleDb
        clOleDb.Abrir()
        intRegistros = clOleDb.NumeroDeRegistros(strVerificaComandoSql)
        clOleDb.Fechar()

        ' "G" updates and "I" inserts. More than one matching row still counts as an update, which
        ' changes all of them.
        If intRegistros > 0 Then
            Acao = "G"
        Else
            Acao = "I"
        End If

        Try
            'Acerta data...

            DataInvertida = objRotinasDiversas.DataInvertida(strData, False)
            If Acao = "I" Then
                strComandoSql = "INSERT INTO btlembretes (id_assinante, data, Lembrete, Despesa) VALUES ("
                strComandoSql = strComandoSql & Id_do_Assinante.ToString & ","
                strComandoSql = strComandoSql & " '" & DataInvertida & "',"
                strComandoSql = strComandoSql & " '" & MySqlHelper.EscapeString(TextBoxLembretes.Text) & "',"
                strComandoSql = strComandoSql & " '" & MySqlHelper.EscapeString(TextBoxDespesas.Text) & "')"
                objOleDb.ComandoSQL = strComandoSql
                mensagem = "Inserido registro de lembrete para a data de " & strData
            ElseIf Acao = "G" Then

                strComandoSql = "UPDATE btlembretes SET "
                strComandoSql = strComandoSql & "Lembrete = '" & MySqlHelper.EscapeString(TextBoxLembretes.Text) & "', "
                strComandoSql = strComandoSql & "Despesa = '" & MySqlHelper.EscapeString(TextBoxDespesas.Text) & "' "

                strComandoSql = strComandoSql & " WHERE id_assinante = " & Id_do_Assinante & " AND Data = '" & DataInvertida & "'"
                mensagem = "Salvo alterações de lembretes para a data " & strData
                objOleDb.ComandoSQL = strComandoSql

            End If

            ' The command text set in ComandoSQL is passed through CriaComandoSQL before
            ' ExecutaSQL, the same order btnExcluir_Click uses. A False result replaces the status
            ' message.
            objOleDb.CriaComandoSQL()
            If objOleDb.ExecutaSQL = False Then
                mensagem = "Erro ao salvar lembrete."
            End If
        Catch ex As Exception
            ' Any exception is shown in full, and the status label then shows whatever message was
            ' last assigned.
            MsgBox(ex.ToString)
        End Try
        objOleDb.Fechar()
        lblMensagem.Text = mensagem
    End Sub

    ''' <summary>
    ''' Because both boxes save on Leave, the values are stored whenever focus moves away. The
    ''' expense box is reformatted only after the save, so the formatted text is stored by the next
    ''' save.
    ''' </summary>
    Private Sub TextBoxLembretes_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLembretes.Leave, TextBoxDespesas.Leave
        GravarOuInserirLembre()
        Try
            ' Expense text that is not numeric fails the conversion and stays as typed.
            TextBoxDespesas.Text = Format(CType(TextBoxDespesas.Text, Double), "##,###.00")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Clicking the picture box saves without reformatting the expense box.
        GravarOuInserirLembre()
    End Sub

    ''' <summary>
    ''' Opens the manual page by passing its address to ExecutarArquivo.
    ''' </summary>
    Private Sub btnManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnManual.Click, ManualToolStripMenuItem.Click
        Dim objRotinasDiversas As New ClasseRotinasDiversas

        objRotinasDiversas.ExecutarArquivo("http://manual.example/tutorial/index.html")
    End Sub

    Private Sub TextBoxDespesas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxDespesas.KeyPress
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        ' Replaces each typed character with the character whose code NumeroEVirgula returns for
        ' the event.
        e.KeyChar = Chr(objRotinasDiversas.NumeroEVirgula(e))
    End Sub

    ''' <summary>
    ''' Builds an RTF report of the listed rows on top of the template relatbanhotosa.svt, with
    ''' fixed-width columns, per-day reminder and expense lines, totals, commission and transport,
    ''' then writes it to Arquivos\Impressos under a name containing the selection key and opens it.
    ''' Row data comes from the grid, and reminders arrive through LabelData's TextChanged handler.
    ''' </summary>
    Private Sub btnRelatorios_Click(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) _
    Handles btnRelatorios.Click, _
            RelatórioToolStripMenuItem.Click

        'Cabeçalho - Relatório de banhos e tosas
        'Parâmetros - Dados do profissional / Assinaturas
        Dim clnFicha As ClasseRotinasDiversas = New ClasseRotinasDiversas
        Dim ContabilidadeCredito As Double
        Dim strAcumula As String
        Dim strRelatBTX As System.IO.StreamWriter

        Dim strRelat As System.IO.StreamReader
        Dim LinhaVazia As String
        Dim Top As String
        Dim Bottom As String
        Dim DataRegistro As String
        Dim strLinha As String
        Dim strData As String
        Dim ContadorTransp As Integer
        Dim c As Integer
        ' Takes the row count once. An empty list stops the report before any file is opened.
        Dim DataGridLinhaIni As Integer = DataGridView1.RowCount
        Dim ContabilidadeDespesas As Double
        Dim Tosador As String

        Dim strColunaValor12 As String
        Dim objFB As String

        Dim i_Comissao As Double
        ' Default label for the commission line, padded to 23 characters so its amount lines up
        ' with the totals above it.
        Dim percComissao As String = "Tosador:               "

        If DataGridLinhaIni < 1 Then
            MsgBox("Ausência de registros no período")
            Exit Sub
        End If

        ContadorTransp = 0
        ' The output name includes strSelecionarPor, so each selection writes its own file and
        ' repeating a report overwrites the earlier one. The template is read whole, and its text
        ' becomes the start of the document.
        strRelatBTX = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\" & "RelatBT" & strSelecionarPor & ".rtf", False, System.Text.Encoding.Default)
        strRelat = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\SVT\" & "relatbanhotosa.svt", System.Text.Encoding.Default) 'Tipo de letra agenda

        'Le Fichario...
        strAcumula = strRelat.ReadToEnd
        strRelat.Close()

        ContabilidadeDespesas = 0

        'Tosador e % de comissão...
        Try
            ' The label becomes the first row's groomer name plus a colon, padded to 23
            ' characters. In an unfiltered list this is whichever groomer's row comes first.
            percComissao = clnFicha.TamanhoFixo(Me.DataGridView1.Rows(0).Cells(13).Value.ToString.Trim & ":", " ", 23, "E")
        Catch ex As Exception
        End Try

        ' TamanhoFixo pads each field to a fixed width, and a failed read falls back to the same
        ' number of spaces, so the columns stay aligned.
        For c = 0 To DataGridLinhaIni - 1 Step 1
            LinhaVazia = ""
            'Prepara data para salvar... repete na pesquisa...
            Try
                strLinha = clnFicha.TamanhoFixo(Me.DataGridView1.Rows(c).Cells(0).Value.ToString.Trim, " ", 10, "E")
            Catch ex As Exception
                strLinha = "          "
            End Try

            'Mostra Hora
            Try
                ' objFB holds the time, Bottom the animal, Top the breed, Tosador the procedure
                ' and DataRegistro the owner name. The line is joined in that order, followed by
                ' the value, transport and paid flags.
                objFB = clnFicha.TamanhoFixo(CStr(Me.DataGridView1.Rows(c).Cells(1).Value), " ", 7, "E")
            Catch ex As Exception
                objFB = "       "
            End Try
            'Preparando colunas...
            'Colocar centro, direita e esquerda...
            Try
                Bottom = clnFicha.TamanhoFixo(CStr(Me.DataGridView1.Rows(c).Cells(2).Value), " ", 10, "E")
            Catch ex As Exception
                Bottom = "          "
            End Try
            Try
                Top = clnFicha.TamanhoFixo(CStr(Me.DataGridView1.Rows(c).Cells(3).Value), " ", 10, "E")
            Catch ex As Exception
                Top = "          "
            End Try
            'Mostra Procedimento:
            Try
                Tosador = clnFicha.TamanhoFixo(CStr(Me.DataGridView1.Rows(c).Cells(4).Value), " ", 7, "E")
            Catch ex As Exception
                Tosador = "       "
            End Try

            Try
                DataRegistro = clnFicha.TamanhoFixo(CStr(Me.DataGridView1.Rows(c).Cells(6).Value), " ", 9, "E")
            Catch ex As Exception
                DataRegistro = "         "
            End Try

            Dim Pago As String
            Dim Transportado As String
            Dim Promovido As String
            Dim Status As String

            Try
                Pago = CStr(Me.DataGridView1.Rows(c).Cells(9).Value)
            Catch ex As Exception
                Pago = " "
            End Try

            Try
                Transportado = CStr(Me.DataGridView1.Rows(c).Cells(10).Value)
            Catch ex As Exception
                Transportado = " "
            End Try

            ' A value whose Val is not above zero is replaced by "0,00", so credit is added only
            ' from positive values.
            Try
                '1 Teste de valor - SQL não está como SUM nesta coluna (porqueestá como string).
                strColunaValor12 = IIf(Val(Me.DataGridView1.Rows(c).Cells(8).Value) > 0, Me.DataGridView1.Rows(c).Cells(8).Value, "0,00")
            Catch ex As Exception
                strColunaValor12 = "0,00      "
            End Try

            'Acumula transportes

            'Acumula valor:
            If Transportado = "S" Then
                ' Transports are counted whether or not the row is paid. Only paid rows add to the
                ' credit.
                ContadorTransp = ContadorTransp + 1
            End If

            If Pago = "S" Then
                Try
                    ' CDbl reads the formatted value under the current culture, so where the comma
                    ' is the decimal separator "1.250,50" adds 1250.5. A value that fails to
                    ' convert is skipped.
                    ContabilidadeCredito = ContabilidadeCredito + CDbl(strColunaValor12)
                Catch ex As Exception
                    ex.ToString()
                End Try
            End If

            'Junta strings para agradá-las...
            strLinha = strLinha & " " & objFB & " " & Bottom & " " & _
            Top & " " & Tosador & " " & DataRegistro & " " & _
            clnFicha.TamanhoFixo(strColunaValor12, " ", 10, "E") & " " & _
            Transportado & " " & Pago

            ' Each row begins with an RTF paragraph mark.
            LinhaVazia = "\par " & strLinha
            strAcumula = strAcumula & LinhaVazia

            Try
                strData = Me.DataGridView1.Rows(c).Cells(0).Value.ToString
                ' Setting the label fires LabelData_TextChanged, which loads that date's reminder
                ' and expense into the text boxes. The checks below read those boxes, which is how
                ' each day gets its own reminder lines. The label ends up on the last row's date.
                LabelData.Text = strData

                ' Reminder and expense lines close a day group when the next row has a different
                ' date, or after the last row, and are followed by a line of asterisks. This
                ' relies on rows being grouped by date, which the query's ORDER BY provides.
                If c = DataGridLinhaIni - 1 Then
                    'Ultimo registro imprime lembrete:
                    'Fazer a saída dos lembretes com despesas nesta parte ...
                    If TextBoxLembretes.Text.Length > 0 Then
                        strAcumula = strAcumula & "\par Lembrete:" & TextBoxLembretes.Text
                    End If

                    If Val(TextBoxDespesas.Text) > 0 Then
                        strAcumula = strAcumula & "\par Despesas: R$ " & TextBoxDespesas.Text
                        ' Expenses are added once per day group. The box text is converted
                        ' implicitly, so a value that cannot convert throws, and the Catch then
                        ' skips that group's separator line as well.
                        ContabilidadeDespesas = ContabilidadeDespesas + TextBoxDespesas.Text
                    End If
                    strAcumula = strAcumula & "\par ****************************************************************** \par"
                Else
                    If strData <> Me.DataGridView1.Rows(c + 1).Cells(0).Value.ToString Then

                        If TextBoxLembretes.Text.Length > 0 Then
                            strAcumula = strAcumula & "\par Lembrete:" & TextBoxLembretes.Text
                        End If
                        If Val(TextBoxDespesas.Text) > 0 Then
                            strAcumula = strAcumula & "\par Despesas: R$ " & TextBoxDespesas.Text
                            ContabilidadeDespesas = ContabilidadeDespesas + TextBoxDespesas.Text
                        End If
                        strAcumula = strAcumula & "\par ****************************************************************** \par"
                    End If
                End If
            Catch ex As Exception
            End Try
        Next

        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Contabilidade:"
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par --------------"
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Crédito:               " & FormatCurrency(ContabilidadeCredito, 2)
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Despesas:              " & FormatCurrency(ContabilidadeDespesas, 2)
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par                         ----------"
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Subtotal:              " & FormatCurrency(ContabilidadeCredito - ContabilidadeDespesas, 2)

        'Comissões:
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par " & percComissao & FormatCurrency(((ContabilidadeCredito - ContabilidadeDespesas) * Val(vComissao)) / 100, 2) & vbTab & "(" & vComissao & "%)"
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par                         ----------"
        ' The subtotal is credit minus expenses. The commission line shows vComissao percent of
        ' it, and the total keeps the rest. With credit 1000, expenses 200 and vComissao "40", the
        ' subtotal is 800, the commission 320 and the total 480 at 60 percent.
        i_Comissao = ContabilidadeCredito - ContabilidadeDespesas

        i_Comissao = i_Comissao * (100 - Val(vComissao)) / 100

        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Total:                 R$ " & Format(i_Comissao, "##,###.00") & vbTab & "(" & (100 - Val(vComissao)).ToString & "%)"

        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par\par\par animais transportados: " & ContadorTransp.ToString
        ' The transport total is the count times vValorTransp, so three transports at 15 give 45.
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par Total em transporte:   " & FormatCurrency(ContadorTransp * CDbl(vValorTransp), 2)

        ' The two closing braces end the RTF document begun by the template text, which must leave
        ' those groups open.
        strAcumula = strAcumula & Chr(13) & Chr(10) & "\par }}"

        strRelatBTX.Write(strAcumula)
        strRelatBTX.Close()
        ' The file is opened with ExecutarArquivo only after the writer has been closed.
        clnFicha.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\" & "RelatBT" & strSelecionarPor & ".rtf")

    End Sub

    ''' <summary>
    ''' Opens the current row's animal by its code in column 16. Users allowed into the animals
    ''' module get FormAnimaisCadastro, and others get FormBtCadAnCli. Both are shown non-modally,
    ''' so the list is not reloaded afterwards.
    ''' </summary>
    Private Sub btnanimais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnanimais.Click, animaisToolStripMenuItem.Click
        Dim ObjFichaCliente As FormAnimaisCadastro
        Dim objFormCadAniCli As FormBtCadAnCli
        Dim objClasseDiversas As New ClasseRotinasDiversas
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Selecione um registro", , "Editar")
            Exit Sub
        End If
        EnviaCodigoAnimal = DataGridView1.CurrentRow.Cells(16).Value.ToString
        If EnviaCodigoAnimal.Length > 0 Then
            If objClasseDiversas.PodeEntrar("animais", False) = True Then
                ObjFichaCliente = New FormAnimaisCadastro(EnviaCodigoAnimal, "0", "EDITAR")
                ObjFichaCliente.Show()
            Else
                objFormCadAniCli = New FormBtCadAnCli(EnviaCodigoAnimal, "0", "EDITAR")
                objFormCadAniCli.Show()
            End If

        Else
            MsgBox("Selecione um registro", , "Editar")
        End If
    End Sub


    ''' <summary>
    ''' Deletes the current appointment after a Yes/No prompt titled with the animal name.
    ''' Long.Parse keeps the code numeric, and the subscriber clause limits the delete to this
    ''' subscriber's rows. A missing current row or a non-numeric code throws, and the error is
    ''' shown in a message box.
    ''' </summary>
    Private Sub btnExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcluir.Click, ExcluirToolStripMenuItem.Click
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        Try
            If MsgBox("Excluir registro?", MsgBoxStyle.YesNo, DataGridView1.CurrentRow.Cells(2).Value.ToString) = MsgBoxResult.Yes Then


                'Apaga o horário selecionado:

                Dim strCodigoDoRegistro, strComando As String
                strCodigoDoRegistro = DataGridView1.CurrentRow.Cells(14).Value.ToString
                strComando = "DELETE FROM bthorarios WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_horarios = " & Long.Parse(strCodigoDoRegistro).ToString()
                Dim clOleDb As New ClasseOleDb
                clOleDb.Abrir()
                clOleDb.ComandoSQL = strComando
                clOleDb.CriaComandoSQL()
                If clOleDb.ExecutaSQL = True Then
                    ' The list is reloaded only after a successful delete. On failure the grid
                    ' keeps its rows.
                    objRotinasDiversas.DaUmTempo(2)
                    SelecionarSemIntermediario()
                Else

                    MsgBox("Erro ao excluir registro")
                End If

                clOleDb.Fechar()
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Passes the current row's fields to FormBtAgAuto, which is shown non-modally, so anything
    ''' booked there appears here only after the next reload.
    ''' </summary>
    Private Sub btnAgExpress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgExpress.Click, AgendamentoAutomáticoToolStripMenuItem.Click
        Dim objAgAuto As FormBtAgAuto
        If DataGridView1.CurrentRow Is Nothing Then
            MsgBox("Selecione um Registro")
            Exit Sub
        End If
        Dim strCodigo As String = DataGridView1.CurrentRow.Cells(16).Value.ToString
        ' Column 0 holds the display date written by AcertaDataTranspStatus, which is converted
        ' back to Date here under the current culture.
        Dim dtData As Date = DataGridView1.CurrentRow.Cells(0).Value.ToString
        Dim strHora As String = DataGridView1.CurrentRow.Cells(1).Value.ToString
        Dim strTipoPet = DataGridView1.CurrentRow.Cells(4).Value.ToString
        Dim strValor = DataGridView1.CurrentRow.Cells(8).Value.ToString
        Dim strPromocao As String = DataGridView1.CurrentRow.Cells(10).Value.ToString
        Dim strTransporte As String = DataGridView1.CurrentRow.Cells(11).Value.ToString
        Dim strAnimal As String = DataGridView1.CurrentRow.Cells(15).Value.ToString
        Dim strCodigoDoAnimal As String = DataGridView1.CurrentRow.Cells(16).Value.ToString
        Dim strCodigoDoCliente As String = DataGridView1.CurrentRow.Cells(17).Value.ToString

        If strCodigo.Length = 0 Then
            MsgBox("Selecione um Registro")
        Else
            objAgAuto = New FormBtAgAuto(strCodigo, dtData, strHora, strTipoPet, strValor, strPromocao, strTransporte, strAnimal, strCodigoDoCliente)
            objAgAuto.Show()
        End If

    End Sub

    Private Sub btnAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnterior.Click
        SelecionarProximoOuAnterior(-1)
    End Sub

    ''' <summary>
    ''' Moves the selection one period in the direction of valor (+1 or -1) and reloads. Day keys
    ''' move one day, week keys seven days and month keys one month, while semester and year keys
    ''' keep their date, so those clicks reload the same period. AddMonths clamps the day, so day 31
    ''' moved by a month lands on the last day of a 30-day month.
    ''' </summary>
    Private Sub SelecionarProximoOuAnterior(ByVal valor As Integer)
        Dim DataSelecionada As Date
        Dim strData As String
        Dim TipoData As String
        Dim strComplemento As String

        Dim objRotinasDiversas As New ClasseRotinasDiversas
        TipoData = ""
        strData = ""
        strComplemento = ""
        Try
            TipoData = Mid(strSelecionarPor, 1, 1)
            strData = Mid(strSelecionarPor, 2, 8)

            ' The owner or groomer suffix, marker and code of any length, is carried over to the
            ' next period.
            If strSelecionarPor.Length > 9 Then
                strComplemento = Mid(strSelecionarPor, 10)
            End If

            ' Any failure, such as a date part that does not convert, is swallowed and the
            ' selection stays unchanged.
            DataSelecionada = objRotinasDiversas.DesinverteData(strData)
            Select Case TipoData
                Case "d"
                    DataSelecionada = DataSelecionada.AddDays(1 * valor)
                Case "s"
                    DataSelecionada = DataSelecionada.AddDays(7 * valor)
                Case "m"
                    DataSelecionada = DataSelecionada.AddMonths(1 * valor)
                Case Else
            End Select
            strData = objRotinasDiversas.DataInvertida(DataSelecionada, False)
            strSelecionarPor = TipoData & strData & strComplemento
            SelecionarSemIntermediario()

        Catch ex As Exception
        End Try
    End Sub


    Private Sub btnProximo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProximo.Click
        SelecionarProximoOuAnterior(+1)
    End Sub

    ''' <summary>
    ''' Both the double-click and the today button reset the key to today's day view, dropping any
    ''' groomer or owner suffix.
    ''' </summary>
    Private Sub DiaOuMesTextBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiaOuMesTextBox.DoubleClick, btnHoje.Click
        Dim objRotinasDiversas As New ClasseRotinasDiversas
        strSelecionarPor = "d" & objRotinasDiversas.DataInvertida(Today.ToShortDateString, False)
        SelecionarSemIntermediario()
    End Sub


    ''' <summary>
    ''' Fills the client sheet template Arquivos\RTF\fichatosa.rtf with the current row's owner
    ''' name, phone and address, writes the result to Arquivos\Impressos and opens it. The output
    ''' writer is created before the row check, so the empty-list path still leaves an empty output
    ''' file.
    ''' </summary>
    Private Sub btnFicha_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFicha.Click, ContasFiadoToolStripMenuItem.Click

        Dim strRelatBTX As System.IO.StreamWriter
        Dim Teste As System.IO.StreamReader
        Dim strComando As String
        Dim covBTX As Integer
        Dim objRotinas As New ClasseRotinasDiversas


        strRelatBTX = New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\fichatosa.rtf", False, System.Text.Encoding.Default)

        Teste = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\RTF\fichatosa.rtf", System.Text.Encoding.Default)

        Dim strAcumula As String

        'Le Fichario...

        strAcumula = Teste.ReadToEnd

        Dim strPet As String = ""
        If DataGridView1.RowCount < 1 Then
            MsgBox("Ausência de registros no período")
            Teste.Close()
            strRelatBTX.Close()
            Exit Sub
        End If

        ' The inserted text is the owner from column 6, the phone from column 5, an RTF paragraph
        ' mark and the address from column 7.
        With DataGridView1.CurrentRow
            strPet = .Cells(6).Value.ToString & " - Fone: " & .Cells(5).Value.ToString & " \par " & .Cells(7).Value.ToString
        End With

        Dim strCabecario As String = DataGridView1.CurrentRow.Cells(6).Value.ToString

        ' Only the first occurrence of XNOMEPROPRIETARIO is replaced, using binary comparison. The
        ' text resumes 18 characters after the match starts, which removes the placeholder and the
        ' character after it. If the template lacks the placeholder, InStr returns 0, Mid gets a
        ' negative length and throws.
        covBTX = InStr(1, strAcumula, "XNOMEPROPRIETARIO", CompareMethod.Binary)
        strAcumula = Mid(strAcumula, 1, (covBTX - 1)) & strPet & Mid(strAcumula, covBTX + 18, strAcumula.Length)

        'Grava variaveis:
        Teste.Close()

        strRelatBTX.Write(strAcumula)
        strRelatBTX.Close()
        objRotinas.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Arquivos\Impressos\" & "fichatosa.rtf")
    End Sub

    ''' <summary>
    ''' Books the same way as Agendar("ADICIONAR") but also passes the current row's owner code.
    ''' </summary>
    Private Sub btnAgendarMais_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgendarMais.Click, AgendarMesmoPropToolStripMenuItem.Click
        Agendar("ADIC_MESMO_DONO")
    End Sub

    ''' <summary>
    ''' Opens the booking dialog modally for today's date after a permission check that shows no
    ''' message, then waits and reloads. Reads from the current row are wrapped, so an empty list
    ''' still books with empty codes.
    ''' </summary>
    Private Sub Agendar(ByVal xAcao As String)

        Dim objRotinasDiversas As New ClasseRotinasDiversas

        If objRotinasDiversas.PodeCadastrar("bthorarios") = False Then
            Exit Sub
        End If

        Dim enviaCodigoProprietarioLocal As String = ""

        Try
            ' The owner code is found here by column name, unlike the reads by position elsewhere.
            enviaCodigoProprietarioLocal = DataGridView1.CurrentRow.Cells("Codigo_Proprietario").Value.ToString
        Catch ex As Exception
        End Try

        Dim strCodigoAnimal As String = ""
        Try
            strCodigoAnimal = DataGridView1.CurrentRow.Cells(15).Value.ToString
        Catch ex As Exception
        End Try

        Dim objCadastro As FormBtCadastro

        ' The two modes differ only in the action text and whether the owner code is passed. "0"
        ' fills the other code arguments.
        If xAcao = "ADICIONAR" Then
            objCadastro = New FormBtCadastro("0", "0", Today.ToShortDateString, "ADICIONAR", strCodigoAnimal, "0")
        Else
            objCadastro = New FormBtCadastro("0", "0", Today.ToShortDateString, "ADIC_MESMO_DONO", strCodigoAnimal, enviaCodigoProprietarioLocal)
        End If
        objCadastro.ShowDialog()

        ' The list reloads after the dialog closes even when nothing was saved.
        objRotinasDiversas.DaUmTempo(2)
        SelecionarSemIntermediario()

    End Sub

    ''' <summary>
    ''' Sets a tooltip on the clicked cell that points to the right mouse button. Header clicks give
    ''' index -1, which throws and is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Try
            Me.DataGridView1(e.ColumnIndex, e.RowIndex).ToolTipText = "Use o botão direito do mouse para editar"

        Catch ex As Exception

        End Try
    End Sub

 
    ''' <summary>
    ''' A right button press opens the editor for the current row. DataGridView does not move the
    ''' current row on a right click by default, so the edited row is the one last selected with the
    ''' left button or the keyboard.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Right Then
                Editar()
            End If


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the entered row's date for later use, falling back to the key's own date when the
    ''' cell is empty or cannot be read.
    ''' </summary>
    Private Sub DataGridView1_RowEnter_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.RowEnter

        Dim objrotinasDiversas As New ClasseRotinasDiversas
        Try
        DiaSelecionado = IIf(DataGridView1.CurrentRow.Cells(0).Value.ToString.Length > 0, DataGridView1.CurrentRow.Cells(0).Value.ToString, objrotinasDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
        Catch ex As Exception
            DiaSelecionado = objrotinasDiversas.DesinverteData(Mid(strSelecionarPor, 2, 8))
        End Try

    End Sub

    ''' <summary>
    ''' Opens the general animal list through AbrirFormulario and shows any error in a message box.
    ''' </summary>
    Private Sub btnNovoAnimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNovoAnimal.Click
        Dim objRotinasDividersas As New ClasseRotinasDiversas
        Try
            objRotinasDividersas.AbrirFormulario(FormAnimaisListagemGeral, True)

        Catch ex As Exception
            MsgBox(ex.ToString, , "Ralsanex")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the sum of paid credit for the current selection, parsing strSelecionarPor the same
    ''' way as SelecionarSemIntermediario. It also resets the Sel flags and rewrites mensagem, which
    ''' changes the state used by the next status text.
    ''' </summary>
    Private Sub btnFinanceiro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinanceiro.Click
        Dim objRotinas As New ClasseRotinasDiversas
        Dim strComando As String
        ' Credito is stored as text such as 1.250,50; dots are stripped and the decimal comma
        ' becomes a point before MySQL sums it, and only paid rows count.
        strComando = "SELECT SUM(REPLACE(REPLACE(bthorarios.Credito,'.', ''), ',', '.')) AS total FROM bthorarios INNER JOIN animais ON (bthorarios.Codigo_Animal = animais.Codigo_Animal) INNER JOIN clientes ON (animais.Codigo_Proprietario = clientes.Codigo_Proprietario) INNER JOIN tosadores ON (bthorarios.Codigo_Tosador = tosadores.Codigo_Tosador) WHERE animais.id_assinante = " & Id_do_Assinante & " AND bthorarios.Pago = 'S' "
        Dim Total As String = "0"
        Dim vMatriz(2) As String
        SelTosador = False
        SelDia = False
        SelSemana = False
        SelMes = False
        SelAno = False
        SelSemestre = False
        If Mid(strSelecionarPor, 10, 1) = "c" Then
            vMatriz = IIf(Mid(strSelecionarPor, 1, 1) = "m", DiasDoMes(objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 8))), DiasDoSemestre(objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 8))))
            strComando = strComando & "AND (bthorarios.Data BETWEEN '" & vMatriz(0) & "' AND '" & vMatriz(1) & "') AND bthorarios.Codigo_Proprietario = " & Long.Parse(Mid(strSelecionarPor, 11, (strSelecionarPor.Length) - 10)).ToString()
        Else
            Select Case Mid(strSelecionarPor, 1, 1)
                Case "d"
                    SelDia = True
                    vMatriz(0) = Mid(strSelecionarPor, 2, 8)
                    vMatriz(1) = vMatriz(0)
                    mensagem = "Agenda do dia " & objRotinas.DesinverteData(vMatriz(0)) & "."
                Case "s"
                    SelSemana = True
                    vMatriz = DiasDaSemana(objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objRotinas.DesinverteData(vMatriz(0)) & " a " & objRotinas.DesinverteData(vMatriz(1)) & "."
                Case "m"
                    SelMes = True
                    vMatriz = DiasDoMes(objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objRotinas.DesinverteData(vMatriz(0)) & " a " & objRotinas.DesinverteData(vMatriz(1)) & "."
                Case "6"
                    SelSemestre = True
                    vMatriz = DiasDoSemestre(objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 8)))
                    mensagem = "Agenda do período de " & objRotinas.DesinverteData(vMatriz(0)) & " a " & objRotinas.DesinverteData(vMatriz(1)) & "."
                Case "a"
                    SelAno = True
                    vMatriz(0) = Mid(strSelecionarPor, 2, 4) & "0101"
                    vMatriz(1) = Mid(strSelecionarPor, 2, 4) & "1231"
                    mensagem = "Agenda do período de " & objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 4) & "0101") & " a " & objRotinas.DesinverteData(Mid(strSelecionarPor, 2, 4) & "1231") & "."
            End Select

            strComando = strComando & "AND bthorarios.Data BETWEEN '" & vMatriz(0) & "' AND '" & vMatriz(1) & "' "
            Try
                If strSelecionarPor.Length > 9 Then
                    SelTosador = True
                    strComando = strComando & "AND  bthorarios.Codigo_Tosador = " & Long.Parse(Mid(strSelecionarPor, 11)).ToString() & " "
                End If
            Catch ex As Exception
                SelTosador = False
            End Try
        End If

        Dim oContador As New ClasseOleDb
        oContador.Abrir()
        ' The reader advances once, because the aggregate query returns a single row.
        oContador.AtivaRdrRegistro(strComando)
        oContador.rdrRegistro.Read()
        ' With no paid rows SUM gives NULL, so Total becomes empty text, FormatCurrency throws,
        ' and no message box appears.
        Total = oContador.rdrRegistro(0).ToString
        oContador.Fechar()

        Try
            MsgBox("Total: " & FormatCurrency(Total, 2), , "Rendimentos")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sends the grid as displayed, with dates and values already reformatted, to
    ''' DataGridParaExcel.
    ''' </summary>
    Private Sub btnExcell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim objRotinasDiversas As New ClasseRotinasDiversas

        objRotinasDiversas.DataGridParaExcel(DataGridView1)

    End Sub
End Class

''' <summary>
''' Manages one bath-and-grooming booking row in bthorarios, either creating it or editing an
''' existing one, for the subscriber in Id_do_Assinante. The constructor only stores the codes and
''' the action, and Load does the work in a fixed order: it reads the promotion settings file, fills
''' the free-slot, procedure and groomer combos, then either loads the stored booking (EDITAR) or
''' picks an animal and loads its details (ADICIONAR, ADIC_MESMO_DONO). Choosing a procedure looks
''' up the breed's price and applies the promotion discount. The OK button saves the booking,
''' appends to the animal's history on an insert, and writes the cash-book and client financial
''' entries only when the booking turns from unpaid to paid. strCodigoAnimal,
''' strCodigo_Proprietario, xAcao, DiasDePromocao and DescontroPromocao are the state these steps
''' share.
''' </summary>
Public Class FormBtCadastro
    Private strValorRetorno As String
    Private EnviaNomeDoProp As String = ""
    Private strCodigoAnimal As String
    Private strCodigo_Proprietario As String
    Private strCodigoHorario As String
    Private strCodigo_Tosador As String
    Private strDiaSelecionado As String
    Dim MatrizCodigoTosador As Array
    Dim MatrizCodigoProcedimento As Array
    ''' <summary>
    ''' Declared with eight slots (0 to 7), but PromocaoEComissao fills only 0 to 6. Each slot holds
    ''' its own weekday number as text when that day has a promotion, and "" otherwise, so index 7
    ''' stays Nothing.
    ''' </summary>
    Dim DiasDePromocao(7) As String
    Private ComissaoTosador As String
    Private ValorTransporte As String
    Private DescontroPromocao As String
    ''' <summary>
    ''' Set in PreencherCamposParaEdicao when the stored booking is already paid. btnOk3_Click reads
    ''' it so that the ledger and client entries are written only on the change from unpaid to paid,
    ''' and not again each time a paid booking is edited.
    ''' </summary>
    Private JaEstavaPago As Boolean = False
    ''' <summary>
    ''' Holds "EDITAR", "ADICIONAR" or "ADIC_MESMO_DONO". LocalizarAnimal turns ADIC_MESMO_DONO into
    ''' ADICIONAR because AdicionarOuEditar only builds SQL for the first two values.
    ''' </summary>
    Private xAcao As String

    ''' <summary>
    ''' Only stores its arguments. Nothing is queried until Load, and the groomer code is parsed
    ''' later with CInt in PreencherCombos.
    ''' </summary>
    Public Sub New(ByVal id_Animal As String, ByVal Id_Horario As String, ByVal DiaSelecionado As String,
                   ByVal Acao As String, ByVal Codigo_Tosador As String, ByVal Codigo_Proprietario As String)
        ' Esta chamada é necessária para o designer.
        InitializeComponent()
        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        Me.strCodigo_Proprietario = Codigo_Proprietario
        Me.strCodigoAnimal = id_Animal
        Me.strCodigoHorario = Id_Horario
        Me.strDiaSelecionado = DiaSelecionado
        Me.xAcao = Acao
        Me.strCodigo_Tosador = Codigo_Tosador
    End Sub

    Private Sub FormBanhoTosaCadastro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.BringToFront()
        NomeAnimalTextBox.Enabled = False
        RacaTextBox.Enabled = False
        NomeCompletoTextBox.Enabled = False

        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        ' Fields are cleared first. The procedure table built next is a two-column array in which
        ' column 0 holds the code and column 1 holds the name, in Procedimento order.
        ObjNovaRotinasDiversas.LimparCampos(Me)
        MatrizCodigoProcedimento =
        ObjNovaRotinasDiversas.CriaMatrizCampos("btprocedimentos",
                                                "SELECT codigo_procedimento, procedimento FROM btprocedimentos WHERE id_assinante = " & Id_do_Assinante & "  ORDER BY Procedimento")
        ' If the picker rejects the incoming day text, the exception is swallowed and the picker
        ' keeps its current date.
        Try
            DateTimePicker1.Text = strDiaSelecionado
        Catch ex As Exception
        End Try
        ' This must run before EDiaDePromocao, because it is what fills DiasDePromocao. Without it
        ' every slot is Nothing and no day counts as a promotion day.
        PromocaoEComissao()
        ' This only ever ticks the promotion box. It never clears a box the user has already
        ' ticked.
        If EDiaDePromocao(CDate(DateTimePicker1.Text)) Then
            PromocaoCheckBox.Checked = True
        End If
        MostraCorProced()
        ' The combos are filled before the edit load so that the stored hour and procedure are
        ' then written into combos that already hold their lists.
        PreencherCombos()
        If xAcao = "EDITAR" Then
            PreencherCamposParaEdicao()
        Else
            LocalizarAnimal()
        End If
    End Sub

    ''' <summary>
    ''' Loads the booking whose Codigo_horarios is strCodigoHorario, joined to its animal, owner,
    ''' groomer and breed, and reads only the first row. When no row comes back, reading a column
    ''' throws, and the Catch closes the connection, shows the message and closes the form.
    ''' </summary>
    Private Sub PreencherCamposParaEdicao()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim SQL As String = "SELECT t.Tosador, h.Hora, h.Data, a.NomeAnimal, r.Raca, c.NomeCompleto, " &
                                    "h.Procedimento, h.Credito, h.Status, h.Transporte, h.Pago, h.Codigo_Animal, a.Codigo_Proprietario " &
                                    "FROM bthorarios AS h, animais AS a,  clientes AS c, tosadores AS t, " &
                                    "racas AS r " &
                                    "WHERE h.Codigo_Animal = a.Codigo_Animal AND  a.Codigo_Proprietario = " &
                                    "c.Codigo_Proprietario AND h.Codigo_Tosador = t.Codigo_Tosador AND " &
                                    "r.Codigo_Raca = a.Codigo_Raca " &
                                    "AND a.id_assinante = " & Id_do_Assinante & " And Codigo_horarios = " &
                                    strCodigoHorario
        Dim ObjNovoOleDb As New ClasseOleDb
        Dim strValor As String
        ObjNovoOleDb.Abrir()
        Try
            ObjNovoOleDb.AtivaRdrRegistro(SQL)
            ObjNovoOleDb.rdrRegistro.Read()
            HorarioComboBox.Text = ObjNovoOleDb.rdrRegistro("Hora").ToString
            'O DateTimePicker do Mono só aceita Text no formato longo: a data entra por Value
            DateTimePicker1.Value = CDate(ObjNovaRotinasDiversas.DesinverteData(ObjNovoOleDb.rdrRegistro("Data").ToString))
            ProcedimentoComboBox.Text = ObjNovoOleDb.rdrRegistro("Procedimento").ToString
            strValor = ObjNovoOleDb.rdrRegistro("Credito").ToString
            Try
                ' The value is shown in the culture's number format, for example 45 becomes
                ' "45,00" under a comma-decimal culture. Text that is not numeric is shown as
                ' stored.
                ValorTextBox.Text = Format(CDbl(strValor), "##,###.00")
            Catch ex As Exception
                ValorTextBox.Text = strValor
            End Try
            ' The flag columns hold "S" for yes. Any other value, including empty, leaves the box
            ' unticked.
            PagoCheckBox.Checked = IIf(ObjNovoOleDb.rdrRegistro("Pago").ToString = "S", True, False)
            If PagoCheckBox.Checked Then JaEstavaPago = True
            TransporteCheckBox.Checked =
                IIf(ObjNovoOleDb.rdrRegistro("Transporte").ToString = "S", True, False)
            StatusTextBox.Text = ObjNovoOleDb.rdrRegistro("Status").ToString
            NomeAnimalTextBox.Text = ObjNovoOleDb.rdrRegistro("NomeAnimal").ToString
            RacaTextBox.Text = ObjNovoOleDb.rdrRegistro("Raca").ToString
            NomeCompletoTextBox.Text = ObjNovoOleDb.rdrRegistro("NomeCompleto").ToString
            ' In edit mode the animal comes from the stored booking, replacing the code passed to
            ' the constructor, and the owner from that animal.
            If xAcao = "EDITAR" Then strCodigoAnimal = ObjNovoOleDb.rdrRegistro("Codigo_Animal").ToString
            strCodigo_Proprietario = ObjNovoOleDb.rdrRegistro("Codigo_Proprietario").ToString
            ObjNovoOleDb.Fechar()
        Catch ex As Exception
            ObjNovoOleDb.Fechar()
            MsgBox("Selecione um registro para editar!")
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the free half-hour slots from 08:00 to 18:00 for a date. The result has two shapes:
    ''' the full 21-element list when the date has no bookings and is not today, and otherwise a
    ''' 22-element array with the free slots packed at the front and Nothing in the unused tail.
    ''' </summary>
    Friend Shared Function HorariosVagos(ByVal xdata As String) As String()
        Dim horarios(20) As String
        horarios(0) = "08:00"
        horarios(1) = "08:30"
        horarios(2) = "09:00"
        horarios(3) = "09:30"
        horarios(4) = "10:00"
        horarios(5) = "10:30"
        horarios(6) = "11:00"
        horarios(7) = "11:30"
        horarios(8) = "12:00"
        horarios(9) = "12:30"
        horarios(10) = "13:00"
        horarios(11) = "13:30"
        horarios(12) = "14:00"
        horarios(13) = "14:30"
        horarios(14) = "15:00"
        horarios(15) = "15:30"
        horarios(16) = "16:00"
        horarios(17) = "16:30"
        horarios(18) = "17:00"
        horarios(19) = "17:30"
        horarios(20) = "18:00"
        ' This is a second reference to the same array, not a copy.
        Dim Hora_Cada_30_Minutos As String() = horarios
        ' Has 22 slots, one more than the 21 candidates. j fills it from index 0, so every slot
        ' after the last free one stays Nothing.
        Dim HorariosDisponiveis(21) As String
        Dim SQL As String

        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        ' The date is built with DataInvertida(…, False), the same form AdicionarOuEditar stores.
        ' That match is what makes saved bookings show up as taken here.
        SQL = "SELECT hora FROM bthorarios WHERE id_assinante = " & _
            Id_do_Assinante & " AND data = '" & _
            ObjNovaRotinasDiversas.DataInvertida(CDate(xdata), False) & "'"
        Dim ObjNovoOleDb As New ClasseOleDb
        ObjNovoOleDb.Abrir()
        ' When the date query gives zero for a day other than today, the full 21-slot list is
        ' returned straight away, since the past-time filter below only applies to today.
        If ObjNovoOleDb.NumeroDeRegistros(SQL) = 0 AndAlso CDate(xdata).ToShortDateString <> Today.ToShortDateString Then
            ObjNovoOleDb.Fechar()
            Return Hora_Cada_30_Minutos
        End If

        Dim j As Integer = 0
        For i = 0 To 20
            ' For today, slots earlier than the current time plus 15 minutes are skipped. The test
            ' compares strings ordinally, so it orders correctly only while ToShortTimeString
            ' gives zero-padded 24-hour "HH:mm". For example, at 09:20 the cutoff is "09:35", so
            ' slots up to 09:30 are dropped and 10:00 is kept.
            If CDate(xdata).ToShortDateString = Today.ToShortDateString And Hora_Cada_30_Minutos(i).Trim < Now.AddMinutes(15.0).ToShortTimeString Then
                'não coloca as horas anteriores a hora atual
            Else
                ' Runs one count query per slot. A slot is free only when no booking exists for
                ' this subscriber, date and exact hora text.
                SQL = "SELECT hora FROM bthorarios WHERE id_assinante = " &
                    Id_do_Assinante & " AND data = '" &
                    ObjNovaRotinasDiversas.DataInvertida(CDate(xdata), False) &
                    "' AND hora = '" & Hora_Cada_30_Minutos(i) & "'"
                If ObjNovoOleDb.NumeroDeRegistros(SQL) = 0 Then
                    HorariosDisponiveis(j) = Hora_Cada_30_Minutos(i)
                    j = j + 1
                End If
            End If
        Next
        ObjNovoOleDb.Fechar()
        Return HorariosDisponiveis
    End Function

    Private Sub PreencherCombos()
        Dim intContador As Integer = 0
        HorarioComboBox.Items.Clear()
        Try
            ' If HorariosVagos throws, for example on an unparsable date, the hour combo is left
            ' empty.
            HorarioComboBox.Items.AddRange(HorariosVagos(DateTimePicker1.Text))
        Catch ex As Exception

        End Try
        ProcedimentoComboBox.Items.Clear()
        Try
            ' The upper bound gives the last row index of a two-column array. Its Length is 2n, so
            ' (2n − 2) / 2 = n − 1, and 5 procedures give Length 10 and a bound of 4. An unset
            ' array throws here, and the outer Catch leaves the combo empty.
            For intContador = 0 To (MatrizCodigoProcedimento.Length - 2) / 2
                Try
                    ProcedimentoComboBox.Items.Add(MatrizCodigoProcedimento(intContador, 1))
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception
        End Try

        ' The groomer list must be loaded before SelectedValue can match an entry in it.
        CarregaTosadores()
        Try
            'Os valores do combo são inteiros (CarregaCombo)
            TosadorComboBox.SelectedValue = CInt(strCodigo_Tosador)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CarregaTosadores()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        ObjNovaRotinasDiversas.CarregaCombo(TosadorComboBox,
                                            "SELECT tosador,Codigo_tosador FROM tosadores WHERE id_assinante = " &
                                            Id_do_Assinante & " ORDER BY Tosador")
    End Sub

    ''' <summary>
    ''' Scans the groomer array for the first row whose column 1 equals the name and returns its
    ''' column 0. It returns "" when nothing matches or the scan throws.
    ''' </summary>
    Private Function CodigoDoTosador(ByVal xNome As String) As String
        Dim ContTosador As Integer
        CodigoDoTosador = ""
        Try
            For ContTosador = 0 To (MatrizCodigoTosador.Length - 2) / 2
                If xNome = MatrizCodigoTosador(ContTosador, 1) Then
                    CodigoDoTosador = MatrizCodigoTosador(ContTosador, 0)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Makes sure an animal is chosen before a new booking is filled. It opens the animal picker
    ''' when ADICIONAR has no code, and always for ADIC_MESMO_DONO, where the picker is given the
    ''' owner code.
    ''' </summary>
    Private Sub LocalizarAnimal()
        Dim ObjNovoAnimaisLocalizar As FormAnimaisLocalizar
        If xAcao = "ADICIONAR" Then
            If strCodigoAnimal.Length = 0 Or strCodigoAnimal = "0" Then
                ObjNovoAnimaisLocalizar = New FormAnimaisLocalizar("0", "0")
                ObjNovoAnimaisLocalizar.ShowDialog()
                ' The result is read before Dispose. "0" or "" means nothing was chosen, and the
                ' check further down handles that.
                strCodigoAnimal = ObjNovoAnimaisLocalizar.xId_Animal
                ObjNovoAnimaisLocalizar.Dispose()
            End If
        End If

        If xAcao = "ADIC_MESMO_DONO" Then
            ObjNovoAnimaisLocalizar = New FormAnimaisLocalizar("0", strCodigo_Proprietario)
            ObjNovoAnimaisLocalizar.ShowDialog()
            strCodigoAnimal = ObjNovoAnimaisLocalizar.xId_Animal
            ObjNovoAnimaisLocalizar.Dispose()
            ' Turns the action into ADICIONAR so that saving runs the INSERT branch.
            xAcao = "ADICIONAR"
        End If

        Try
            ' Close does not end this method, so the steps below still run after it. A Nothing
            ' code makes Length throw, and that path also closes the form.
            If strCodigoAnimal.Length = 0 Or strCodigoAnimal = "0" Then Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
        ' This fills RacaTextBox, which must happen before the procedure default below, because
        ' that default sets off the price lookup by breed.
        PreencherCamposNovoRegistro()
        Try
            ' Each default sits in its own Try, so that an empty combo, where SelectedIndex = 0
            ' throws, does not skip the combos after it.
            If Len(HorarioComboBox.Text) = 0 Then
                HorarioComboBox.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

        Try
            If Len(TosadorComboBox.Text) = 0 Then
                TosadorComboBox.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

        Try
            If Len(ProcedimentoComboBox.Text) = 0 Then
                ' Setting SelectedIndex raises SelectedIndexChanged, which runs ValorDoProced and
                ' fills in the price for the default procedure.
                ProcedimentoComboBox.SelectedIndex = 0
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Loads the chosen animal's name and breed along with its owner, replacing
    ''' strCodigo_Proprietario with the owner of that animal. Any failure, including no matching
    ''' row, is swallowed and leaves the fields blank.
    ''' </summary>
    Private Sub PreencherCamposNovoRegistro()
        If strCodigoAnimal = "" Or strCodigoAnimal = "0" Then Me.Close()

        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim ObjNovoOleDb As New ClasseOleDb
        Try
            Dim SQL As String = "SELECT  a.NomeAnimal, r.Raca, a.Codigo_Proprietario, c.NomeCompleto " &
                                "FROM  animais AS a, clientes AS c, racas AS r " &
                                "WHERE  a.Codigo_Proprietario = c.Codigo_Proprietario AND " &
                                "r.Codigo_Raca = a.Codigo_Raca " &
                                "AND a.id_assinante = " & Id_do_Assinante & " AND a.Codigo_Animal = " &
                                strCodigoAnimal
            ObjNovoOleDb.Abrir()
            ObjNovoOleDb.AtivaRdrRegistro(SQL)
            ObjNovoOleDb.rdrRegistro.Read()
            NomeAnimalTextBox.Text = ObjNovoOleDb.rdrRegistro("nomeanimal").ToString
            RacaTextBox.Text = ObjNovoOleDb.rdrRegistro("raca").ToString
            strCodigo_Proprietario = ObjNovoOleDb.rdrRegistro("Codigo_Proprietario").ToString
            NomeCompletoTextBox.Text = ObjNovoOleDb.rdrRegistro("nomecompleto").ToString
            ObjNovoOleDb.Fechar()
        Catch ex As Exception
            ObjNovoOleDb.Fechar()
        End Try
    End Sub

    ''' <summary>
    ''' Builds an INSERT or UPDATE on bthorarios from the form and returns True only when ExecutaSQL
    ''' succeeds. Any other xAcao leaves ComandoSQL unset.
    ''' </summary>
    Private Function AdicionarOuEditar() As Boolean
        AdicionarOuEditar = False
        Dim ObjNovoOleDb As New ClasseOleDb
        ObjNovoOleDb.Abrir()
        If xAcao = "ADICIONAR" Then
            ObjNovoOleDb.ComandoSQL =
                "INSERT INTO bthorarios (id_assinante, data, hora, codigo_tosador, promocao, codigo_animal, " &
                "procedimento, codigo_proprietario, credito, pago, transporte, status) " &
                "VALUES (@id_assinante, @Data, @Hora, @Codigo_Tosador, @Promocao, @Codigo_Animal, @Procedimento," &
                " @Codigo_Proprietario, @Credito, @Pago, @Transporte, @Status)"
        ElseIf xAcao = "EDITAR" Then
            ObjNovoOleDb.ComandoSQL = "UPDATE bthorarios " &
                "SET " & "id_assinante = @id_assinante, " &
                "Data = @Data, " &
                "Hora = @Hora, " &
                "Codigo_Tosador = @Codigo_Tosador, " &
                "Promocao = @Promocao, " &
                "Codigo_Animal = @Codigo_Animal, " &
                "Procedimento = @Procedimento, " &
                "Codigo_Proprietario = @Codigo_Proprietario, " &
                "Credito = @Credito, " &
                "Pago = @Pago, " &
                "Transporte = @Transporte, " &
                "Status = @Status " &
                "WHERE id_assinante = @id_assinante AND Codigo_Horarios = @Codigo_Horarios"
        End If
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        ObjNovoOleDb.CriaComandoSQL()
        ' The parameters are added in the order their placeholders first appear in the statement.
        ' @Codigo_Horarios is added last, and only for the UPDATE.
        ObjNovoOleDb.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' The date is saved in the DataInvertida form that HorariosVagos queries with, so the
        ' booked slot disappears from the free list.
        ObjNovoOleDb.AdicionaParametros("@Data",
                                        ObjNovaRotinasDiversas.DataInvertida(CDate(DateTimePicker1.Text), False))
        ObjNovoOleDb.AdicionaParametros("@Hora", HorarioComboBox.Text)
        ObjNovoOleDb.AdicionaParametros("@Codigo_Tosador", TosadorComboBox.SelectedValue.ToString)
        ObjNovoOleDb.AdicionaParametros("@Promocao",
                                        IIf(PromocaoCheckBox.Checked, "S", "N"))
        ObjNovoOleDb.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        ObjNovoOleDb.AdicionaParametros("@Procedimento", ProcedimentoComboBox.Text)
        ObjNovoOleDb.AdicionaParametros("@Codigo_Proprietario", strCodigo_Proprietario)
        ' Credito is saved as the text in the box, for example "45,00" after the Leave formatting.
        ObjNovoOleDb.AdicionaParametros("@Credito", ValorTextBox.Text)
        ObjNovoOleDb.AdicionaParametros("@Pago",
                                        IIf(PagoCheckBox.Checked, "S", "N"))
        ObjNovoOleDb.AdicionaParametros("@Transporte",
                                        IIf(TransporteCheckBox.Checked, "S", "N"))
        ObjNovoOleDb.AdicionaParametros("@Status", StatusTextBox.Text)
        If xAcao = "EDITAR" Then
            ObjNovoOleDb.AdicionaParametros("@Codigo_Horarios", strCodigoHorario)
        End If
        If ObjNovoOleDb.ExecutaSQL Then
            AdicionarOuEditar = True
            ' The animal's history is appended to only on an insert, so editing a booking adds no
            ' second history line.
            If xAcao = "ADICIONAR" Then GravarRelatorioBanhoTosa()
        Else
            MsgBox("Falha ao gravar registro.")
        End If
        ObjNovoOleDb.Fechar()
    End Function

    ''' <summary>
    ''' Reads the animal's RelatorioBanhoTosa text, appends a line of the form
    ''' "&lt;today&gt;.&lt;procedure&gt;" and writes the whole text back. The read is filtered only
    ''' by animal code, while the write is also filtered by subscriber.
    ''' </summary>
    Private Sub GravarRelatorioBanhoTosa()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim ObjNovoOleDb As New ClasseOleDb
        ObjNovoOleDb.Abrir()
        Dim strValor As String =
                ObjNovaRotinasDiversas.RetornaConteudoCampo("SELECT RelatorioBanhoTosa FROM animais WHERE Codigo_Animal = " &
                                                            strCodigoAnimal)
        ' A CRLF comes first, so an empty history starts with a blank line and then the new entry.
        Dim strTextoAcrescentar As String = strValor & vbCrLf & Today.ToShortDateString & "." & ProcedimentoComboBox.Text
        Dim SQL As String = "UPDATE animais SET RelatorioBanhoTosa = @RelatorioBanhoTosa " &
            "WHERE id_assinante = @id_assinante AND Codigo_Animal = @Codigo_Animal"

        Try
            ObjNovoOleDb.ComandoSQL = SQL
            ObjNovoOleDb.CriaComandoSQL()
            ObjNovoOleDb.AdicionaParametros("@RelatorioBanhoTosa", strTextoAcrescentar)
            ObjNovoOleDb.AdicionaParametros("@id_assinante", Id_do_Assinante)
            ObjNovoOleDb.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
            If Not ObjNovoOleDb.ExecutaSQL Then MsgBox("Falha ao gravar dados na ficha do animal.")
        Catch ex As Exception

        End Try
        ObjNovoOleDb.Fechar()
    End Sub

    ''' <summary>
    ''' Appends a financial line to the owner's RelatFinanceiro text and writes it back, using the
    ''' same read-then-update pattern as the animal history.
    ''' </summary>
    Private Sub GravarContabEmclientes()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim StrValor As String =
                ObjNovaRotinasDiversas.RetornaConteudoCampo("SELECT RelatFinanceiro FROM clientes WHERE Codigo_Proprietario = " &
                                                            strCodigo_Proprietario)
        Try
            ' Builds the line, for example "<today>.(Rex). Banho. R$ 45,00" under a comma-decimal
            ' culture. A non-numeric value makes CDbl throw, which skips the append, and the text
            ' is then written back unchanged.
            StrValor = StrValor & vbCrLf & Today.ToShortDateString & ".(" & NomeAnimalTextBox.Text & "). " &
                       ProcedimentoComboBox.Text & ". R$ " & Format(CDbl(ValorTextBox.Text), "#,###.00")
        Catch ex As Exception

        End Try

        Dim SQL As String = "UPDATE clientes SET RelatFinanceiro = @RelatFinanceiro " &
                            "WHERE id_assinante = @id_assinante AND Codigo_Proprietario = @Codigo_Proprietario"
        Dim ObjNovoOleDb As New ClasseOleDb
        ObjNovoOleDb.Abrir()
        Try
            ObjNovoOleDb.ComandoSQL = SQL
            ObjNovoOleDb.CriaComandoSQL()
            ObjNovoOleDb.AdicionaParametros("@RelatFinanceiro", StrValor)
            ObjNovoOleDb.AdicionaParametros("@id_assinante", Id_do_Assinante)
            ObjNovoOleDb.AdicionaParametros("@Codigo_Proprietario", strCodigo_Proprietario)
            If Not ObjNovoOleDb.ExecutaSQL Then MsgBox("Falha ao gravar dados na ficha do cliente")
        Catch ex As Exception
        End Try
        ObjNovoOleDb.Fechar()
    End Sub

    ''' <summary>
    ''' Inserts one income row in livrocaixa dated today, not on the booking date, with the
    ''' displayed value as entrada and "0,00" as saida.
    ''' </summary>
    Private Sub GravarContabNolivrocaixa()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim SQL As String = ""
        Dim ObjNovoOleDb As New ClasseOleDb
        ObjNovoOleDb.Abrir()
        Try
            SQL = "INSERT INTO livrocaixa (id_assinante, Codigo_Proprietario, data, cliente, cidade, referente, veterinario, entrada, saida, FormaDePgto) "
            SQL = SQL & "VALUES (@id_assinante, @Codigo_Proprietario, @data, @cliente, @cidade, @referente, @veterinario, @entrada, @saida, @FormaDePgto)"

            ObjNovoOleDb.ComandoSQL = SQL
            ObjNovoOleDb.CriaComandoSQL()
            ObjNovoOleDb.AdicionaParametros("@id_assinante", Id_do_Assinante.ToString)
            ObjNovoOleDb.AdicionaParametros("@Codigo_Proprietario", strCodigo_Proprietario)
            ObjNovoOleDb.AdicionaParametros("@data", ObjNovaRotinasDiversas.DataInvertida(Today.ToShortDateString, False))
            ObjNovoOleDb.AdicionaParametros("@cliente", NomeCompletoTextBox.Text)
            ObjNovoOleDb.AdicionaParametros("@cidade", "")
            ' The reference is cut to 50 characters, for example "(Rex).Banho e tosa". The groomer
            ' name goes into the veterinario column, cut to 25 characters.
            ObjNovoOleDb.AdicionaParametros("@referente", Mid("(" & NomeAnimalTextBox.Text & ")." & ProcedimentoComboBox.Text, 1, 50))
            ObjNovoOleDb.AdicionaParametros("@veterinario", Mid(TosadorComboBox.Text, 1, 25))
            ObjNovoOleDb.AdicionaParametros("@entrada", ValorTextBox.Text)
            ObjNovoOleDb.AdicionaParametros("@saida", "0,00")
            ObjNovoOleDb.AdicionaParametros("@FormaDePgto", "")
            If Not ObjNovoOleDb.ExecutaSQL Then MsgBox("Falha ao gravar no Livro Caixa.")
        Catch ex As Exception

        End Try
        ObjNovoOleDb.Fechar()
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads PromocaoComissao.svt beside the executable. Its first seven lines say "True" or
    ''' something else for weekdays 0 to 6, and these are followed by the discount, the commission
    ''' and the transport value. A missing file leaves every setting Nothing, and a short file stops
    ''' at the first missing line, because Trim on Nothing throws.
    ''' </summary>
    Private Sub PromocaoEComissao()
        If IO.File.Exists(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt") Then
            Dim sr As New IO.StreamReader(My.Application.Info.DirectoryPath & "\Arquivos\SVT\PromocaoComissao.svt", System.Text.Encoding.Default)
            Dim strValor As String
            Dim i As Integer
            Try
                For i = 0 To 6
                    Dim strDia As String = (i).ToString
                    strValor = sr.ReadLine.Trim
                    ' The slot stores its own index as text. For example, "True" on the third line
                    ' (i = 2) stores "2", which DayOfWeek gives for Tuesday.
                    DiasDePromocao(i) = IIf(strValor = "True", strDia, "")
                Next
            Catch ex As Exception
            End Try
            Try
                DescontroPromocao = sr.ReadLine.Trim
                ComissaoTosador = sr.ReadLine.Trim
                ValorTransporte = sr.ReadLine.Trim
            Catch ex As Exception
            End Try
            sr.Close()
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the date's weekday is among the promotion days by comparing DayOfWeek with
    ''' the stored weekday numbers.
    ''' </summary>
    Private Function EDiaDePromocao(ByVal xdata As Date) As Boolean
        Dim DiaCorrente As Integer
        Dim flagHaPromocao As Boolean = False
        DiaCorrente = 8
        Try
            DiaCorrente = xdata.DayOfWeek
        Catch ex As Exception
            Return flagHaPromocao
        End Try
        Try
            For i As Integer = 0 To 6
                ' The Len check is needed because Val("") is 0. Without it, every non-promotion
                ' slot would match Sunday (DayOfWeek 0).
                If Len(DiasDePromocao(i)) > 0 AndAlso DiaCorrente = Val(DiasDePromocao(i)) Then
                    flagHaPromocao = True
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
        Return flagHaPromocao
    End Function

    Private Sub ProcedimentoComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       ProcedimentoComboBox.SelectedIndexChanged
        ValorDoProced()
    End Sub

    ''' <summary>
    ''' Looks up the price of the selected procedure for the animal's breed, applies the promotion
    ''' discount and puts the result in ValorTextBox. The LIKE patterns add no wildcards, so they
    ''' match the sanitized text as given. Valor starts as the current box text, so a failed lookup
    ''' keeps the old value.
    ''' </summary>
    Private Sub ValorDoProced()
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        Dim Valor As String = ValorTextBox.Text
        Dim SQL As String = "SELECT racas.Codigo_Raca, racas.Raca, btprecos.Codigo_Precos, " &
                            "btprecos.Valor, btprocedimentos.Codigo_Procedimento , btprocedimentos.Procedimento FROM " &
                            "racas,btprecos,btprocedimentos WHERE racas.Codigo_Raca = btprecos.Codigo_Raca " &
                            "AND btprecos.Codigo_Procedimento = btprocedimentos.Codigo_Procedimento AND " &
                            "racas.id_assinante = " & Id_do_Assinante & " AND  " &
                            "(racas.Raca LIKE '" & ObjNovaRotinasDiversas.SanitizaCampo(RacaTextBox.Text.Trim) & "') " &
                            "AND (btprocedimentos.Procedimento LIKE '" & ObjNovaRotinasDiversas.SanitizaCampo(ProcedimentoComboBox.Text) &
                            "') " &
                            "ORDER BY racas.Raca, btprocedimentos.Procedimento"
        Dim ObjNovoOleDb As New ClasseOleDb
        Dim Tabela As DataTable = Nothing
        ObjNovoOleDb.Abrir()
        Try
            Tabela = ObjNovoOleDb.RetornaTable(SQL)
            DataTable5DataGridView.DataSource = Tabela
            ObjNovaRotinasDiversas.DaUmTempo(1)
            ' Column indexes follow the SELECT column order above: 3 is btprecos.Valor and 1 is
            ' racas.Raca. Reordering the query moves these. They are read from the table, not from
            ' the hidden grid, whose rows Mono may not have filled yet. The dot becomes a comma
            ' before CInt so "45.00" reads as 45 under a comma-decimal culture.
            Valor = Replace(Tabela.Rows(0)(3).ToString, ".", ",")
            ' CInt rounds to the nearest even integer on ties, so "45,40" gives 45 and "45,50"
            ' gives 46.
            Valor = CInt(Valor).ToString
        Catch ex As Exception

        End Try
        ObjNovoOleDb.Fechar()

        If Valor.Length > 0 Then
            If Me.EDiaDePromocao(CDate(DateTimePicker1.Text).ToShortDateString) Or PromocaoCheckBox.Checked Then
                ' Takes the percentage off and rounds with CInt. For example, price 50 with
                ' discount "10" gives 50 × 90 / 100 = 45, and 45 with the same discount gives
                ' 40.5, which rounds to 40.
                Valor = CInt(CDbl(Valor) * ((100.0 - DescontroPromocao) / 100.0)).ToString
            End If
        End If
        Try
            ' Asks before overwriting only when the box already holds a value, the row's breed
            ' equals RacaTextBox exactly and the new value differs. With no table or no row, this
            ' throws, the exception is swallowed and the box is overwritten without asking.
            If ValorTextBox.Text.Length > 0 And Tabela.Rows(0)(1).ToString = RacaTextBox.Text _
               And ValorTextBox.Text <> Valor Then
                ' Answering No keeps the value that was typed.
                If MsgBoxResult.No = MsgBox("Alterar o valor do procedimento", MsgBoxStyle.YesNo, "Banho e Tosa") Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        ValorTextBox.Text = Valor
    End Sub

    ''' <summary>
    ''' Scans the procedure array for the first row whose column 1 equals the name and returns its
    ''' column 0. It returns "" when nothing matches or the scan throws.
    ''' </summary>
    Private Function RetornaCodigoProc(ByVal proced As String) As String
        Dim ContProced As Integer
        RetornaCodigoProc = ""
        Try
            For ContProced = 0 To (MatrizCodigoProcedimento.Length - 2) / 2
                If proced = MatrizCodigoProcedimento(ContProced, 1) Then
                    RetornaCodigoProc = MatrizCodigoProcedimento(ContProced, 0)
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Function

    Private Sub btntosadores_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntosadores.Click
        ' The selection is saved before the listing opens, because reloading the combo replaces
        ' its items, and it is restored afterwards.
        Dim Selecionado As Object = TosadorComboBox.SelectedValue
        FormtosadoresListagem.ShowDialog()
        'O combo passa a mostrar os tosadores adicionados, editados ou excluídos na listagem
        CarregaTosadores()
        If Selecionado IsNot Nothing Then TosadorComboBox.SelectedValue = Selecionado
    End Sub

    Private Sub StatusTextBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusTextBox.Click,
                                                                                                          StatusTextBox.DoubleClick,
                                                                                                          StatusTextBox.KeyPress
        ' Click, DoubleClick and KeyPress are all wired here, so each of those events moves the
        ' status one step on.
        MudaCorProced()
    End Sub

    ''' <summary>
    ''' Cycles the status 0 → 1 → 2 → 3 → 0. Empty or unknown text starts at 1.
    ''' </summary>
    Private Sub MudaCorProced()
        With StatusTextBox
            Select Case .Text
                Case "0"
                    .Text = "1"
                Case "1"
                    .Text = "2"
                Case "2"
                    .Text = "3"
                Case "3"
                    .Text = "0"
                Case Else
                    .Text = "1"
            End Select
        End With
        MostraCorProced()
    End Sub

    ''' <summary>
    ''' Sets the fore colour to the back colour, so the digit is hidden and only the colour shows.
    ''' Text other than 0 to 3 leaves the colours unchanged.
    ''' </summary>
    Private Sub MostraCorProced()
        Try
            With StatusTextBox
                Select Case .Text
                    Case "0"
                        .BackColor = Color.White
                        .ForeColor = Color.White
                    Case "1"
                        .BackColor = Color.Red
                        .ForeColor = Color.Red
                    Case "2"
                        .BackColor = Color.Yellow
                        .ForeColor = Color.Yellow
                    Case "3"
                        .BackColor = Color.Green
                        .ForeColor = Color.Green
                End Select
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ValorTextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        ValorTextBox.KeyPress
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        ' Replaces each typed character with the character whose code NumeroEVirgula returns for
        ' this key event.
        e.KeyChar = Chr(ObjNovaRotinasDiversas.NumeroEVirgula(e))
    End Sub

    Private Sub ValorTextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValorTextBox.Leave
        Try
            ' Reformats the value in the culture's number format when focus leaves the box.
            ' Non-numeric text is left as typed.
            ValorTextBox.Text = Format(CDbl(ValorTextBox.Text), "##,###.00")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Also runs when Load or the edit load sets the date. It rebuilds the free slots for the new
    ''' day and, like Load, only ever ticks the promotion box.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        DateTimePicker1.ValueChanged
        HorarioComboBox.Items.Clear()
        Try
            HorarioComboBox.Items.AddRange(HorariosVagos(DateTimePicker1.Text))
        Catch ex As Exception

        End Try
        If EDiaDePromocao(CDate(DateTimePicker1.Text)) Then
            PromocaoCheckBox.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Takes a price chosen in the price listing and applies the same discount formula as
    ''' ValorDoProced. If no price comes back, an exception is swallowed and the box is left as it
    ''' was.
    ''' </summary>
    Private Sub btnPrecos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrecos.Click
        Dim strValor As String
        Try
            FormPrecosBtListagem.ShowDialog()
            strValor = FormPrecosBtListagem.StrValorRetorno
            FormPrecosBtListagem.Dispose()
            If strValor.Length > 0 Then
                If EDiaDePromocao(CDate(DateTimePicker1.Text)) Or PromocaoCheckBox.Checked Then
                    strValor = CInt(CDbl(strValor) * ((100.0 - DescontroPromocao) / 100.0)).ToString
                End If
                ValorTextBox.Text = strValor
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Needs a date, an hour and a groomer before saving. If saving fails, Yes keeps the form open
    ''' and No closes it.
    ''' </summary>
    Private Sub btnOk3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk3.Click
        If DateTimePicker1.Text.Length = 0 Or HorarioComboBox.Text.Length = 0 Or TosadorComboBox.Text.Length = 0 Then
            MsgBox("Preencha os campos data, hora e tosador", MsgBoxStyle.Information)
            Exit Sub
        End If

        If Not AdicionarOuEditar() Then
            If MsgBoxResult.Yes = MsgBox("Continuar no formulário?", MsgBoxStyle.YesNo, "Falha ao salvar dados") Then
                Exit Sub
            End If
            Me.Close()
            Exit Sub
        End If
        ' A new booking starts with JaEstavaPago False, so ticking Pago writes both entries. An
        ' edit writes them only when the booking was unpaid on load.
        If Not JaEstavaPago And PagoCheckBox.Checked Then
            GravarContabNolivrocaixa()
            GravarContabEmclientes()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the animal's full record in edit mode without blocking this form, but only when
    ''' PodeEntrar allows access to "animais".
    ''' </summary>
    Private Sub btnFichaCompleta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFichaCompleta.Click
        Dim ObjNovaRotinasDiversas As New ClasseRotinasDiversas
        If ObjNovaRotinasDiversas.PodeEntrar("animais", False) Then
            Dim ObjNovoAnimaisCadastros As New FormAnimaisCadastro(strCodigoAnimal, "0", "EDITAR")
            ObjNovoAnimaisCadastros.Show()
        Else
            MsgBox("Acesso restrito")
        End If
    End Sub
End Class

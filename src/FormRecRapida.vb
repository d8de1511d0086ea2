''' <summary>
''' Builds a quick prescription for one animal (xId_Animal, set in the constructor) from medicines
''' belonging to the current subscriber (Id_do_Assinante). A search box runs through
''' Listagemmedicamentos, MultCriterio and VetorCampo to fill ListTodos with medicine names, and the
''' move buttons shift names between ListTodos and ListSelecionados. Finishing turns the selected
''' names into a NOME criterion for ReceitaRapida. ReceitaRapida asks for a weight if none is set
''' and calls EscreveReceita for each matching medicine, logging each one to relat_receitas. It then
''' saves the joined text in the subscriber's 'Geral' recipe row and opens that row in
''' FormreceitasCadastro for editing.
''' </summary>
Public Class FormRecRapida
    ''' <summary>
    ''' Animal id kept as text; only a Val greater than zero counts as a real animal, otherwise 0 is
    ''' used in queries and inserts.
    ''' </summary>
    Dim xId_Animal As String
    Public Sub New(ByVal id_animal As String)
        InitializeComponent()
        xId_Animal = id_animal
    End Sub

    Private Sub FormRecRapida_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim Xe As String = ""
        Dim myRotinas As New ClasseRotinasDiversas
        ' An empty or non-numeric id gives Val 0, so no query runs and the weight box stays empty;
        ' ReceitaRapida then prompts for the weight.
        If Val(xId_Animal) > 0 Then
            Xe = myRotinas.RetornaConteudoCampo("SELECT Peso FROM animais WHERE Codigo_Animal = " & Val(xId_Animal))

        End If
        PesoTextBox.Text = Xe
    End Sub

    ''' <summary>
    ''' Builds a SQL condition of LIKE tests from free text. Example: "dipirona e amoxicilina"
    ''' becomes "dipirona, amoxicilina", which splits into two terms and gives "NOME like
    ''' '%dipirona%' Or NOME  like '%amoxicilina%' OR PRINCATIVO  like '%dipirona%' OR PRINCATIVO
    ''' like '%amoxicilina%'".
    ''' </summary>
    Private Function MultCriterio(ByVal Pesquisa As String, ByVal Campo1 As String, ByVal Campo2 As String, ByVal OrAnd As String) As String
        Dim IN_Or(2) As Integer
        Dim myRotinas As New ClasseRotinasDiversas
        Pesquisa = Trim(Pesquisa)
        Try
            ' Normalises the separators before splitting: " e " and ";" both become commas, and ".
            ' " is removed.
            Pesquisa = myRotinas.LocalizarSubstituir(Pesquisa, " e ", ", ")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Try
            Pesquisa = myRotinas.LocalizarSubstituir(Pesquisa, ";", ",")
        Catch ex As Exception

        End Try
        Try
            Pesquisa = myRotinas.LocalizarSubstituir(Pesquisa, ". ", "")
        Catch ex As Exception

        End Try

        ' VetorCampo returns a 1-based array whose element 0 is never filled, so the Len > 0
        ' checks below skip it.
        Dim vt_Pesquisa = VetorCampo(Pesquisa, ",")
        Dim QtCR = vt_Pesquisa.Count

        ' Falls back to a condition that matches any value of Campo1.
        If QtCR = 0 Then
            Return Campo1 & " like '%'"
        End If
        Dim Pesq As String = ""
        Try
            For i = 0 To QtCR
                If Len(vt_Pesquisa(i)) > 0 Then
                    If Len(Pesq) = 0 Then
                        ' Single quotes are doubled so that a term containing an apostrophe stays
                        ' inside the SQL literal.
                        Pesq = Campo1 & " like '%" & Replace(vt_Pesquisa(i), "'", "''") & "%'"
                    Else
                        Pesq = Pesq & " " & OrAnd & " " & Campo1 & "  like '%" & Replace(vt_Pesquisa(i), "'", "''") & "%'"
                    End If

                End If

            Next

        Catch ex As Exception

        End Try

        Try
            ' An empty Campo2 skips the second pass. Otherwise Campo2 tests are joined with OR
            ' whatever OrAnd is.
            If Len(Campo2) > 0 Then
                For i = 0 To QtCR
                    If Len(vt_Pesquisa(i)) > 0 Then
                        Pesq = Pesq & " OR " & Campo2 & "  like '%" & Replace(vt_Pesquisa(i), "'", "''") & "%'"
                    End If

                Next
            End If
        Catch ex As Exception

        End Try
        Return Pesq
    End Function
    ''' <summary>
    ''' Splits Texto on Separador into a 1-based array, with element 0 unused. The first piece is
    ''' not trimmed, the others are. Example: "a, b,c" has separators at 2 and 5, so By_C = 3, (1) =
    ''' "a", (2) = Trim(Mid(Texto,3,2)) = "b", (3) = Trim(Mid(Texto,6,1)) = "c".
    ''' </summary>
    Public Function VetorCampo(ByVal Texto As String, ByVal Separador As String) As String()
        Try
            Texto = Trim(Texto)
            Dim INS As Integer = 0
            ' Localiza o número de itens para
            ' decimensionar o vetor que será gerado.
            Dim N As Integer = 0
            Dim By_C As Integer = 1
            ' First pass counts the separators. InStr is 1-based, returns 0 when nothing is found,
            ' and resumes one character after the last hit; By_C ends as the separator count plus
            ' one.
            While (True)
                INS = InStr(INS + 1, Texto, Separador)
                If INS > 0 Then
                    By_C += 1
                    N += 1
                Else
                    Exit While
                End If
            End While
            ' With no separator, returns a two-element array holding the whole trimmed text at
            ' index 1.
            If By_C = 1 Then
                Dim vt_Retorno2(1) As String
                vt_Retorno2(1) = Texto
                Return vt_Retorno2
            End If

            Dim vt_Retorno(By_C) As String

            ' Second pass stores each separator's position at index 1..N, so piece i lies between
            ' positions i-1 and i.
            Dim vt_Indexage(N) As Integer
            INS = 0
            N = 0
            While (True) ' Preenche vetor com indexação:
                INS = InStr(INS + 1, Texto, Separador)
                If INS = 0 Then
                    Exit While
                End If
                N += 1
                vt_Indexage(N) = INS

            End While
            ' A separator at position 1 yields an empty first piece.
            If vt_Indexage(1) > 1 Then
                vt_Retorno(1) = Mid(Texto, 1, vt_Indexage(1) - 1)
            Else
                vt_Retorno(1) = ""
            End If
            For i2 As Integer = 2 To N
                vt_Retorno(i2) = Trim(Mid(Texto, vt_Indexage(i2 - 1) + 1, vt_Indexage(i2) - vt_Indexage(i2 - 1) - 1))
            Next
            ' INTD is the length after the last separator; a trailing separator makes the last
            ' piece "".
            Dim INTD = Texto.Length - vt_Indexage(N)
            vt_Retorno(By_C) = Trim(Mid(Texto, vt_Indexage(N) + 1, INTD))
            Return vt_Retorno

        Catch ex As Exception
            ' On any exception, returns the same shape as the no-separator case, holding "".
            Dim vt_Retorno2(1) As String
            vt_Retorno2(1) = ""
            Return vt_Retorno2
        End Try

    End Function

    ''' <summary>
    ''' Moves every search result to the selected list: all items are copied first, then the source
    ''' is cleared.
    ''' </summary>
    Private Sub btnTodos_Click(sender As System.Object, e As System.EventArgs) Handles btnTodos.Click
        Try
            For i As Integer = 0 To ListTodos.Items.Count - 1 Step 1
                ListSelecionados.Items.Add(ListTodos.Items(i))
            Next
            ListTodos.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnAdicionarUm_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdicionarUm.Click
        AdicionarUm()
    End Sub
    ''' <summary>
    ''' Moves the highlighted name. It is added before RemoveAt because ListTodos.Text is read from
    ''' the current selection. Pressing Enter in ListTodos also calls this.
    ''' </summary>
    Private Sub AdicionarUm()
        Try
            If ListTodos.SelectedIndex > -1 Then
                Me.ListSelecionados.Items.Add(ListTodos.Text)
                ListTodos.Items.RemoveAt(ListTodos.SelectedIndex)
            Else
                MsgBox("Selecione um medicamento", vbInformation, "Adicionar à lista")
            End If

        Catch ex As Exception
            MsgBox("Selecione um medicamento", vbInformation, "Adicionar à lista")
        End Try
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        ' Clears only the search results; ListSelecionados keeps its items.
        ListTodos.Items.Clear()
    End Sub
    ''' <summary>
    ''' Criterio is a SQL condition on medicamentos. N_Itens is the number of chosen medicines and
    ''' is passed to EscreveReceita, which leaves out the dashed underline when it is 5 or more.
    ''' </summary>
    Private Sub ReceitaRapida(ByVal Criterio As String, ByVal N_Itens As Integer)
        Dim myRotinas As New ClasseRotinasDiversas
        Dim RT_Medicamentos1, Txt As String
        Dim SQL As String
        Dim TXT_Receita As String = ""
        Dim TXT_Peso As String = PesoTextBox.Text
        Dim ASSINANTE As Integer = Id_do_Assinante
        Dim Y_Animal = "0"
        Try
            If Val(xId_Animal) > 0 Then Y_Animal = Val(xId_Animal)
        Catch ex As Exception
            Y_Animal = "0"
        End Try
        ' Commas become dots because Val only reads a dot as the decimal mark, so "12,5" gives
        ' 12.5. The prompt repeats until the weight is non-zero; a cancelled InputBox returns ""
        ' and asks again.
        While Val(Replace(TXT_Peso, ",", ".")) = 0
            TXT_Peso = Trim(InputBox("Peso do animal:", "Peso para o cálculo de dose", ""))
        End While

        PesoTextBox.Text = TXT_Peso

        ' With no criterion, the user types names and the search covers NOME and PRINCATIVO.
        If Len(Criterio) = 0 Then
            RT_Medicamentos1 = InputBox("medicamentos:", "Auxiliar de receitas", "medic1, medic2, medic3")
            Criterio = MultCriterio(RT_Medicamentos1, "NOME", "PRINCATIVO", "Or")
        End If

        ' The parentheses keep the ORs inside Criterio from escaping the id_assinante filter.
        SQL = "Select * from medicamentos WHERE id_assinante = " & Id_do_Assinante & " AND ( " & Criterio & " ) order by nome"

        ' A separate instance runs the inserts while the reader on LocalAbrir2 stays open.
        Dim LocalAbrir1 As ClasseOleDb = New ClasseOleDb
        LocalAbrir1.Abrir()

        Dim LocalAbrir2 As ClasseOleDb = New ClasseOleDb
        LocalAbrir2.Abrir()

        LocalAbrir2.AtivaRdrRegistro(SQL)
        While LocalAbrir2.rdrRegistro.Read 'Varre as linhas retornadas

            Dim Cod_Medic As String = LocalAbrir2.rdrRegistro("Codigo_Medicamento")
            ' Each medicine's block is appended after a line break, using the weight parsed as
            ' above.
            TXT_Receita = IIf(TXT_Receita.Length > 0, TXT_Receita & vbCrLf & EscreveReceita(Cod_Medic, Val(Replace(TXT_Peso, ",", ".")), N_Itens), EscreveReceita(LocalAbrir2.rdrRegistro("Codigo_Medicamento"), Val(Replace(TXT_Peso, ",", ".")), N_Itens))
            ' Logs one relat_receitas row per medicine, with today's date as formatted by
            ' DataInvertida. A failure only shows a message and the loop goes on.
            Txt = "INSERT INTO relat_receitas (Codigo_Medicamento,id_assinante,Codigo_Animal,Data) "
            Txt = Txt & " VALUES ("
            Txt = Txt & Cod_Medic & ", "
            Txt = Txt & Id_do_Assinante.ToString & ", "
            Txt = Txt & Y_Animal & ","

            Txt = Txt & "'" & myRotinas.DataInvertida(Today.ToShortDateString, False) & "')"
            LocalAbrir1.ComandoSQL = Txt
            LocalAbrir1.CriaComandoSQL()
            If Not LocalAbrir1.ExecutaSQL Then
                MsgBox("Falha ao salvar dados em relatório de receitas")
            End If
        End While

        LocalAbrir2.Fechar()
        LocalAbrir1.Fechar()

        Dim LocalAbrir3 As ClasseOleDb = New ClasseOleDb
        LocalAbrir3.Abrir()
        ' Each subscriber reuses a single recipe named 'Geral': an existing row is updated,
        ' otherwise one is inserted.
        SQL = "SELECT Codigo_Receita FROM receitas WHERE Nome = 'Geral' AND id_assinante = " & Id_do_Assinante.ToString
        LocalAbrir3.AtivaRdrRegistro(SQL)

        Dim xCodRec As String = ""
        If LocalAbrir3.rdrRegistro.Read() Then xCodRec = LocalAbrir3.rdrRegistro(0).ToString
        LocalAbrir3.Fechar()

        ' Reopens the connection closed just above, so the save can run on the same instance.
        LocalAbrir3.Abrir()

        If xCodRec.Length = 0 Then
            LocalAbrir3.ComandoSQL = "INSERT INTO receitas (id_assinante, Nome,Receita) VALUES (" & Id_do_Assinante.ToString & ", 'Geral', '" & Replace(TXT_Receita, "'", "''") & "')"
        Else
            LocalAbrir3.ComandoSQL = "UPDATE receitas SET Receita = '" & Replace(TXT_Receita, "'", "''") & "' WHERE Codigo_Receita = " & xCodRec

        End If
        LocalAbrir3.CriaComandoSQL()
        If Not LocalAbrir3.ExecutaSQL Then
            MsgBox("Erro ao salvar dados.", , "Receitas")
        End If
        LocalAbrir3.Fechar()
        ' After an insert, the new row's id comes from RetornaUltimoId so the edit form can open
        ' it.
        If xCodRec.Length = 0 Then xCodRec = myRotinas.RetornaUltimoId("receitas", "Codigo_Receita")

        ' Hands the saved recipe and the animal to the edit form in "EDITAR" mode, then closes
        ' this form.
        Dim ttt As New FormreceitasCadastro(xCodRec, xId_Animal, "EDITAR")
        ttt.Show()
        Me.Close()


    End Sub


    ''' <summary>
    ''' Reads one medicine by code for the current subscriber and returns its text block. The block
    ''' has a "Uso" header (underlined with dashes when N_Itens &lt; 5), an optional "(Vet) " mark,
    ''' the name followed by dashes, and an instruction line that always ends with "." and a line
    ''' break.
    ''' </summary>
    Friend Shared Function EscreveReceita(ByVal Registro As Integer, ByVal Peso As Double, ByVal N_Itens As Integer) As String
        Dim myRotinas As New ClasseRotinasDiversas
        EscreveReceita = ""

        Dim Txt As String
        Dim PP As String = ""
        Dim XVT As Integer
        Dim PE As String = ""

        Dim PL As String = ""
        Dim Verbo As String = ""
        Dim VL_PE# = 0
        Dim VL_CM# = 0
        Dim Apres As String = ""
        Dim Fator# = 0
        Dim FATORMULTIPLICA As Integer = 1
        Dim Uso As String = ""
        Dim Linha As String = ""
        Dim Nome As String = ""
        Dim DoseApres As String = ""
        Dim AdminCADA As Double = 0
        Dim MEDIDA_TEMPO As String = ""
        Dim PERIODO As String = ""

        ' With Resume Next, a failing read skips only its own statement and leaves the default
        ' declared above. For example, a missing row leaves Fator at 0, so no dose is written.
        On Error Resume Next
        Dim LocalAbrir As ClasseOleDb = New ClasseOleDb
        LocalAbrir.Abrir()
        Txt = "SELECT * FROM medicamentos WHERE id_assinante = " & Id_do_Assinante & " AND Codigo_Medicamento = " & Registro
        LocalAbrir.AtivaRdrRegistro(Txt)
        LocalAbrir.rdrRegistro.Read()
        PE = LocalAbrir.rdrRegistro("DOSEEM").ToString.Trim
        PP = LocalAbrir.rdrRegistro("UNIDADE_EM").ToString.Trim
        VL_PE = LocalAbrir.rdrRegistro("DOSEVALOR")

        VL_CM = CDbl(LocalAbrir.rdrRegistro("UNIDADE_CONTEM"))
        Apres = LocalAbrir.rdrRegistro("APRESENTAC").ToString.Trim
        FATORMULTIPLICA = 1
        Uso = LocalAbrir.rdrRegistro("USO").ToString.Trim
        Linha = LocalAbrir.rdrRegistro("Linha").ToString.Trim
        Nome = LocalAbrir.rdrRegistro("Nome").ToString.Trim
        DoseApres = LocalAbrir.rdrRegistro("DOSEAPRES").ToString.Trim
        AdminCADA = LocalAbrir.rdrRegistro("ADMINISTRAR_CADA")
        MEDIDA_TEMPO = LocalAbrir.rdrRegistro("MEDIDA_TEMPO").ToString
        PERIODO = LocalAbrir.rdrRegistro("PERIODO").ToString
        LocalAbrir.Fechar()
        If VL_PE > 0 Then
            If UCase(PE) Like "MG*" And UCase(PP) = "G" Then FATORMULTIPLICA = 1000

            ' Dose is DOSEVALOR times weight divided by UNIDADE_CONTEM; with DOSEEM in mg and
            ' UNIDADE_EM "G" the unit's content counts in mg (× 1000), as the medicine form's
            ' DOSEAPRES does: e.g. 10 × 5 / 50 = 1, or 10 × 10 / (0,5 × 1000) = 0,2.
            Fator = (VL_PE * Peso) / (VL_CM * FATORMULTIPLICA)
            ' The format always shows at least one decimal and at most two, so the check below can
            ' strip a bare ",0".
            PL = Format(Fator, "##,##0.0#")
        End If
        If Fator > 0 Then


            ' Drops a trailing ",0": a dose of 1 formats as "1,0" and is written as "1", while 0,2
            ' stays as it is.
            If PL.ToString.Substring(PL.Length - 2, 2) = ",0" Then PL = Mid(PL, 1, Len(PL) - 2)
            ' Pluralises presentations ending in "a" or "o" by adding "s" (e.g. "comprimido"
            ' becomes "comprimidos") whenever Fator > 0, whatever the dose.
            Apres = IIf(Strings.Right(Apres, 1) = "a" Or Strings.Right(Apres, 1) = "o", Apres & "s", Apres)
        End If
        EscreveReceita = "Uso " & Uso
        ' XVT, the header length, is passed to Replicar with "-" to make the line under the
        ' header.
        XVT = EscreveReceita.Length
        If N_Itens < 5 Then
            EscreveReceita = EscreveReceita & vbCrLf & myRotinas.Replicar(XVT, "-") & vbCrLf
        Else
            EscreveReceita = EscreveReceita & vbCrLf
        End If


        ' A Linha starting with uppercase "V" adds the "(Vet) " prefix before the name.
        If Linha Like "V*" Then EscreveReceita = EscreveReceita & "(Vet) "


        EscreveReceita = EscreveReceita & Nome & " --------------" & vbCrLf
        ' Uses starting with "T" or "In" print DOSEAPRES and PERIODO as stored, with no computed
        ' dose.
        If Uso Like "T*" Or Uso Like "In*" Then
            EscreveReceita = EscreveReceita & DoseApres & PERIODO
        Else

            ' Example: Uso "Oral", PL "1", Apres "comprimidos", ADMINISTRAR_CADA 12, MEDIDA_TEMPO
            ' "horas" and PERIODO "por 5 dias" give "Dê 1 comprimidos cada 12 horas por 5 dias.".
            ' Uses not starting with "O" get "Aplique ".
            If Fator > 0 Then
                Verbo = IIf(Uso Like "O*", "Dê ", "Aplique ")
                EscreveReceita = EscreveReceita & Verbo & PL & " " & Apres
            End If
            If AdminCADA > 0 Then
                EscreveReceita = EscreveReceita & " cada " & CStr(AdminCADA) & " "
            End If
            If MEDIDA_TEMPO.Length > 0 Then
                EscreveReceita = EscreveReceita & MEDIDA_TEMPO

            End If
            If PERIODO.Length > 0 Then
                ' A PERIODO that starts with "." is joined without a space so it closes the
                ' sentence directly.
                If Mid(PERIODO, 1, 1) = "." Then
                    EscreveReceita = EscreveReceita & PERIODO
                Else
                    EscreveReceita = EscreveReceita & " " & PERIODO
                End If

            End If

        End If
        ' Trim removes trailing spaces, such as those left after " cada 12 ", before checking
        ' whether the text already ends in a period.
        EscreveReceita = Trim(EscreveReceita)
        If Not EscreveReceita.Chars(EscreveReceita.Length - 1) = "." Then EscreveReceita = EscreveReceita & "."
        EscreveReceita = EscreveReceita & vbCrLf

    End Function

    ''' <summary>
    ''' Returns every selected name to the search list and empties the selection.
    ''' </summary>
    Private Sub btnLimpaSelecionados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLimpaSelecionados.Click
        Try
            For i As Integer = 0 To ListSelecionados.Items.Count - 1 Step 1
                ListTodos.Items.Add(ListSelecionados.Items(i))
            Next
            ListSelecionados.Items.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Moves the highlighted selected name back to ListTodos, reading its Text before removing it.
    ''' </summary>
    Private Sub btnSelecRemoveUm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelecRemoveUm.Click
        Try
            If ListSelecionados.SelectedIndex > -1 Then
                Me.ListTodos.Items.Add(Me.ListSelecionados.Text)
                ListSelecionados.Items.RemoveAt(ListSelecionados.SelectedIndex)
            Else
                MsgBox("Selecione um medicamento", vbInformation, "Remover da lista")
            End If

        Catch ex As Exception
            MsgBox("Selecione um medicamento", vbInformation, "Remover da lista")
        End Try
    End Sub

    ''' <summary>
    ''' The combo text's first letter picks the columns searched: "N" and "R" search NOME and
    ''' PRINCATIVO, "I" searches INDICACAO and ESPFARM.
    ''' </summary>
    Private Sub Listagemmedicamentos(ByVal Criterio As String)
        If Len(Criterio) = 0 Then
            If ComboSelMedRecRap.Text Like "N*" Then
                Criterio = MultCriterio(TextSelecMed.Text, "NOME", "PRINCATIVO", "Or")

            ElseIf ComboSelMedRecRap.Text Like "I*" Then
                Criterio = MultCriterio(TextSelecMed.Text, "INDICACAO", "ESPFARM", "Or")
            ElseIf ComboSelMedRecRap.Text Like "R*" Then
                Criterio = MultCriterio(TextSelecMed.Text, "NOME", "PRINCATIVO", "Or")
            End If
        End If

        'Busca o que tiver de resultado
        Dim SQL As String = "Select * from medicamentos WHERE id_assinante = " & Id_do_Assinante & " AND ( " & Criterio & " ) order by nome"
        ' The list is cleared before refilling. It shows nome values, which btnOkFinalizar later
        ' matches exactly against NOME.
        ListTodos.Items.Clear()
        Dim LocalAbrir As ClasseOleDb = New ClasseOleDb
        LocalAbrir.Abrir()
        LocalAbrir.AtivaRdrRegistro(SQL)
        While LocalAbrir.rdrRegistro.Read 'Varre as linhas retornadas

            ListTodos.Items.Add(LocalAbrir.rdrRegistro("nome").ToString)

        End While
        LocalAbrir.Fechar()
    End Sub

    Private Sub btnSeleciona_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSeleciona.Click
        ' The button refuses an empty search; pressing Enter in the text box calls the search
        ' without this check.
        If Len(Trim(TextSelecMed.Text)) = 0 Then
            MsgBox("Escolha um medicamento")

        Else
            Listagemmedicamentos("")

        End If
    End Sub

    Private Sub btnOkFinalizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOkFinalizar.Click
        Dim XV As String = ""
        If ListSelecionados.Items.Count = 0 Then
            Exit Sub
        End If
        ' Builds "NOME = 'A' or  NOME = 'B' or". Trim leaves "or" at the end, and Mid then cuts
        ' those last two characters.
        For I = 0 To ListSelecionados.Items.Count - 1
            XV = XV & " NOME = '" & Replace(ListSelecionados.Items(I).ToString, "'", "''") & "' or "
        Next
        XV = Trim(XV)
        XV = Mid(XV, 1, Len(XV) - 2)

        ReceitaRapida(XV, ListSelecionados.Items.Count)
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.Close()
    End Sub

    Private Sub TextSelecMed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextSelecMed.KeyPress
        If e.KeyChar = Chr(13) Then Listagemmedicamentos("")

    End Sub

    Private Sub ListTodos_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListTodos.KeyPress
        Select Case (e.KeyChar)
            Case Chr(13)
                AdicionarUm()

            Case Else

        End Select
    End Sub

    Private Sub btnMedicamentos_Click(sender As System.Object, e As System.EventArgs) Handles btnMedicamentos.Click
        Dim myRotinas As New ClasseRotinasDiversas
        ' Opens the medicine listing only when PodeEntrar returns True for "CLINICA".
        If myRotinas.PodeEntrar("CLINICA", True) Then FormmedicamentosListagem.Show()
    End Sub

    Private Sub btnListagem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListagem.Click
        ' Opens the recipe listing for the same animal id this form was built with.
        Dim MyReceit As New FormReceitaListagem(xId_Animal)
        MyReceit.Show()

    End Sub

    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()

    End Sub
End Class

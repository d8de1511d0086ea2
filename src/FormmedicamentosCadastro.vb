''' <summary>
''' Windows form for adding or editing one record of the medicamentos table for the current
''' subscriber (Id_do_Assinante). The constructor stores the record code and the action, "ADICIONAR"
''' or "EDITAR", and Load reads them to fill the fields from the database or clear them. Several
''' field events build derived text from other fields: the unit from the dose unit and presentation,
''' a default presentation from the route of use, and a dosage sentence. On OK, the required fields
''' are checked, then SalvarAlteracoes builds one INSERT or UPDATE from every field, runs it, and
''' the form closes only if that succeeds.
''' </summary>
Public Class FormmedicamentosCadastro
    ''' <summary>
    ''' Action chosen by the caller; Load and SalvarAlteracoes act only on the exact upper-case
    ''' strings "EDITAR" and "ADICIONAR".
    ''' </summary>
    Dim acao As String
    ''' <summary>
    ''' Code of the record being edited, kept as text and converted with CLng when it goes into SQL,
    ''' so a non-numeric value throws at that point.
    ''' </summary>
    Dim strCodigoMedicamento As String

    Private Sub FormMeusMedic_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo is loaded before PreencherCampos runs so the description it sets can match an
        ' existing item. SelectedValue is later written as Codigo_EspFarm, so the combo values
        ' must be those codes.
        Dim xClasseRotinasDiversas As New ClasseRotinasDiversas
        'Preenche o combo Espécies Farmacêuticas
        xClasseRotinasDiversas.CarregaCombo(ESPFARMComboBox, "SELECT Descritivo, Codigo_EspFarm " & _
        "FROM espfarm " & _
        "WHERE id_assinante = " & Id_do_Assinante & " " & _
        "ORDER BY Descritivo")
        If acao = "EDITAR" Then
            PreencherCampos()
        Else
            LimparTela()
        End If
    End Sub

    Private Sub LimparTela()
        ADMINISTRAR_CADATextBox.Text = ""
        APRESENTACComboBox.Text = ""
        DOSEAPRESTextBox.Text = ""
        DOSEEMComboBox.Text = ""
        DOSEPRINCTextBox.Text = ""
        DOSEVALORTextBox.Text = ""
        ' Clearing by index rather than by Text also clears the selection, so SelectedValue holds
        ' nothing until the user picks an item.
        ESPFARMComboBox.SelectedIndex = -1
        INDICACAOTextBox.Text = ""
        LABORATORITextBox.Text = ""
        LINHATextBox.Text = ""
        MEDIDA_TEMPOComboBox.Text = ""
        NOMETextBox.Text = ""
        OBSERVACAOTextBox.Text = ""
        PERIODOTextBox.Text = ""
        PRINCATIVOTextBox.Text = ""
        UNIDADE_CONTEMTextBox.Text = ""
        UNIDADE_EMTextBox.Text = ""
        USOComboBox.Text = ""
    End Sub

    Private Sub PreencherCampos()
        ' A blank code means there is nothing to load, so the fields keep the designer defaults.
        If strCodigoMedicamento = "" Then
            Return
        End If
        Dim xClasseRotinasDiversas As New ClasseRotinasDiversas
        Dim xClasseOLEDB As New ClasseOleDb
        xClasseOLEDB.Abrir()
        Try
            'CARREGA OS CAMPOS DA TELA
            Dim strCamposLerComa As String
            strCamposLerComa = "m.ADMINISTRAR_CADA, m.APRESENTAC, m.DOSEAPRES, m.DOSEEM, " _
                             & "m.DOSEPRINC, m.DOSEVALOR, m.INDICACAO, m.LABORATORI, " _
                             & "m.LINHA, m.MEDIDA_TEMPO, m.NOME, m.OBSERVACAO, " _
                             & "m.PERIODO, m.PRINCATIVO, m.UNIDADE_CONTEM, " _
                             & "m.UNIDADE_EM, m.USO, m.Codigo_EspFarm, e.descritivo"
            Dim strSQL As String = "SELECT " & strCamposLerComa _
            & " FROM medicamentos As m" _
            & " INNER JOIN espfarm AS e ON (m.Codigo_EspFarm = e.Codigo_EspFarm) " _
            & " WHERE m.id_assinante = " & Id_do_Assinante _
            & " AND m.Codigo_Medicamento = " & CLng(strCodigoMedicamento)
            ' The JOIN with espfarm brings the description, so the combo can be set by text. A
            ' medicine whose Codigo_EspFarm has no espfarm row returns no row here.
            xClasseOLEDB.AtivaRdrRegistro(strSQL)
            ' The result of Read is not tested. If no row came back, the first column access
            ' throws, and the Catch below shows the error instead of filling the form.
            xClasseOLEDB.rdrRegistro.Read()
            ADMINISTRAR_CADATextBox.Text = xClasseOLEDB.rdrRegistro("ADMINISTRAR_CADA").ToString
            APRESENTACComboBox.Text = xClasseOLEDB.rdrRegistro("APRESENTAC").ToString
            DOSEAPRESTextBox.Text = xClasseOLEDB.rdrRegistro("DOSEAPRES").ToString
            DOSEEMComboBox.Text = xClasseOLEDB.rdrRegistro("DOSEEM").ToString
            DOSEPRINCTextBox.Text = xClasseOLEDB.rdrRegistro("DOSEPRINC").ToString
            DOSEVALORTextBox.Text = xClasseOLEDB.rdrRegistro("DOSEVALOR").ToString
            INDICACAOTextBox.Text = xClasseOLEDB.rdrRegistro("INDICACAO").ToString
            LABORATORITextBox.Text = xClasseOLEDB.rdrRegistro("LABORATORI").ToString
            LINHATextBox.Text = xClasseOLEDB.rdrRegistro("LINHA").ToString
            MEDIDA_TEMPOComboBox.Text = xClasseOLEDB.rdrRegistro("MEDIDA_TEMPO").ToString
            NOMETextBox.Text = xClasseOLEDB.rdrRegistro("NOME").ToString
            OBSERVACAOTextBox.Text = xClasseOLEDB.rdrRegistro("OBSERVACAO").ToString
            PERIODOTextBox.Text = xClasseOLEDB.rdrRegistro("PERIODO").ToString
            PRINCATIVOTextBox.Text = xClasseOLEDB.rdrRegistro("PRINCATIVO").ToString
            UNIDADE_CONTEMTextBox.Text = xClasseOLEDB.rdrRegistro("UNIDADE_CONTEM").ToString
            UNIDADE_EMTextBox.Text = xClasseOLEDB.rdrRegistro("UNIDADE_EM").ToString
            USOComboBox.Text = xClasseOLEDB.rdrRegistro("USO").ToString
            ' The pharmaceutical form is set through its description text, not its code. The
            ' selected item, and therefore SelectedValue, depends on that text matching a loaded
            ' item.
            ESPFARMComboBox.Text = xClasseOLEDB.rdrRegistro("descritivo").ToString
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly, "Erro ao carregar campos")
        End Try
        ' The connection is closed after the Try, so it also closes when loading failed and the
        ' message was shown.
        xClasseOLEDB.Fechar()
    End Sub

    Private Sub APRESENTACComboBox_Click(sender As Object, e As EventArgs) Handles APRESENTACComboBox.Click
        PreencheUnidadeEm()
    End Sub

    Private Sub PreencheUnidadeEm()
        Try
            ' The last three characters of the dose unit are dropped and the presentation is
            ' appended. Example: "mg/kg" with "ml" gives "mg/ml". If the dose unit is shorter than
            ' three characters, Mid gets a negative length and throws, and the catch leaves the
            ' unit field unchanged.
            UNIDADE_EMTextBox.Text = Mid(DOSEEMComboBox.Text, 1, DOSEEMComboBox.Text.Length - 3) & "/" & APRESENTACComboBox.Text
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Entering the quantity field recomputes the unit, so it reflects any change made to the dose
    ''' unit or presentation beforehand.
    ''' </summary>
    Private Sub UNIDADE_CONTEMTextBox_GotFocus(sender As Object, e As EventArgs) Handles UNIDADE_CONTEMTextBox.GotFocus
        PreencheUnidadeEm()
    End Sub

    Private Sub USOComboBox_LostFocus(sender As Object, e As EventArgs) Handles USOComboBox.LostFocus
        Try
            ' A default is set only when no presentation was typed, so a user's choice is never
            ' overwritten.
            If Len(APRESENTACComboBox.Text) = 0 Then
                ' The comparison is case-sensitive. A route starting with upper-case "I" gives
                ' "ml", while anything else, including an empty route, gives "comprimido".
                If Mid(USOComboBox.Text, 1, 1) = "I" Then
                    APRESENTACComboBox.Text = "ml"
                Else
                    APRESENTACComboBox.Text = "comprimido"
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub LINHATextBox_DoubleClick(sender As Object, e As EventArgs) Handles LINHATextBox.DoubleClick
        ' Double-clicking toggles between the two lines. Text starting with upper-case "V" becomes
        ' "Humana", and any other text, empty included, becomes "Veter.".
        If LINHATextBox.Text Like "V*" Then
            LINHATextBox.Text = "Humana"
        Else
            LINHATextBox.Text = "Veter."
        End If
    End Sub

    Private Sub DOSEAPRESTextBox_Click(sender As Object, e As EventArgs) Handles DOSEAPRESTextBox.Click
        ' Multiplier for the contained quantity. It becomes 1000 only when the dose unit starts
        ' with "MG" and the unit field is exactly "G", ignoring case and outer spaces.
        Dim xKg As Integer = 1 'Informação do campo unidade_contem na tabela de medicamentos
        If UCase(Trim(DOSEEMComboBox.Text)) Like "MG*" And UCase(Trim(UNIDADE_EMTextBox.Text)) = "G" Then
            xKg = 1000
        End If
        Dim xApres As String = APRESENTACComboBox.Text
        ' Any presentation starting with "comp", in any case, is shortened to "comp." in the
        ' sentence.
        If UCase(xApres) Like "COMP*" Then
            xApres = "comp."
        End If

        Try
            'Preenche o campo DOSEAPRES
            If Len(DOSEAPRESTextBox.Text) = 0 Then
                ' Kilograms covered by one unit, as contained quantity times multiplier divided by
                ' dose value. Example: 50 in the unit, multiplier 1 and dose value 10 give 5. CDbl
                ' uses the current culture and throws on an empty or non-numeric field, and the
                ' catch then leaves the sentence empty.
                Dim xDose As Double = (CDbl(UNIDADE_CONTEMTextBox.Text) * xKg / CDbl(DOSEVALORTextBox.Text))
                ' The format always yields at least one integer digit and one decimal digit, so
                ' the string has at least three characters for the test below.
                Dim StrDose As String = Format(xDose, "##,##0.0#")
                ' Strips a trailing ",0", assuming a comma decimal separator. Example: 5 formats
                ' as "5,0" and becomes "5", while 2.5 stays "2,5".
                If Mid(StrDose, StrDose.Length - 1, 2) = ",0" Then
                    StrDose = Mid(StrDose, 1, StrDose.Length - 2)
                End If
                ' With the example values and a tablet presentation, this gives "1 comp./5 kg".
                DOSEAPRESTextBox.Text = "1 " & xApres & "/" & StrDose & " kg"
                ' An interval is appended only when its number is positive. Example: 8 with
                ' "horas" gives "1 comp./5 kg /8 horas", and a period "7 dias" then adds " - 7
                ' dias".
                If Val(ADMINISTRAR_CADATextBox.Text) > 0 Then
                    DOSEAPRESTextBox.Text = DOSEAPRESTextBox.Text & " /" & ADMINISTRAR_CADATextBox.Text & " " & MEDIDA_TEMPOComboBox.Text
                End If
                If Len(PERIODOTextBox.Text) > 0 Then
                    DOSEAPRESTextBox.Text = DOSEAPRESTextBox.Text & " - " & PERIODOTextBox.Text
                End If
                ' The sentence is cut to its first 50 characters.
                DOSEAPRESTextBox.Text = Mid(DOSEAPRESTextBox.Text, 1, 50)
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub DOSEVALORTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DOSEVALORTextBox.KeyPress
        Try
            Dim xRotinas As New ClasseRotinasDiversas
            'Somente números
            e.KeyChar = Chr(xRotinas.NumeroEVirgula(e))

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub SairToolStripButton_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Public Function idEspfarm() As String
        ' Initial return value. If the query finds no row, the column read throws and the
        ' exception reaches the caller instead of returning this value.
        idEspfarm = "0"

        Dim xClasseRotinasDiversas As New ClasseRotinasDiversas
        ' The lookup matches on the description text alone, with the combo text passed through
        ' SanitizaCampo.
        Dim strSQL As String = "SELECT Codigo_EspFarm" _
                    & " FROM espfarm " _
                    & " WHERE descritivo = '" & xClasseRotinasDiversas.SanitizaCampo(ESPFARMComboBox.Text) & "'"
        Dim xClasseOleDb As New ClasseOleDb
        xClasseOleDb.Abrir()
        Try
            xClasseOleDb.AtivaRdrRegistro(strSQL)
            xClasseOleDb.rdrRegistro.Read()
            idEspfarm = xClasseOleDb.rdrRegistro(0).ToString
        Finally
            ' Finally closes the connection whether or not the read threw.
            xClasseOleDb.Fechar()
        End Try
    End Function

    Private Function SalvarAlteracoes() As Boolean
        Dim resultado As Boolean = False
        Dim xClasseRotinasDiversas As New ClasseRotinasDiversas
        Dim xClasseOLEDB As New ClasseOleDb
        xClasseOLEDB.Abrir()
        Try
            Dim strSQL As String
            'CARREGAR medicamentos 
            If acao = "ADICIONAR" Then
                ' The column list and the values appended below must stay in the same order: 20
                ' columns, of which the subscriber id and Codigo_EspFarm go unquoted and the 18
                ' text fields go quoted.
                strSQL = "INSERT INTO medicamentos" _
                       & " (id_assinante," _
                       & " ADMINISTRAR_CADA," _
                       & " APRESENTAC," _
                       & " DOSEAPRES," _
                       & " DOSEEM," _
                       & " DOSEPRINC," _
                       & " DOSEVALOR," _
                       & " ESPFARM," _
                       & " INDICACAO," _
                       & " LABORATORI," _
                       & " LINHA," _
                       & " MEDIDA_TEMPO," _
                       & " NOME," _
                       & " OBSERVACAO," _
                       & " PERIODO," _
                       & " PRINCATIVO," _
                       & " UNIDADE_CONTEM," _
                       & " UNIDADE_EM," _
                       & " USO," _
                       & " Codigo_EspFarm)" _
                       & " VALUES ("
                strSQL = strSQL & Id_do_Assinante.ToString & ", "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(ADMINISTRAR_CADATextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(APRESENTACComboBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(DOSEAPRESTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(DOSEEMComboBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(DOSEPRINCTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(DOSEVALORTextBox.Text) & "', "
                ' The description text is stored in ESPFARM next to the numeric code taken from
                ' SelectedValue at the end.
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(ESPFARMComboBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(INDICACAOTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(LABORATORITextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(LINHATextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(MEDIDA_TEMPOComboBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(NOMETextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(OBSERVACAOTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(PERIODOTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(PRINCATIVOTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(UNIDADE_CONTEMTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(UNIDADE_EMTextBox.Text) & "', "
                strSQL = strSQL & "'" & xClasseRotinasDiversas.SanitizaCampo(USOComboBox.Text) & "', "
                ' If no item is selected, SelectedValue is Nothing and ToString throws. The Catch
                ' then shows the exception and the method returns False.
                strSQL = strSQL & ESPFARMComboBox.SelectedValue.ToString & ")"
                xClasseOLEDB.ComandoSQL = strSQL
            ElseIf acao = "EDITAR" Then
                'ATUALIZAR 'EDITAR'
                'GRAVANDO MEDICAMENTOS 
                If strCodigoMedicamento.Length = 0 Then
                    MsgBox("Código de medicamento inválido.")
                    resultado = False
                    xClasseOLEDB.Fechar()
                    ' The connection is closed here because this early Return skips the Fechar at
                    ' the end of the method.
                    Return resultado
                Else
                    'se o codigo_do_medicamento está preenchido, continua
                    strSQL = "UPDATE medicamentos SET "
                    strSQL = strSQL & "ADMINISTRAR_CADA = '" & xClasseRotinasDiversas.SanitizaCampo(ADMINISTRAR_CADATextBox.Text) & "', "
                    strSQL = strSQL & "APRESENTAC = '" & xClasseRotinasDiversas.SanitizaCampo(APRESENTACComboBox.Text) & "', "
                    strSQL = strSQL & "DOSEAPRES = '" & xClasseRotinasDiversas.SanitizaCampo(DOSEAPRESTextBox.Text) & "', "
                    strSQL = strSQL & "DOSEEM = '" & xClasseRotinasDiversas.SanitizaCampo(DOSEEMComboBox.Text) & "', "
                    strSQL = strSQL & "DOSEPRINC = '" & xClasseRotinasDiversas.SanitizaCampo(DOSEPRINCTextBox.Text) & "', "
                    strSQL = strSQL & "DOSEVALOR = '" & xClasseRotinasDiversas.SanitizaCampo(DOSEVALORTextBox.Text) & "', "
                    strSQL = strSQL & "ESPFARM = '" & xClasseRotinasDiversas.SanitizaCampo(ESPFARMComboBox.Text) & "', "
                    strSQL = strSQL & "INDICACAO = '" & xClasseRotinasDiversas.SanitizaCampo(INDICACAOTextBox.Text) & "', "
                    strSQL = strSQL & "LABORATORI = '" & xClasseRotinasDiversas.SanitizaCampo(LABORATORITextBox.Text) & "', "
                    strSQL = strSQL & "LINHA = '" & xClasseRotinasDiversas.SanitizaCampo(LINHATextBox.Text) & "', "
                    strSQL = strSQL & "MEDIDA_TEMPO = '" & xClasseRotinasDiversas.SanitizaCampo(MEDIDA_TEMPOComboBox.Text) & "', "
                    strSQL = strSQL & "NOME = '" & xClasseRotinasDiversas.SanitizaCampo(NOMETextBox.Text) & "', "
                    strSQL = strSQL & "OBSERVACAO = '" & xClasseRotinasDiversas.SanitizaCampo(OBSERVACAOTextBox.Text) & "', "
                    strSQL = strSQL & "PERIODO = '" & xClasseRotinasDiversas.SanitizaCampo(PERIODOTextBox.Text) & "', "
                    strSQL = strSQL & "PRINCATIVO = '" & xClasseRotinasDiversas.SanitizaCampo(PRINCATIVOTextBox.Text) & "', "
                    strSQL = strSQL & "UNIDADE_CONTEM = '" & xClasseRotinasDiversas.SanitizaCampo(UNIDADE_CONTEMTextBox.Text) & "', "
                    strSQL = strSQL & "UNIDADE_EM = '" & xClasseRotinasDiversas.SanitizaCampo(UNIDADE_EMTextBox.Text) & "', "
                    strSQL = strSQL & "USO = '" & xClasseRotinasDiversas.SanitizaCampo(USOComboBox.Text) & "', "
                    ' Both description and code of the pharmaceutical form are rewritten on every
                    ' edit, as in the insert.
                    strSQL = strSQL & "Codigo_EspFarm = " & ESPFARMComboBox.SelectedValue.ToString
                    ' The subscriber filter keeps the update to this subscriber's row with that
                    ' code.
                    strSQL = strSQL & " WHERE id_assinante = " & Id_do_Assinante _
                           & " AND Codigo_Medicamento = " & CLng(strCodigoMedicamento)
                    xClasseOLEDB.ComandoSQL = strSQL
                End If
            End If
            ' The command object is built from ComandoSQL only after one of the branches above has
            ' set it.
            xClasseOLEDB.CriaComandoSQL()
            If xClasseOLEDB.ExecutaSQL Then
                If acao = "ADICIONAR" Then
                    MsgBox("Registro adicionado com sucesso", MsgBoxStyle.OkOnly, "Medicamentos - Cadastro")
                ElseIf acao = "EDITAR" Then
                    MsgBox("Registro editado com sucesso", MsgBoxStyle.OkOnly, "Medicamentos - Cadastro")
                End If
                ' True only when ExecutaSQL reports success. btnOK_Click uses this to decide
                ' whether to close the form.
                resultado = True
            Else
                MsgBox("Falha ao executar comando.")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        xClasseOLEDB.Fechar()
        Return resultado
    End Function

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Or evaluates both sides, and both are simple length checks. The name and the
        ' pharmaceutical form text are the only fields required before saving.
        If ESPFARMComboBox.Text.Length = 0 Or NOMETextBox.Text.Length = 0 Then
            MsgBox("Estes campos não podem ser vazios.", MsgBoxStyle.Information, "Preencha os campos Nome e Esp. Farm.")
            Exit Sub
        End If
        ' On failure the form stays open with the typed data, so the user can correct it and
        ' retry.
        If SalvarAlteracoes() Then
            Me.Close()
        End If
    End Sub

    Public Sub New(id_medicamento As String, xAcao As String)
        ' This call is required by the designer.
        InitializeComponent()
        ' Both values are stored before the form is shown, so Load, which runs on show, already
        ' sees the action and the code.
        acao = xAcao
        strCodigoMedicamento = id_medicamento
        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class

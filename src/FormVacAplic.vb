''' <summary>
''' A form for adding, editing or deleting one vaccine-application record for an animal. The
''' constructor stores the record code, the animal code, a mode string and a vaccine text, and every
''' handler reads them. Load fills the four text boxes from a single query row. In "EDITAR" mode the
''' row comes from the stored record joined to its animal and client. Otherwise the row holds
''' today's date and the passed vaccine text beside the animal and client names. OK inserts in
''' "ADICIONAR" mode and updates by record code otherwise, while Excluir deletes by record code
''' after confirmation. Each handler creates, opens and closes its own ClasseOleDb instance.
''' </summary>
Public Class FormVacAplic
    Dim strCodigoAnimal As String
    Dim strCodigoVacAplic As String
    ''' <summary>
    ''' Load tests this against "EDITAR" and the buttons test it against "ADICIONAR", so a value
    ''' that is neither loads like an add but saves as an update.
    ''' </summary>
    Dim Acao As String
    Dim vac As String

    Sub New(ByVal CodigoVacinaAplic As String, ByVal CodigoAnimal As String, ByVal xAcao As String, ByVal xvac As String)
        InitializeComponent()
        strCodigoAnimal = CodigoAnimal
        strCodigoVacAplic = CodigoVacinaAplic
        Acao = xAcao
        vac = xvac
    End Sub

    Private Sub FormVacAplic_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim varClasseOleDb As ClasseOleDb
        Dim varClasseRotinasDiversas As ClasseRotinasDiversas
        Dim strSQL As String = ""
        Dim ex As Exception
        If Acao = "EDITAR" Then
            strSQL = "SELECT v.Data, v.VacinaAplicada, a.NomeAnimal, c.NomeCompleto FROM vacinasaplicadas AS v, animais AS a, clientes AS c WHERE  v.Codigo_Animal = a.Codigo_Animal AND a.Codigo_Proprietario = c.Codigo_Proprietario AND v.Codigo_VacinaAplicada = " & TextoSQL(strCodigoVacAplic)
        Else
            ' The date and vaccine are selected as literal columns 0 and 1, so the reader indices
            ' below work the same as in the edit query.
            strSQL = "SELECT '" & Today.ToShortDateString & "'," & TextoSQL(vac) & ", a.NomeAnimal, c.NomeCompleto FROM animais AS a, clientes AS c WHERE  a.Codigo_Proprietario = c.Codigo_Proprietario AND a.Codigo_Animal = " & TextoSQL(strCodigoAnimal)
        End If
        varClasseRotinasDiversas = New ClasseRotinasDiversas
        varClasseOleDb = New ClasseOleDb

        ' Opened outside the Try so that Fechar after End Try runs on both the success and the
        ' error path.
        varClasseOleDb.Abrir()

        Try
            varClasseOleDb.AtivaRdrRegistro(strSQL)

            ' When no row matches, the text boxes stay empty and the form remains open.
            If varClasseOleDb.rdrRegistro.Read() Then
                TextBoxData.Text = varClasseRotinasDiversas.DesinverteData(varClasseOleDb.rdrRegistro(0).ToString())
                TextBoxVacinaAplicada.Text = varClasseOleDb.rdrRegistro(1).ToString()
                TextBoxNomeAnimal.Text = varClasseOleDb.rdrRegistro(2).ToString()
                TextBoxNomeCompleto.Text = varClasseOleDb.rdrRegistro(3).ToString()
            End If

        Catch ex
            MsgBox(ex.ToString)
            ' Closing here does not skip Fechar, which runs after the Try block.
            Me.Close()
        End Try

        varClasseOleDb.Fechar()

    End Sub


    Private Function TextoSQL(ByVal valor As String) As String
        ' Wraps the value in single quotes after doubling backslashes and quotes, e.g. O'Neil\x
        ' becomes 'O''Neil\\x'.
        Return "'" & Replace(Replace(valor, "\", "\\"), "'", "''") & "'"
    End Function

    Private Sub ButtonCancelar_Click(sender As System.Object, e As System.EventArgs) Handles ButtonCancelar.Click
        Me.Close()
    End Sub

    Private Sub ButtonOk_Click(sender As System.Object, e As System.EventArgs) Handles ButtonOk.Click
        Dim Retorno As Boolean = False
        Dim varClasseRotinasDiversas As New ClasseRotinasDiversas
        Dim varClasseOleDb As New ClasseOleDb
        If Acao = "ADICIONAR" Then
            varClasseOleDb.ComandoSQL = "INSERT INTO vacinasaplicadas (Data, VacinaAplicada, id_assinante, Codigo_Animal) VALUES (@Data, @VacinaAplicada, @id_assinante, @Codigo_Animal)"
        Else
            varClasseOleDb.ComandoSQL = "UPDATE vacinasaplicadas SET Data = @Data, VacinaAplicada = @VacinaAplicada WHERE Codigo_VacinaAplicada = @Codigo_VacinaAplicada"
        End If
        varClasseOleDb.CriaComandoSQL()
        ' CDate parses the text box using the current culture and throws InvalidCastException on
        ' text it cannot read.
        varClasseOleDb.AdicionaParametros("@Data", varClasseRotinasDiversas.DataInvertida(CDate(TextBoxData.Text), False))
        varClasseOleDb.AdicionaParametros("@VacinaAplicada", TextBoxVacinaAplicada.Text)
        ' The assinante and animal parameters are added in both modes, although the UPDATE text
        ' names only the date, vaccine and record-code parameters.
        varClasseOleDb.AdicionaParametros("@id_assinante", Id_do_Assinante.ToString)
        varClasseOleDb.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        If Acao <> "ADICIONAR" Then
            varClasseOleDb.AdicionaParametros("@Codigo_VacinaAplicada", strCodigoVacAplic)
        End If
        ' The connection opens only after the command and parameters are built, and Fechar runs
        ' whether or not execution succeeded.
        varClasseOleDb.Abrir()
        If varClasseOleDb.ExecutaSQL = True Then
            Retorno = True
        Else
            MsgBox("Falha ao executar comando.")
        End If

        varClasseOleDb.Fechar()
        ' On failure the form stays open, so the user can correct the fields and retry.
        If Retorno = True Then
            Me.Close()
        End If
    End Sub

    Private Sub ButtonExcluir_Click(sender As System.Object, e As System.EventArgs) Handles ButtonExcluir.Click
        ' Only a recorded vaccine (edit mode) can be deleted; in add mode there is nothing yet.
        If Acao = "ADICIONAR" Then
            Me.Close()
            Exit Sub
        End If
        ' Answering No returns before any connection is created.
        If MsgBox("Excluir " & TextBoxVacinaAplicada.Text & " de " & TextBoxData.Text & "?", MsgBoxStyle.YesNo, "Vacinas - Exclusão registro") = MsgBoxResult.No Then Exit Sub
        Dim varClasseOleDb As New ClasseOleDb
        varClasseOleDb.Abrir()
        varClasseOleDb.ComandoSQL = "DELETE FROM vacinasaplicadas WHERE Codigo_VacinaAplicada = @Codigo_VacinaAplicada"
        varClasseOleDb.CriaComandoSQL()
        varClasseOleDb.AdicionaParametros("@Codigo_VacinaAplicada", strCodigoVacAplic)
        ' Fechar is called on both branches, just before closing on success or after the message
        ' on failure.
        If varClasseOleDb.ExecutaSQL = True Then
            varClasseOleDb.Fechar()
            Me.Close()
        Else
            MsgBox("Falha ao executar comando.")
            varClasseOleDb.Fechar()
        End If
    End Sub
End Class

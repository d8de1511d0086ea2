''' <summary>
''' Marca uma consulta para o animal em clin_horarios (Data, Horario, Veterinario, Procedimento,
''' Valor, Pago, Domic); o proprietário é o do animal.
''' </summary>
Public Class FormHoraMarcadaCad
    Dim rotinas As New ClasseRotinasDiversas
    ''' <summary>
    ''' Code of the animal the appointment is for, set by the constructor; both the Load lookup and
    ''' the INSERT use it.
    ''' </summary>
    Dim strCodigoAnimal As String
    ''' <summary>
    ''' Owner code read from the animal's row on Load; if no animal row matches, it stays "" and
    ''' that empty value is inserted.
    ''' </summary>
    Dim strCodigoProprietario As String = ""

    ''' <summary>A ficha do animal abre com ("0", animal, "ADICIONAR"): esta janela marca uma consulta nova.</summary>
    Public Sub New(ByVal id As String, ByVal codAnimal As String, ByVal xAcao As String)
        InitializeComponent()
        ' Only the animal code is kept; the id and action arguments are not stored.
        strCodigoAnimal = codAnimal
    End Sub

    Private Sub FormHoraMarcadaCad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        ' The LEFT JOIN keeps the animal even when no client row matches its owner code, and the
        ' owner name then shows as empty.
        conexao.ComandoSQL = "SELECT animais.NomeAnimal, animais.Codigo_Proprietario, clientes.NomeCompleto FROM animais " & _
            "LEFT JOIN clientes ON clientes.Codigo_Proprietario = animais.Codigo_Proprietario " & _
            "WHERE animais.id_assinante = @id_assinante AND animais.Codigo_Animal = @Codigo_Animal"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        conexao.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        conexao.rdrRegistro = conexao.Comandos.ExecuteReader()
        If conexao.rdrRegistro.Read() Then
            strCodigoProprietario = conexao.rdrRegistro("Codigo_Proprietario").ToString
            LabelAnimal.Text = "Proprietário: " & conexao.rdrRegistro("NomeCompleto").ToString & "    Animal: " & conexao.rdrRegistro("NomeAnimal").ToString
        End If
        conexao.Fechar()
        ' Os veterinários são os do assinante (vet1, vet2 e vet3).
        For Each Vet As String In New String() {vdados(1), vdados(13), vdados(17)}
            ' Blank names are skipped, so the combo holds from zero to three entries.
            If Len(Trim(Vet)) > 0 Then VeterinarioComboBox.Items.Add(Vet)
        Next
        ' With no veterinarian configured, nothing is selected and the INSERT stores whatever text
        ' the combo holds.
        If VeterinarioComboBox.Items.Count > 0 Then VeterinarioComboBox.SelectedIndex = 0
        DataPicker.Value = Today
        ' Defaults to today and to the current time in 24-hour form, for example 14:05.
        HorarioTextBox.Text = Now.ToString("HH:mm")
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim blnFechar As Boolean = False
        ' Checked before any connection is opened; a refusal leaves the window open and writes
        ' nothing.
        If Not rotinas.PodeCadastrar("clin_horarios") Then Exit Sub
        Dim conexao As New ClasseOleDb
        conexao.Abrir()
        conexao.ComandoSQL = "INSERT INTO clin_horarios (id_assinante, Data, Horario, Veterinario, Codigo_Animal, Procedimento, Codigo_Proprietario, Valor, Pago, Domic) " & _
            "VALUES (@id_assinante, @Data, @Horario, @Veterinario, @Codigo_Animal, @Procedimento, @Codigo_Proprietario, @Valor, @Pago, @Domic)"
        conexao.CriaComandoSQL()
        conexao.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' DataInvertida with False is the same call the import routine uses to convert dates, so
        ' the stored date takes that form rather than the displayed one.
        conexao.AdicionaParametros("@Data", rotinas.DataInvertida(DataPicker.Value, False))
        conexao.AdicionaParametros("@Horario", HorarioTextBox.Text)
        conexao.AdicionaParametros("@Veterinario", VeterinarioComboBox.Text)
        conexao.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        conexao.AdicionaParametros("@Procedimento", ProcedimentoTextBox.Text)
        conexao.AdicionaParametros("@Codigo_Proprietario", strCodigoProprietario)
        conexao.AdicionaParametros("@Valor", ValorTextBox.Text)
        ' The flags are stored as the letters S or N.
        conexao.AdicionaParametros("@Pago", If(PagoCheckBox.Checked, "S", "N"))
        conexao.AdicionaParametros("@Domic", If(DomicCheckBox.Checked, "S", "N"))
        If conexao.ExecutaSQL Then
            ' The confirmation shows the short date of the machine's culture, which differs from
            ' the DataInvertida value that was stored.
            MsgBox("Consulta marcada para " & DataPicker.Value.ToShortDateString & " às " & HorarioTextBox.Text, , "Hora Marcada")
            blnFechar = True
        Else
            MsgBox("Falha ao executar comando.")
        End If
        conexao.Fechar()
        If blnFechar Then Me.Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' Agendamento automático: repete o horário selecionado em FormBtListagem em datas seguintes, a
''' cada tantos dias, tantas vezes. Cada data recebe a mesma hora se estiver vaga; senão o primeiro
''' horário vago (FormBtCadastro.HorariosVagos); sem horário vago a data fica de fora. Grava em
''' bthorarios como FormBtCadastro, não pago.
''' FormBtListagem passa as colunas da grade nesta ordem: 16 Codigo_Animal, 0 Data, 1 Hora,
''' 4 Procedimento, 8 R$, 10 Tp (transporte), 11 Pr (promoção), 15 Codigo_Tosador e
''' 17 Codigo_Proprietario.
''' </summary>
Public Class FormBtAgAuto
    ''' <summary>
    ''' These hold the source appointment's values, set once by the constructor and reused unchanged
    ''' for every new date. Only the date and, when needed, the hour change.
    ''' </summary>
    Private strCodigoAnimal As String
    Private dtData As Date
    Private strHora As String
    Private strProcedimento As String
    Private strValor As String
    Private strTransporte As String
    Private strPromocao As String
    Private strCodigoTosador As String
    Private strCodigoProprietario As String

    Public Sub New(ByVal Codigo_Animal As String, ByVal Data As Date, ByVal Hora As String, ByVal Procedimento As String,
                   ByVal Valor As String, ByVal Transporte As String, ByVal Promocao As String,
                   ByVal Codigo_Tosador As String, ByVal Codigo_Proprietario As String)
        ' Esta chamada é necessária para o designer.
        InitializeComponent()
        strCodigoAnimal = Codigo_Animal
        dtData = Data
        strHora = Hora
        strProcedimento = Procedimento
        strValor = Valor
        strTransporte = Transporte
        strPromocao = Promocao
        strCodigoTosador = Codigo_Tosador
        strCodigoProprietario = Codigo_Proprietario
    End Sub

    Private Sub FormBtAgAuto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Animal As New DataTable
        Dim bd As New ClasseOleDb
        bd.Abrir()
        bd.ComandoSQL = "SELECT NomeAnimal FROM animais WHERE id_assinante = @id_assinante AND Codigo_Animal = @Codigo_Animal"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        bd.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        bd.CriaDataAdapter()
        bd.DataAdapterComando()
        bd.PreencherDataSet(Animal)
        bd.Fechar()
        ' When the animal is not found, the label shows only the text from the separator onward.
        If Animal.Rows.Count > 0 Then lblAgendamento.Text = Animal.Rows(0)("NomeAnimal").ToString
        lblAgendamento.Text &= " - " & strProcedimento & " - R$ " & strValor & vbCrLf & "A partir de " & dtData.ToShortDateString & " às " & strHora
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim rotinas As New ClasseRotinasDiversas
        Dim Relatorio As String = ""
        Dim Agendados As Integer = 0
        ' Dates step from the original date. With interval 7 and quantity 3, the new appointments
        ' fall 7, 14 and 21 days after dtData, and the original date itself is not booked again.
        For i As Integer = 1 To CInt(QuantidadeNumericUpDown.Value)
            Dim Data As Date = dtData.AddDays(i * IntervaloNumericUpDown.Value)
            ' The quota is checked before each date, so reaching the limit ends the loop and keeps
            ' the appointments already written.
            If Not rotinas.PodeCadastrar("bthorarios") Then Exit For
            Dim Vagos As String() = FormBtCadastro.HorariosVagos(Data.ToShortDateString)
            Dim Hora As String = strHora
            ' If the original hour is not among that date's free slots, the first free slot is
            ' used instead. An empty value in that slot means no free hour.
            If Array.IndexOf(Vagos, strHora) < 0 Then Hora = Vagos(0)
            If Len(Hora) = 0 Then
                Relatorio &= vbCrLf & Data.ToShortDateString & ": sem horário vago"
            ElseIf Agendar(Data, Hora) Then
                Agendados += 1
                Relatorio &= vbCrLf & Data.ToShortDateString & " às " & Hora
            End If
        Next
        MsgBox("Agendamentos gravados: " & Agendados & Relatorio, MsgBoxStyle.Information, "Agendamento automático")
        Me.Close()
    End Sub

    Private Function Agendar(ByVal Data As Date, ByVal Hora As String) As Boolean
        Dim rotinas As New ClasseRotinasDiversas
        Dim bd As New ClasseOleDb
        bd.Abrir()
        bd.ComandoSQL = "INSERT INTO bthorarios (id_assinante, data, hora, codigo_tosador, promocao, codigo_animal, " &
            "procedimento, codigo_proprietario, credito, pago, transporte, status) " &
            "VALUES (@id_assinante, @Data, @Hora, @Codigo_Tosador, @Promocao, @Codigo_Animal, @Procedimento," &
            " @Codigo_Proprietario, @Credito, @Pago, @Transporte, @Status)"
        bd.CriaComandoSQL()
        bd.AdicionaParametros("@id_assinante", Id_do_Assinante)
        ' The date is converted by DataInvertida, the same way the listings compare dates.
        bd.AdicionaParametros("@Data", rotinas.DataInvertida(Data, False))
        bd.AdicionaParametros("@Hora", Hora)
        bd.AdicionaParametros("@Codigo_Tosador", strCodigoTosador)
        bd.AdicionaParametros("@Promocao", strPromocao)
        bd.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        bd.AdicionaParametros("@Procedimento", strProcedimento)
        bd.AdicionaParametros("@Codigo_Proprietario", strCodigoProprietario)
        bd.AdicionaParametros("@Credito", strValor)
        ' Every new appointment is stored unpaid with an empty status, and the source value goes
        ' into credito.
        bd.AdicionaParametros("@Pago", "N")
        bd.AdicionaParametros("@Transporte", strTransporte)
        bd.AdicionaParametros("@Status", "")
        ' The result of ExecutaSQL is taken before the connection is closed.
        Agendar = bd.ExecutaSQL
        bd.Fechar()
    End Function

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub
End Class

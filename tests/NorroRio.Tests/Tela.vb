Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Inicia o programa como My.Application o inicia, numa thread de tela própria, sobre um banco de
''' teste vazio, e responde os diálogos modais (MsgBox, InputBox, ShowDialog) para que nenhum teste
''' pare num deles. Sem resposta na fila, uma MsgBox recebe o primeiro botão (OK ou Sim) e qualquer
''' outra janela modal é fechada.
''' </summary>
Friend Module Tela
    Public ReadOnly Mensagens As New List(Of String)
    Public MensagensDaPartida As List(Of String)
    Public ReadOnly Erros As New List(Of Exception)
    Public Principal As NorroRio.frmPrincipal

    Private ReadOnly Respostas As New Queue(Of Action(Of Form))
    Private ReadOnly Vistos As New HashSet(Of Form)
    Private ReadOnly Trava As New Object
    Private ReadOnly TravaRespostas As New Object
    Private Ponte As Control
    Private Varrer As Boolean

    ''' <summary>Roda a ação na thread da tela e espera o fim; uma exceção da ação chega ao teste.</summary>
    Public Sub Executar(acao As Action)
        Iniciar()
        Dim erro As Exception = Nothing
        Dim r As IAsyncResult = Ponte.BeginInvoke(New Action(Sub()
                                                                 Try
                                                                     acao()
                                                                 Catch ex As Exception
                                                                     erro = ex
                                                                 End Try
                                                             End Sub))
        If Not r.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(3)) Then
            'Uma janela modal ficou aberta depois da resposta: fecha as modais até a ação terminar
            Do
                Ponte.BeginInvoke(New Action(Sub()
                                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                                     f.Close()
                                                 Next
                                             End Sub))
            Loop Until r.AsyncWaitHandle.WaitOne(1000)
            If erro Is Nothing Then erro = New Exception("Janela modal deixada aberta: a ação não terminou em 3 minutos")
        End If
        Ponte.EndInvoke(r)
        If erro IsNot Nothing Then Throw New Exception(erro.Message, erro)
    End Sub

    ''' <summary>A próxima janela modal que abrir recebe esta ação.</summary>
    Public Sub Responder(acao As Action(Of Form))
        Iniciar()
        SyncLock TravaRespostas
            Respostas.Enqueue(acao)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Roda a ação respondendo toda janela modal que abrir até ela voltar, em qualquer ordem: MsgBox
    ''' recebe o primeiro botão, as outras são fechadas (de novo a cada volta, até fecharem). As
    ''' janelas da impressão do Mono mudam de uma máquina para outra.
    ''' </summary>
    Public Sub FecharModais(acao As Action)
        Varrer = True
        Try
            acao()
        Finally
            Varrer = False
        End Try
    End Sub

    ''' <summary>A próxima MsgBox é respondida com este botão.</summary>
    Public Sub ResponderMensagem(botao As DialogResult)
        'Os botões da MsgBox do Mono não têm DialogResult: valem pelo texto (Yes, No, OK, Cancel...)
        Responder(Sub(f) Botoes(f).First(Function(b) b.DialogResult = botao OrElse b.Text.Replace("&", "") = botao.ToString()).PerformClick())
    End Sub

    ''' <summary>A próxima InputBox recebe este texto e OK.</summary>
    Public Sub ResponderTexto(texto As String)
        Responder(Sub(f)
                      f.Controls.OfType(Of TextBox).First().Text = texto
                      Botoes(f).First(Function(b) b.DialogResult = DialogResult.OK).PerformClick()
                  End Sub)
    End Sub

    ''' <summary>O formulário aberto deste tipo (o último aberto).</summary>
    Public Function Aberto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    Public Function Botoes(f As Form) As List(Of Button)
        Dim campo As FieldInfo = f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance)
        If campo IsNot Nothing Then Return CType(campo.GetValue(f), Button()).Where(Function(b) b IsNot Nothing).ToList()
        Return f.Controls.OfType(Of Button)().ToList()
    End Function

    Public Function TextoDaMensagem(f As Form) As String
        Dim campo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If campo IsNot Nothing Then Return CStr(campo.GetValue(f))
        Return String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)) & " [" & f.Text & "]"
    End Function

    ''' <summary>Inicia o programa uma vez por execução (Banco também o chama, para nunca usar o banco do programa).</summary>
    Friend Sub Iniciar()
        SyncLock Trava
            If Ponte IsNot Nothing Then Return
            Banco.Recriar()
            Dim pronto As New ManualResetEvent(False)
            Dim falha As Exception = Nothing
            Dim t As New Thread(Sub()
                                    Try
                                        Ponte = New Control()
                                        Ponte.CreateControl()
                                        Dim h As IntPtr = Ponte.Handle
                                        Dim relogio As New System.Windows.Forms.Timer With {.Interval = 20}
                                        AddHandler relogio.Tick, AddressOf ResponderDialogos
                                        relogio.Start()
                                        'O formulário padrão desta thread é o mesmo que OnCreateMainForm entrega
                                        Principal = NorroRio.My.MyProject.Forms.frmPrincipal
                                        AddHandler Principal.Shown, Sub() pronto.Set()
                                        NorroRio.My.MyProject.Application.Run(New String() {})
                                    Catch ex As Exception
                                        falha = ex
                                        pronto.Set()
                                    End Try
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            pronto.WaitOne()
            If falha IsNot Nothing Then Throw New Exception("Falha ao iniciar o programa", falha)
            MensagensDaPartida = Mensagens.ToList()
        End SyncLock
    End Sub

    Private Sub ResponderDialogos(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim EhMensagem As Boolean = f.GetType().Name = "MessageBoxForm"
            If Varrer AndAlso Not EhMensagem Then
                f.Close()
                Continue For
            End If
            If Vistos.Contains(f) Then Continue For
            Vistos.Add(f)
            'Um formulário padrão pode voltar a ser mostrado com ShowDialog: ao fechar, deixa de ser visto
            AddHandler f.VisibleChanged, Sub(x, ev) If Not f.Visible Then Vistos.Remove(f)
            Dim acao As Action(Of Form) = Nothing
            SyncLock TravaRespostas
                If Respostas.Count > 0 Then acao = Respostas.Dequeue()
            End SyncLock
            If EhMensagem Then Mensagens.Add(TextoDaMensagem(f))
            If acao Is Nothing Then
                If EhMensagem Then
                    acao = Sub(x) Botoes(x).First().PerformClick()
                Else
                    Erros.Add(New Exception("Janela modal sem resposta: " & f.Name & " " & f.Text))
                    acao = Sub(x) x.Close()
                End If
            End If
            f.BeginInvoke(Sub()
                              Try
                                  acao(f)
                              Catch ex As Exception
                                  Erros.Add(ex)
                                  f.Close()
                              End Try
                          End Sub)
        Next
    End Sub

End Module

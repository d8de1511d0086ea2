Partial Public Class FormAnimaisCadastro
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grava a ficha e monta o impresso NomeImpresso (modelo do assinante na tabela impressos) com os
    ''' dados deste proprietário e animal, sob o cabeçalho; XVARIAVEL1 recebe a data de hoje.
    ''' </summary>
    Private Sub VisualizarImpresso(ByVal NomeImpresso As String)
        If SalvarAlteracoes() Then
            MontarArqImp(NomeImpresso, True, False, Today.ToShortDateString, "", "", "rtf", False)
        End If
    End Sub

    ''' <summary>
    ''' Hospedagens do animal; Id é o Codigo_Hotel. Entrada e saída gravadas invertidas (aaaammdd).
    ''' </summary>
    Private Sub CarregaTabelaHotel()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        cnx.Abrir()
        cnx.ComandoSQL = "SELECT Entrada, Saida, Valor, Pago, Codigo_Hotel AS Id FROM hotel WHERE id_assinante = @id_assinante AND Codigo_Animal = @Codigo_Animal ORDER BY Codigo_Hotel"
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        For Each Linha As DataRow In Tabela.Rows
            Linha("Entrada") = rotinas.DesinverteData(Linha("Entrada").ToString)
            Linha("Saida") = rotinas.DesinverteData(Linha("Saida").ToString)
        Next
        DataGridViewHotel.DataSource = Tabela
    End Sub

    ''' <summary>
    ''' Banhos e tosas do animal (bthorarios com o tosador); Id é o Codigo_Horarios. O Codigo_Tosador vai
    ''' ao FormBtCadastro na edição, como na agenda.
    ''' </summary>
    Private Sub CarregaTabelaTosa()
        Dim rotinas As New ClasseRotinasDiversas
        Dim cnx As New ClasseOleDb
        Dim Tabela As New DataTable
        cnx.Abrir()
        cnx.ComandoSQL = "SELECT bthorarios.Data, bthorarios.Hora, bthorarios.Procedimento, bthorarios.Credito AS 'R$', bthorarios.Pago AS Pg, " &
            "tosadores.Tosador, bthorarios.Codigo_Horarios AS Id, bthorarios.Codigo_Tosador FROM bthorarios LEFT JOIN tosadores ON tosadores.Codigo_Tosador = bthorarios.Codigo_Tosador " &
            "WHERE bthorarios.id_assinante = @id_assinante AND bthorarios.Codigo_Animal = @Codigo_Animal ORDER BY bthorarios.Data DESC, bthorarios.Hora"
        cnx.CriaComandoSQL()
        cnx.AdicionaParametros("@id_assinante", Id_do_Assinante)
        cnx.AdicionaParametros("@Codigo_Animal", strCodigoAnimal)
        cnx.CriaDataAdapter()
        cnx.DataAdapterComando()
        cnx.PreencherDataSet(Tabela)
        cnx.Fechar()
        For Each Linha As DataRow In Tabela.Rows
            Linha("Data") = rotinas.DesinverteData(Linha("Data").ToString)
        Next
        DataGridViewTosa.DataSource = Tabela
    End Sub
End Class

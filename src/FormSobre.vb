''' <summary>
''' About dialog that shows the program's version, the date of its executable file and either a demo
''' notice or license details. The Load handler fills the labels and picks the buttons for demo or
''' licensed mode; in licensed mode it reads the license text from vdados and retries once after
''' rotinas.Personalizar if the first attempt throws. The other handlers open web pages through
''' rotinas.ExecutarArquivo, close the form or end the program.
''' </summary>
Public Class FormSobre
    Inherits System.Windows.Forms.Form

    Private rotinas As New ClasseRotinasDiversas

    Private Sub FormSobre_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Versao As String = My.Application.Info.Version.ToString
        ' The executable is assumed to be the assembly name plus ".exe" in the application folder;
        ' FileDateTime fails if that file is not there.
        Dim Caminho As String = My.Application.Info.DirectoryPath.ToString + "\" +
            My.Application.Info.AssemblyName.ToString + ".exe"
        Dim DataVersao As String
        DataVersao = FileDateTime(Caminho).ToShortDateString()
        DataVersao = rotinas.DataUSparaBr(DataVersao.ToString)
        LabelVersao.Text = "Versão nº " + Versao + vbCrLf + " de " + DataVersao

        LabelDireitos.Text = "Copyright 1997 Autor Exemplo" + vbCrLf + "Rua Exemplo, 100 Centro" + vbCrLf + "00000-000 Cidade/UF Fone: (00) 0000-0000"

        ' Demo mode offers register and quit buttons; licensed mode offers only OK.
        If rotinas.EDemo Then
            LabelLicenca.Text = "Aplicativo para demonstração"
            btnRegistrar.Visible = True
            BtnSair.Visible = True
            btnOk.Visible = False
        Else
            btnRegistrar.Visible = False
            BtnSair.Visible = False
            btnOk.Visible = True
            Try
                LabelLicenca.Text = "Licenciado em " + rotinas.DataUSparaBr(vdados(20)) + " para:" + vbCrLf + vdados(8) +
                    vbCrLf + vdados(22)
            Catch excp As Exception
                ' If this second attempt also fails, the exception text is shown and the label
                ' keeps its designer text.
                Try
                    rotinas.Personalizar()
                    LabelLicenca.Text = "Licenciado em " + rotinas.DataUSparaBr(vdados(20)) + " para:" + vbCrLf + vdados(8) +
                        vbCrLf + vdados(22)
                Catch exp As Exception
                    MsgBox(exp.ToString)
                End Try
            End Try
        End If
    End Sub

    Private Sub Registrar()
        rotinas.ExecutarArquivo("http://www.vetsistema.example/formulario.php")
    End Sub

    Private Sub btnRegistrar_Click(sender As Object, e As EventArgs) Handles btnRegistrar.Click
        Registrar()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub BtnSair_Click(sender As Object, e As EventArgs) Handles BtnSair.Click
        End
    End Sub

    Private Sub LabelSiteRalsanex_Click_1(sender As Object, e As EventArgs) Handles LabelSiteRalsanex.Click
        rotinas.ExecutarArquivo(LabelSiteRalsanex.Text)
    End Sub

    ''' <summary>
    ''' The email label opens the same registration page as the register button.
    ''' </summary>
    Private Sub labelEmail_Click(sender As Object, e As EventArgs) Handles labelEmail.Click
        Registrar()
    End Sub

    Private Sub btnAtualizar_Click(sender As Object, e As EventArgs) Handles btnAtualizar.Click
        Dim rt As New ClasseRotinasDiversas
        rt.ExecutarArquivo("http://www.vetsistema.example/tutorial/desktop/atualizacao.html")
    End Sub
End Class

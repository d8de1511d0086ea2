Option Strict On
Option Explicit On


Namespace My

    'OBSERVAÇÃO: este arquivo é gerado automaticamente; não o modifique diretamente. Para fazer alterações,
    ' ou se encontrar erros de compilação neste arquivo, vá para o Designer de Projeto
    ' (vá para Propriedades do Projeto ou clique duas vezes no nó My Project no
    ' Gerenciador de Soluções) e faça alterações na guia Aplicativo.
    '
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.NorroRio.frmPrincipal
        End Sub
    End Class
End Namespace

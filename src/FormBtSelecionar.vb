''' <summary>
''' A dialog that builds a filter code string from a date, a period choice and an optional customer
''' or groomer, and leaves it in strValorRetorno for the caller to read after the dialog closes. The
''' constructor keeps the owner id and the initial day, and Load fills the groomer list and the date
''' picker from them. The customer and groomer check boxes fill their own fields through their
''' CheckedChanged handlers. OK turns the choices into the string, while Cancel or closing the
''' window leaves it empty, so an empty value means the user cancelled.
''' </summary>
Public Class FormBtSelecionar
    Public Property strValorRetorno As String = ""
    Dim xId_Prop As String
    Dim xDiaSelecionado As String

    Public Sub New(ByVal id_Prop As String, ByVal DiaSelecionado As String)

        ' This call is required by the designer.
        InitializeComponent()

        xId_Prop = id_Prop
        xDiaSelecionado = DiaSelecionado
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub FormBanhoTosaSeleciona_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim RotinasDiversas As New ClasseRotinasDiversas

        ' The groomer list is limited to the current subscriber. If nothing ends up shown, the
        ' groomer filter is switched off.
        RotinasDiversas.CarregaCombo(TosadorComboBox, "SELECT tosador,Codigo_tosador FROM tosadores WHERE id_assinante = " & Id_do_Assinante & " ORDER BY Tosador")
        If TosadorComboBox.Text.Length = 0 Then
            TosadorCheckBox.Checked = False
        End If


        Try
            ' This assigns a String to a Date property. If the day text can't be converted, the
            ' exception is swallowed and the picker keeps its default date.
            DateTimePicker1.Value = xDiaSelecionado
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        Dim strDataInvertida As String
        Dim RotinasDiversas As New ClasseRotinasDiversas()

        strDataInvertida = RotinasDiversas.DataInvertida(DateTimePicker1.Text, False)

        ' The one-letter prefix records the period choice. Option 4 gives "6", and no option gives
        ' "d".
        If RadioButton2.Checked Then
            strDataInvertida = "s" & strDataInvertida
        ElseIf RadioButton3.Checked Then
            strDataInvertida = "m" & strDataInvertida
        ElseIf RadioButton4.Checked Then
            strDataInvertida = "6" & strDataInvertida
        Else
            strDataInvertida = "d" & strDataInvertida
        End If

        If DatasCheckBox.Checked Then
            strValorRetorno = strDataInvertida
        End If

        ' The customer filter overrides the others and always keeps the date. For example, option
        ' 3 with customer 42 gives "m", then the inverted date, then "c42".
        If ClienteCheckBox.Checked Then
            strValorRetorno = strDataInvertida & "c" + Codigo_ProprietarioTextBox.Text
        ElseIf TosadorCheckBox.Checked Then
            ' Falls back to the first groomer when none is selected. SelectedValue is then used as
            ' the groomer code.
            If TosadorComboBox.SelectedIndex = -1 Then
                TosadorComboBox.SelectedIndex = 0
            End If
            strValorRetorno = IIf(DatasCheckBox.Checked, strDataInvertida & "t" & TosadorComboBox.SelectedValue.ToString, "t" & TosadorComboBox.SelectedValue.ToString)
        End If

        ' The prefixed date is never empty, so OK always returns something.
        If Len(strValorRetorno) = 0 Then
            strValorRetorno = strDataInvertida
        End If

        Me.Close()
    End Sub


    Private Sub btnProprietario_Click(sender As System.Object, e As System.EventArgs) Handles btnProprietario.Click
        Dim RotinasDiversas As New ClasseRotinasDiversas
        Try
            ' A Nothing id makes .Length throw, which lands in the Catch and unchecks the box.
            ' Checking the box runs its CheckedChanged handler, which already loads the name.
            If xId_Prop.Length > 0 Then
                ClienteCheckBox.Checked = True
                NomeCompletoTextBox.Text = RotinasDiversas.RetornaConteudoCampo("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = " & xId_Prop)
                Codigo_ProprietarioTextBox.Text = xId_Prop
            Else
                ClienteCheckBox.Checked = False
            End If
        Catch ex As Exception
            ClienteCheckBox.Checked = False
        End Try

    End Sub

    Private Sub ClienteCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ClienteCheckBox.CheckedChanged
        If ClienteCheckBox.Checked = False Then
            NomeCompletoTextBox.Text = ""
            Codigo_ProprietarioTextBox.Text = ""
        Else
            Dim RotinasDiversas As New ClasseRotinasDiversas
            NomeCompletoTextBox.Text = RotinasDiversas.RetornaConteudoCampo("SELECT NomeCompleto FROM clientes WHERE Codigo_Proprietario = " & xId_Prop)
            Codigo_ProprietarioTextBox.Text = xId_Prop
            ' Choosing a customer forces option 4, so the code gets the "6" prefix.
            RadioButton4.Checked = True
        End If
    End Sub

    Private Sub NomeCompletoTextBox_Click(sender As Object, e As System.EventArgs) Handles NomeCompletoTextBox.Click
        MsgBox("Clique no botão 'Proprietário'", MsgBoxStyle.OkOnly, "Preenchimento do campo")
        Exit Sub
    End Sub

    Private Sub NomeCompletoTextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles NomeCompletoTextBox.KeyPress
        ' Swallows every keystroke so the name can only come from the owner lookup.
        e.KeyChar = ChrW(0)
        MsgBox("Clique no botão 'Proprietário'", MsgBoxStyle.OkOnly, "Preenchimento do campo")
        Exit Sub
    End Sub

    Private Sub btnCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btnCancelar.Click
        strValorRetorno = ""
        Me.Close()
    End Sub

    Private Sub TosadorCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles TosadorCheckBox.CheckedChanged
        Try
            If TosadorCheckBox.Checked = True And TosadorComboBox.Text.Length = 0 Then
                ' With an empty list, SelectedIndex = 0 throws, and the Catch turns the groomer
                ' filter back off.
                TosadorComboBox.SelectedIndex = 0
            End If
        Catch ex As Exception
            TosadorCheckBox.Checked = False
        End Try

    End Sub
End Class

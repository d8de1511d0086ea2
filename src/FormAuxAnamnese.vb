''' <summary>
''' Dialog for recording a patient anamnesis as one block of text. Each ticked check box shows its
''' text box, and OK joins the date, the main complaint, the ticked sections and the fixed
''' diagnosis, treatment and prescription lines into strRetorno before closing. Cancel closes with
''' an empty strRetorno. The caller reads strRetorno once the form has closed.
''' </summary>
Public Class FormAuxAnamnese

    ''' <summary>
    ''' Empty after Cancel, never empty after OK because the date is always written, and left at
    ''' Nothing if the form is closed without either button.
    ''' </summary>
    Public Property strRetorno As String

    Private Sub ApetiteCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ApetiteCheckBox.CheckedChanged
        ' IIf returns an Object that converts back to Boolean, so visibility simply follows the
        ' check box: ticked makes the box visible, unticked hides it.
        ApetiteTextBox.Visible = IIf(ApetiteCheckBox.Checked = True, True, False)
    End Sub

    Private Sub FezesCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles GinecAndroCheckBox.CheckedChanged
        ' Shows the GinecAndro text box only while its check box is ticked, matching the
        ' GinecAndro section that OK writes.
        GinecAndroTextBox.Visible = IIf(GinecAndroCheckBox.Checked = True, True, False)
    End Sub

    Private Sub RespiratoriaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles RespiratoriaCheckBox.CheckedChanged
        RespiratoriaTextBox.Visible = IIf(RespiratoriaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub UrinariaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles UrinariaCheckBox.CheckedChanged
        UrinariaTextBox.Visible = IIf(UrinariaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub ExamCompCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ExamCompCheckBox.CheckedChanged
        ExamCompTextBox.Visible = IIf(ExamCompCheckBox.Checked = True, True, False)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The date uses the current culture's short format followed by a period, the stamp the
        ' record's visit log looks for. The main complaint follows it even when empty.
        Dim textoDestino As String = Today.ToShortDateString() & ". ".ToString() & QueixaTextBox.Text
        ' Each optional section is appended only when its check box is ticked, so text typed in a
        ' box that was later unticked is hidden and dropped. For example, Apetite ticked with
        ' "bom" and Febre unticked gives the date and complaint followed by a new line
        ' "Apetite:bom". Apetite and Temperatura have no space after the colon, unlike the later
        ' labels.
        textoDestino = IIf(ApetiteCheckBox.Checked = True, textoDestino & vbNewLine & "Apetite:" & ApetiteTextBox.Text, textoDestino)
        textoDestino = IIf(FebreCheckBox.Checked = True, textoDestino & vbNewLine & "Temperatura:" & FebreTextBox.Text, textoDestino)
        textoDestino = IIf(DigestivaCheckBox.Checked = True, textoDestino & vbNewLine & "Digestivo: " & DigestivaTextBox.Text, textoDestino)
        textoDestino = IIf(GinecAndroCheckBox.Checked = True, textoDestino & vbNewLine & "Gineco/Andro: " & GinecAndroTextBox.Text, textoDestino)
        textoDestino = IIf(DermatologicaCheckBox.Checked = True, textoDestino & vbNewLine & "Dermatológica: " & DermatologicaTextBox.Text, textoDestino)
        textoDestino = IIf(RespiratoriaCheckBox.Checked = True, textoDestino & vbNewLine & "Respiratórias: " & RespiratoriaTextBox.Text, textoDestino)
        textoDestino = IIf(UrinariaCheckBox.Checked = True, textoDestino & vbNewLine & "Urinárias: " & UrinariaTextBox.Text, textoDestino)
        textoDestino = IIf(NeurológicaCheckBox.Checked = True, textoDestino & vbNewLine & "Neurológicas: " & NeurologicaTextBox.Text, textoDestino)
        textoDestino = IIf(CardiacaCheckBox.Checked = True, textoDestino & vbNewLine & "Cardíacas: " & CardiacaTextBox.Text, textoDestino)
        textoDestino = IIf(OrtopedicaCheckBox.Checked = True, textoDestino & vbNewLine & "Ortopédica: " & OrtopedicaTextBox.Text, textoDestino)
        textoDestino = IIf(OftalmicaCheckBox.Checked = True, textoDestino & vbNewLine & "Oftálmica: " & OftalmicaTextBox.Text, textoDestino)
        textoDestino = IIf(ExamCompCheckBox.Checked = True, textoDestino & vbNewLine & "Exames Complementares: " & ExamCompTextBox.Text, textoDestino)
        ' These last three lines are written on every OK, even with empty boxes, so the text
        ' always ends with Diagnóstico Provável, Tratamento and Receitado in that order.
        textoDestino = textoDestino & vbNewLine & "Diagnóstico Provável: " & DiagnosticoTextBox.Text
        textoDestino = textoDestino & vbNewLine & "Tratamento: " & TratamentoTextBox.Text
        textoDestino = textoDestino & vbNewLine & "Receitado: " & MedicRecTextBox.Text

        ' The result is stored before Close so it is ready when the caller's ShowDialog or Show
        ' returns.
        strRetorno = textoDestino
        Me.Close()
    End Sub

    Private Sub DigestivaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles DigestivaCheckBox.CheckedChanged
        DigestivaTextBox.Visible = IIf(DigestivaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub DermatologicaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles DermatologicaCheckBox.CheckedChanged
        DermatologicaTextBox.Visible = IIf(DermatologicaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub CardiacaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles CardiacaCheckBox.CheckedChanged
        CardiacaTextBox.Visible = IIf(CardiacaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub OrtopedicaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles OrtopedicaCheckBox.CheckedChanged
        OrtopedicaTextBox.Visible = IIf(OrtopedicaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub OftalmicaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles OftalmicaCheckBox.CheckedChanged
        OftalmicaTextBox.Visible = IIf(OftalmicaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub NeurológicaCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles NeurológicaCheckBox.CheckedChanged
        NeurologicaTextBox.Visible = IIf(NeurológicaCheckBox.Checked = True, True, False)
    End Sub

    Private Sub FebreCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles FebreCheckBox.CheckedChanged
        FebreTextBox.Visible = IIf(FebreCheckBox.Checked = True, True, False)
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        ' An empty string marks cancellation, and the caller can tell it apart from OK because OK
        ' always writes at least the date.
        strRetorno = ""
        Me.Close()
    End Sub
End Class

' Exports one subscriber's rows from a fixed, alphabetical list of tables into a text file of SQL
' INSERT statements, then opens that file. backup_script reads each table through one ClasseOleDb
' reader, filtered by the subscriber id in every table but one. It turns every row into an INSERT:
' numeric keys pass through CampoNumerico, and other fields pass through rotinas.SanitizaCampo
' before being quoted. The statements collect in a string buffer, which is written to a
' StreamWriter after each table, or every 50 rows in some tables, and then cleared. The
' connection, the writer and the wait cursor are shared by all tables and released together,
' either at the end or in the Catch block before the error is rethrown.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class FormSistemaLocal
    Inherits Form

    ''' <summary>
    ''' Produces the backup file for the subscriber held in ModuleVG.Id_do_Assinante. The steps
    ''' depend on their order: create the folder, open the writer, open db, make one pass per table,
    ''' close db, close the writer, show the message, then open the file. The file reaches
    ''' rotinas.ExecutarArquivo only after Close, so its text is already flushed by then. An
    ''' exception raised while reading or writing tables is passed on to the caller after cleanup.
    ''' </summary>
    Sub backup_script(ByVal verifica As Boolean)

        ' The caller decides whether the demo check applies. Passing False skips the call to
        ' rotinas.EDemo altogether, and the backup runs unconditionally.
        If (verifica = True) Then
            If rotinas.EDemo() = True Then
                ' vbOKOnly + vbDefaultButton1 combines two style flags, so the refusal box shows a
                ' single OK button.
                MsgBox("Procedimento não permitido", vbOKOnly + vbDefaultButton1, "Aplicativo Demonstrativo")
                ' The refusal comes before the cursor changes or any folder or file is touched, so
                ' nothing has to be undone on this path.
                Return
            End If
        End If

        ' Set before the long read so the user sees that work is in progress. It is reset to
        ' Default at the end of the method, or when reading the tables fails.
        Cursor = Cursors.WaitCursor
        ' Folder creation has its own Try with an empty Catch, so any error here is swallowed and
        ' the method goes on to open the writer.
        Try
            ' CreateDirectory does nothing when the Backup folder already exists, so repeated
            ' backups reuse the same folder.
            Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\Backup")
        Catch ex As Exception
        End Try
        ' Row counter used by the tables that write in batches of 50. It is set back to 0 after
        ' every table, so a count never carries over into the next table.
        Dim contador As Integer = 0
        ' Read once, so every WHERE clause and every INSERT in this run uses the same subscriber
        ' id. It is pasted into the SQL text as is, without quotes.
        Dim Id_del As String = ModuleVG.Id_do_Assinante
        ' Holds first the SELECT for the current table and then, inside each loop, the INSERT
        ' built for the current row.
        Dim str1 As String = ""
        ' Buffer of pending INSERT statements, each ending in ';' and CRLF. It is emptied after
        ' every write to objWriter, so each statement reaches the file once.
        Dim sqlinsert As String = ""

        ' The name joins the id with today's year, month and day, without zero padding. For id 7
        ' in month 3, day 5, the name ends in _7_em_<year>_3_5_.sql. The StreamWriter(path)
        ' constructor overwrites an existing file, so a second backup on the same day replaces the
        ' first. The call to rotinas.ExecutarArquivo at the end rebuilds this same path, so both
        ' expressions must change together.
        Dim objWriter As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Backup\backup_assinante_" & Id_del.ToString() & "_em_" & Today.Year.ToString() & "_" & Today.Month.ToString() & "_" & Today.Day.ToString() & "_.sql")

        ' One ClasseOleDb instance serves every table. Abrir opens it, each AtivaRdrRegistro call
        ' replaces rdrRegistro with a reader for a new query, and Fechar closes it, either after
        ' the last table or in the Catch block.
        Dim db As New ClasseOleDb
        ' Covers everything from opening the connection to writing the last table, so any failure
        ' while reading or writing reaches the Catch that releases db, objWriter and the cursor.
        Try
        ' Must come before the first AtivaRdrRegistro, since every query in the block runs through
        ' this opened db.
        db.Abrir()

        ' agendadecompromissos

        sqlinsert = ""

        ' Each query filters on the same id and sorts its rows, so the file lists them in a
        ' repeatable order; here that order is by Data.
        str1 = "SELECT * FROM agendadecompromissos WHERE id_assinante = " & Id_del & " ORDER BY Data"

        ' After this call db.rdrRegistro is the reader for str1, and the loop below reads it
        ' forward once.
        db.AtivaRdrRegistro(str1)

        ' A table with no matching rows skips the loop and leaves sqlinsert empty, so only an
        ' empty line is written for it.
        While db.rdrRegistro.Read
            ' Key columns go through CampoNumerico, which leaves whole numbers unquoted and wraps
            ' anything else in quotes, so the INSERT still parses when the stored key is not a
            ' plain integer.
            Dim _Codigo_Compromisso As String = CampoNumerico(db.rdrRegistro("Codigo_Compromisso").ToString)
            ' Data reaches the file through ToString, so a date-typed column is written in the
            ' current culture's format, as quoted text.
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            ' Text columns pass through rotinas.SanitizaCampo, and the INSERT below then wraps
            ' them in single quotes.
            Dim _Compromissos As String = rotinas.SanitizaCampo(db.rdrRegistro("Compromissos").ToString)
            ' The row's own id_assinante is never read back. Id_del is written in its place, which
            ' is the same value because the query filtered on it.
            str1 = "INSERT INTO agendadecompromissos (Codigo_Compromisso,id_assinante,Data,Compromissos) VALUES (" & _Codigo_Compromisso & "," & Id_del & ",'" & _Data & "','" & _Compromissos & "')"
            ' Each statement ends with ';' and CRLF, so the file holds one INSERT per line plus
            ' the separators added when the buffer is written.
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        ' The reader is disposed before the next AtivaRdrRegistro, so only one reader is open on
        ' db at any time.
        db.rdrRegistro.Dispose()

        ' WriteLine adds a CRLF after the buffer's own trailing one, so a blank line separates
        ' each written block from the next.
        objWriter.WriteLine(sqlinsert)
        contador = 0
        ' Cleared so the statements of the table just written are not written again with the next
        ' table.
        sqlinsert = ""

        'agendatelefonica

        str1 = "SELECT * FROM agendatelefonica WHERE id_assinante = " & Id_del & " ORDER BY nome"

        ' Same pattern as the previous table: one INSERT per row is buffered, and the whole table
        ' is written once after the loop.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Nome As String = CampoNumerico(db.rdrRegistro("Codigo_Nome").ToString)
            Dim _Nome As String = rotinas.SanitizaCampo(db.rdrRegistro("Nome").ToString)
            Dim _Fone As String = rotinas.SanitizaCampo(db.rdrRegistro("Fone").ToString)
            Dim _Endereco As String = rotinas.SanitizaCampo(db.rdrRegistro("Endereco").ToString)
            Dim _Bairro As String = rotinas.SanitizaCampo(db.rdrRegistro("Bairro").ToString)
            Dim _Cidade As String = rotinas.SanitizaCampo(db.rdrRegistro("Cidade").ToString)
            Dim _Estado As String = rotinas.SanitizaCampo(db.rdrRegistro("Estado").ToString)
            Dim _CEP As String = rotinas.SanitizaCampo(db.rdrRegistro("CEP").ToString)
            Dim _Email As String = rotinas.SanitizaCampo(db.rdrRegistro("Email").ToString)
            ' Ten columns are listed and ten values follow in the same order. Adding a column
            ' means inserting it at the matching position in both lists.
            str1 = "INSERT INTO agendatelefonica (Codigo_Nome,id_assinante,Nome,Fone,Endereco,Bairro,Cidade,Estado,CEP,Email) VALUES (" & _Codigo_Nome & "," & Id_del & ",'" & _Nome & "','" & _Fone & "','" & _Endereco & "','" & _Bairro & "','" & _Cidade & "','" & _Estado _
                    & "','" & _CEP & "','" & _Email & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        ' Disposed before the next query, keeping one open reader on db at a time.
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'animais

        str1 = "SELECT * FROM animais  WHERE id_assinante = " & Id_del & " ORDER BY Codigo_Proprietario,NomeAnimal"

        ' animais is one of the tables that write every 50 rows, which keeps sqlinsert from
        ' holding the whole table at once.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            ' Codigo_Animal and Codigo_Proprietario are written into Antigo_Codigo_Animal and
            ' Antigo_Codigo_Proprietario in the INSERT, not into columns of the same name.
            Dim _Codigo_Animal As String = CampoNumerico(db.rdrRegistro("Codigo_Animal").ToString)
            Dim _Codigo_Proprietario As String = CampoNumerico(db.rdrRegistro("Codigo_Proprietario").ToString)
            Dim _NomeCompleto As String = rotinas.SanitizaCampo(db.rdrRegistro("NomeCompleto").ToString)
            Dim _NomeAnimal As String = rotinas.SanitizaCampo(db.rdrRegistro("NomeAnimal").ToString)
            ' DataAlteracao is read here but placed after Identificacao in the INSERT. The column
            ' list and the value list both use that order, so they still line up.
            Dim _DataAlteracao As String = rotinas.SanitizaCampo(db.rdrRegistro("DataAlteracao").ToString)
            Dim _Sexo As String = rotinas.SanitizaCampo(db.rdrRegistro("Sexo").ToString)
            Dim _NascDia As String = rotinas.SanitizaCampo(db.rdrRegistro("NascDia").ToString)
            Dim _NascMes As String = rotinas.SanitizaCampo(db.rdrRegistro("NascMes").ToString)
            Dim _NascAno As String = rotinas.SanitizaCampo(db.rdrRegistro("NascAno").ToString)
            Dim _Especie As String = rotinas.SanitizaCampo(db.rdrRegistro("Especie").ToString)
            Dim _Raca As String = rotinas.SanitizaCampo(db.rdrRegistro("Raca").ToString)
            Dim _Peso As String = rotinas.SanitizaCampo(db.rdrRegistro("Peso").ToString)
            Dim _Pelagem As String = rotinas.SanitizaCampo(db.rdrRegistro("Pelagem").ToString)
            Dim _Identificacao As String = rotinas.SanitizaCampo(db.rdrRegistro("Identificacao").ToString)
            Dim _RelatorioClinico As String = rotinas.SanitizaCampo(db.rdrRegistro("RelatorioClinico").ToString)
            Dim _DataRetorno As String = rotinas.SanitizaCampo(db.rdrRegistro("DataRetorno").ToString)
            Dim _RetornoPara As String = rotinas.SanitizaCampo(db.rdrRegistro("RetornoPara").ToString)
            Dim _UltimaVacina1 As String = rotinas.SanitizaCampo(db.rdrRegistro("UltimaVacina1").ToString)
            Dim _ProximaVacina1 As String = rotinas.SanitizaCampo(db.rdrRegistro("ProximaVacina1").ToString)
            Dim _DataDaUltimaVacina1 As String = rotinas.SanitizaCampo(db.rdrRegistro("DataDaUltimaVacina1").ToString)
            Dim _DataDaProximaVacina1 As String = rotinas.SanitizaCampo(db.rdrRegistro("DataDaProximaVacina1").ToString)
            Dim _UltimaVacina2 As String = rotinas.SanitizaCampo(db.rdrRegistro("UltimaVacina2").ToString)
            Dim _ProximaVacina2 As String = rotinas.SanitizaCampo(db.rdrRegistro("ProximaVacina2").ToString)
            Dim _DataDaUltimaVacina2 As String = rotinas.SanitizaCampo(db.rdrRegistro("DataDaUltimaVacina2").ToString)
            Dim _DataDaProximaVacina2 As String = rotinas.SanitizaCampo(db.rdrRegistro("DataDaProximaVacina2").ToString)
            Dim _RelatorioDeVacinas As String = rotinas.SanitizaCampo(db.rdrRegistro("RelatorioDeVacinas").ToString)
            Dim _RelatorioBanhoTosa As String = rotinas.SanitizaCampo(db.rdrRegistro("RelatorioBanhoTosa").ToString)
            Dim _RelatorioHospedagem As String = rotinas.SanitizaCampo(db.rdrRegistro("RelatorioHospedagem").ToString)
            Dim _HospedagemEntrada As String = rotinas.SanitizaCampo(db.rdrRegistro("HospedagemEntrada").ToString)
            Dim _HospedagemSaida As String = rotinas.SanitizaCampo(db.rdrRegistro("HospedagemSaida").ToString)
            Dim _VacinaAplicadaDomicilio As String = rotinas.SanitizaCampo(db.rdrRegistro("VacinaAplicadaDomicilio").ToString)
            Dim _Obito As String = rotinas.SanitizaCampo(db.rdrRegistro("Obito").ToString)
            Dim _FotoAnimal As String = rotinas.SanitizaCampo(db.rdrRegistro("FotoAnimal").ToString)
            ' In Id_del & "," + _Codigo_Proprietario, the + joins two strings, so it concatenates
            ' just as & does. The 34 target columns match the 34 values that follow, in the same
            ' order.
            str1 = "INSERT INTO animais (Antigo_Codigo_Animal,id_assinante,Antigo_Codigo_Proprietario,NomeCompleto,NomeAnimal,Sexo,NascDia,NascMes,NascAno,Especie,Raca,Peso,Pelagem,Identificacao,DataAlteracao,RelatorioClinico,DataRetorno,RetornoPara,UltimaVacina1,ProximaVacina1,DataDaUltimaVacina1,DataDaProximaVacina1,UltimaVacina2,ProximaVacina2,DataDaUltimaVacina2,DataDaProximaVacina2,RelatorioDeVacinas,RelatorioBanhoTosa,RelatorioHospedagem,HospedagemEntrada,HospedagemSaida,VacinaAplicadaDomicilio,Obito,FotoAnimal) VALUES (" &
                _Codigo_Animal & "," & _
                Id_del & "," + _Codigo_Proprietario & ",'" &
                _NomeCompleto & "','" & _
                _NomeAnimal & "','" & _
                _Sexo & "','" & _
                _NascDia & "','" & _
                _NascMes & "','" & _
                _NascAno & "','" & _
                _Especie & "','" & _
                _Raca & "','" & _
                _Peso & "','" & _
                _Pelagem & "','" & _
                _Identificacao & "','" & _
                _DataAlteracao & "','" & _
                _RelatorioClinico & "','" & _
                _DataRetorno & "','" & _
                _RetornoPara & "','" & _
                _UltimaVacina1 & "','" & _
                _ProximaVacina1 & "','" & _
                _DataDaUltimaVacina1 & "','" & _
                _DataDaProximaVacina1 & "','" & _
                _UltimaVacina2 & "','" & _
                _ProximaVacina2 & "','" & _
                _DataDaUltimaVacina2 & "','" & _
                _DataDaProximaVacina2 & "','" & _
                _RelatorioDeVacinas & "','" & _
                _RelatorioBanhoTosa & "','" & _
                _RelatorioHospedagem & "','" & _
                _HospedagemEntrada & "','" & _
                _HospedagemSaida & "','" & _
                _VacinaAplicadaDomicilio & "','" & _
                _Obito & "','" & _
                _FotoAnimal & "')"
            ' Added before the counter check, so the row that brings the count to 50 goes out with
            ' its own batch.
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            ' The counter rises once per row. At 50 the buffer is written and both are reset. With
            ' 120 rows the writes happen after rows 50 and 100, and the remaining 20 go out after
            ' the loop.
            contador = contador + 1
            If contador = 50 Then
                ' Writing mid-loop is safe because the reader stays positioned on its current row
                ' while the writer appends text.
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        db.rdrRegistro.Dispose()

        ' Writes whatever is left after the last full batch. If the row count is an exact multiple
        ' of 50, the buffer is empty here and only a newline is written.
        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'banho e tosa

        str1 = "SELECT * FROM bthorarios WHERE id_assinante = " & Id_del & " ORDER BY Data, Hora"

        ' bthorarios keeps Codigo_Horarios under its own name, while the groomer, animal and
        ' procedure codes go into Antigo_ columns.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Horarios As String = CampoNumerico(db.rdrRegistro("Codigo_Horarios").ToString)
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            Dim _Hora As String = rotinas.SanitizaCampo(db.rdrRegistro("Hora").ToString)
            Dim _Codigo_Tosador As String = CampoNumerico(db.rdrRegistro("Codigo_Tosador").ToString)
            Dim _Promocao As String = rotinas.SanitizaCampo(db.rdrRegistro("Promocao").ToString)
            Dim _Codigo_Animal As String = CampoNumerico(db.rdrRegistro("Codigo_Animal").ToString)
            Dim _Procedimento As String = rotinas.SanitizaCampo(db.rdrRegistro("Procedimento").ToString)
            Dim _Credito As String = rotinas.SanitizaCampo(db.rdrRegistro("Credito").ToString)
            Dim _Pago As String = rotinas.SanitizaCampo(db.rdrRegistro("Pago").ToString)
            Dim _Transporte As String = rotinas.SanitizaCampo(db.rdrRegistro("Transporte").ToString)
            Dim _Status As String = rotinas.SanitizaCampo(db.rdrRegistro("Status").ToString)
            Dim _Codigo_Procedimento As String = CampoNumerico(db.rdrRegistro("Codigo_Procedimento").ToString)
            ' Numeric codes sit between commas without quotes and text fields between quotes, so
            ' the delimiter changes at each switch. For example, "'," closes Hora before the
            ' unquoted Codigo_Tosador.
            str1 = "INSERT INTO bthorarios (id_assinante,Codigo_Horarios,Data,Hora,Antigo_Codigo_Tosador,Promocao,Antigo_Codigo_Animal,Procedimento,Credito,Pago,Transporte,Status,Antigo_Codigo_Procedimento) VALUES (" &
                Id_del & "," & _
                _Codigo_Horarios & ",'" & _
                _Data & "','" & _
                _Hora & "'," & _
                _Codigo_Tosador & ",'" & _
                _Promocao & "'," & _
                _Codigo_Animal & ",'" & _
                _Procedimento & "','" & _
                _Credito & "','" & _
                _Pago & "','" & _
                _Transporte & "','" & _
                _Status & "'," & _
                _Codigo_Procedimento & ")"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            If contador = 50 Then
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        db.rdrRegistro.Dispose()

        ' Writes the table's buffered statements and the separating newline.
        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'banho e tosa lembretes

        str1 = "SELECT * FROM btlembretes WHERE id_assinante = " & Id_del & " ORDER BY Data"

        ' Reminders are sorted by Data, buffered for the whole table and written once after the
        ' loop.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Lembrete As String = CampoNumerico(db.rdrRegistro("Codigo_Lembrete").ToString)
            Dim _Lembrete As String = rotinas.SanitizaCampo(db.rdrRegistro("Lembrete").ToString)
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            Dim _Despesa As String = rotinas.SanitizaCampo(db.rdrRegistro("Despesa").ToString)
            ' Five columns and five values: key, id, then three quoted text fields.
            str1 = "INSERT INTO btlembretes  (Codigo_Lembrete,id_assinante,Lembrete,Data,Despesa) VALUES (" & _Codigo_Lembrete & "," & Id_del & ",'" & _Lembrete & "','" & _Data & "','" & _Despesa & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'banho e tosa precos

        str1 = "SELECT * FROM btprecos WHERE id_assinante = " & Id_del & " ORDER BY Codigo_Raca"

        ' Prices are sorted by Codigo_Raca. Codigo_Procedimento goes into
        ' Antigo_Codigo_Procedimento, while Codigo_Raca keeps its name.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Precos As String = CampoNumerico(db.rdrRegistro("Codigo_Precos").ToString)
            Dim _Codigo_Procedimento As String = CampoNumerico(db.rdrRegistro("Codigo_Procedimento").ToString)
            Dim _Codigo_Raca As String = CampoNumerico(db.rdrRegistro("Codigo_Raca").ToString)
            Dim _Valor As String = rotinas.SanitizaCampo(db.rdrRegistro("Valor").ToString)
            ' Valor is written as quoted text, whereas the three codes are placed as CampoNumerico
            ' returns them.
            str1 = "INSERT INTO btprecos (Codigo_Precos,id_assinante,Antigo_Codigo_Procedimento,Codigo_Raca,Valor) VALUES (" &
                _Codigo_Precos & "," & Id_del & "," &
                _Codigo_Procedimento & "," &
                _Codigo_Raca & ",'" &
                _Valor & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'banho e tosa procedimentos

        str1 = "SELECT * FROM btprocedimentos WHERE id_assinante = " & Id_del & "  ORDER BY Procedimento"

        ' Procedures are sorted by name. The table's own key is written into
        ' Antigo_Codigo_Procedimento, the same column bthorarios, btprecos and clin_horarios use
        ' for procedure codes.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Procedimento As String = CampoNumerico(db.rdrRegistro("Codigo_Procedimento").ToString)
            Dim _Procedimento As String = rotinas.SanitizaCampo(db.rdrRegistro("Procedimento").ToString)

            str1 = "INSERT INTO btprocedimentos (Antigo_Codigo_Procedimento,id_assinante,Procedimento) VALUES (" & _Codigo_Procedimento & "," & Id_del & ",'" & _Procedimento & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'clientes

        str1 = "SELECT * FROM clientes WHERE id_assinante = " & Id_del.ToString() & " ORDER BY NomeCompleto"

        ' Id_del.ToString() on a String returns the same text, so this WHERE clause matches those
        ' of the other tables.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            ' The source Codigo_Proprietario goes into Antigo_Codigo_Proprietario, the column
            ' animais and livrocaixa also fill with their owner codes.
            Dim _Codigo_Proprietario As String = CampoNumerico(db.rdrRegistro("Codigo_Proprietario").ToString)
            Dim _NomeCompleto As String = rotinas.SanitizaCampo(db.rdrRegistro("NomeCompleto").ToString)
            Dim _Categoria As String = rotinas.SanitizaCampo(db.rdrRegistro("Categoria").ToString)
            Dim _DataAlteracao As String = rotinas.SanitizaCampo(db.rdrRegistro("DataAlteracao").ToString)
            Dim _CPF As String = rotinas.SanitizaCampo(db.rdrRegistro("CPF").ToString)
            Dim _Cidade As String = rotinas.SanitizaCampo(db.rdrRegistro("Cidade").ToString)
            Dim _Estado As String = rotinas.SanitizaCampo(db.rdrRegistro("Estado").ToString)
            Dim _Endereco As String = rotinas.SanitizaCampo(db.rdrRegistro("Endereco").ToString)
            Dim _EndComercial As String = rotinas.SanitizaCampo(db.rdrRegistro("EndComercial").ToString)
            Dim _Bairro As String = rotinas.SanitizaCampo(db.rdrRegistro("Bairro").ToString)
            Dim _CEP As String = rotinas.SanitizaCampo(db.rdrRegistro("CEP").ToString)
            Dim _Fone As String = rotinas.SanitizaCampo(db.rdrRegistro("Fone").ToString)
            Dim _Email As String = rotinas.SanitizaCampo(db.rdrRegistro("Email").ToString)
            Dim _Veterinario As String = rotinas.SanitizaCampo(db.rdrRegistro("Veterinario").ToString)
            Dim _Credito As String = rotinas.SanitizaCampo(db.rdrRegistro("Credito").ToString)
            Dim _RelatFinanceiro As String = rotinas.SanitizaCampo(db.rdrRegistro("RelatFinanceiro").ToString)
            Dim _Devedor As String = rotinas.SanitizaCampo(db.rdrRegistro("Devedor").ToString)
            Dim _ClienteBanhoTosa As String = rotinas.SanitizaCampo(db.rdrRegistro("ClienteBanhoTosa").ToString)
            Dim _DataDivida As String = rotinas.SanitizaCampo(db.rdrRegistro("DataDivida").ToString)
            Dim _SaldoDevedor As String = rotinas.SanitizaCampo(db.rdrRegistro("SaldoDevedor").ToString)
            Dim _Lembrete As String = rotinas.SanitizaCampo(db.rdrRegistro("Lembrete").ToString)
            Dim _Convenio As String = rotinas.SanitizaCampo(db.rdrRegistro("Convenio").ToString)
            Dim _FormaPag As String = rotinas.SanitizaCampo(db.rdrRegistro("FormaPag").ToString)
            ' 24 target columns, with values supplied in the same order: the key and id unquoted,
            ' then 22 quoted text fields.
            str1 = "INSERT INTO clientes (Antigo_Codigo_Proprietario,id_assinante,NomeCompleto,Categoria,DataAlteracao,CPF,Cidade,Estado,Endereco,EndComercial,Bairro,CEP,Fone,Email,Veterinario,Credito,RelatFinanceiro,Devedor,ClienteBanhoTosa,DataDivida,SaldoDevedor,Lembrete,Convenio,FormaPag) VALUES (" &
                _Codigo_Proprietario & "," & Id_del & ",'" &
                _NomeCompleto & "','" &
                _Categoria & "','" &
                _DataAlteracao & "','" &
                _CPF & "','" &
                _Cidade & "','" &
                _Estado & "','" &
                _Endereco & "','" &
                _EndComercial & "','" &
                _Bairro & "','" &
                _CEP & "','" &
                _Fone & "','" &
                _Email & "','" &
                _Veterinario & "','" &
                _Credito & "','" &
                _RelatFinanceiro & "','" &
                _Devedor & "','" &
                _ClienteBanhoTosa & "','" &
                _DataDivida & "','" &
                _SaldoDevedor & "','" &
                _Lembrete & "','" &
                _Convenio & "','" &
                _FormaPag & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            ' Clients are batched by 50, like animais, with the remainder written after the loop.
            contador = contador + 1
            If contador = 50 Then
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'clínica agenda

        str1 = "SELECT * FROM clin_horarios WHERE id_assinante = " & Id_del & " ORDER BY Data, Horario"

        ' Clinic appointments are sorted by Data, then Horario, and batched by 50.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Horarios As String = CampoNumerico(db.rdrRegistro("Codigo_Horarios").ToString)
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            Dim _Horario As String = rotinas.SanitizaCampo(db.rdrRegistro("Horario").ToString)
            Dim _Veterinario As String = rotinas.SanitizaCampo(db.rdrRegistro("Veterinario").ToString)
            Dim _Codigo_Animal As String = CampoNumerico(db.rdrRegistro("Codigo_Animal").ToString)
            Dim _Procedimento As String = rotinas.SanitizaCampo(db.rdrRegistro("Procedimento").ToString)
            Dim _Codigo_Procedimento As String = CampoNumerico(db.rdrRegistro("Codigo_Procedimento").ToString)
            Dim _Valor As String = rotinas.SanitizaCampo(db.rdrRegistro("Valor").ToString)
            Dim _Pago As String = rotinas.SanitizaCampo(db.rdrRegistro("Pago").ToString)
            Dim _Domic As String = rotinas.SanitizaCampo(db.rdrRegistro("Domic").ToString)
            ' Codigo_Procedimento is placed before Procedimento in the values, matching
            ' Antigo_Codigo_Procedimento's position in the column list rather than the order in
            ' which the fields were read.
            str1 = "INSERT INTO clin_horarios (id_assinante,Codigo_Horarios,Data,Horario,Veterinario,Antigo_Codigo_Animal,Antigo_Codigo_Procedimento,Procedimento,Valor,Pago,Domic) VALUES (" &
                Id_del & "," & _
                _Codigo_Horarios & ",'" & _
                _Data & "','" & _
                _Horario & "','" & _
                _Veterinario & "'," & _
                _Codigo_Animal & "," & _
                _Codigo_Procedimento & ",'" & _
                _Procedimento & "','" & _
                _Valor & "','" & _
                _Pago & "','" & _
                _Domic & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            contador = contador + 1
            If contador = 50 Then
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        ' The counter is reset both before and after the final write of this table; either reset
        ' alone would leave it at 0.
        contador = 0
        db.rdrRegistro.Dispose()
        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'contas a pagar

        str1 = "SELECT * FROM contaspagar WHERE id_assinante = " & Id_del & " ORDER BY DtParaPgto"

        ' Accounts payable are sorted by DtParaPgto and buffered whole. All ten values come from
        ' this reader except id_assinante, which is Id_del.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_ContasPagar As String = CampoNumerico(db.rdrRegistro("Codigo_ContasPagar").ToString)
            Dim _DtParaPgto As String = rotinas.SanitizaCampo(db.rdrRegistro("DtParaPgto").ToString)
            Dim _ValorCompra As String = rotinas.SanitizaCampo(db.rdrRegistro("ValorCompra").ToString)
            Dim _RelCompra As String = rotinas.SanitizaCampo(db.rdrRegistro("RelCompra").ToString)
            Dim _ValorDespesas As String = rotinas.SanitizaCampo(db.rdrRegistro("ValorDespesas").ToString)
            Dim _RelDespesas As String = rotinas.SanitizaCampo(db.rdrRegistro("RelDespesas").ToString)
            Dim _PagoCompra As String = rotinas.SanitizaCampo(db.rdrRegistro("PagoCompra").ToString)
            Dim _PagoDespesas As String = rotinas.SanitizaCampo(db.rdrRegistro("PagoDespesas").ToString)
            Dim _Referente As String = rotinas.SanitizaCampo(db.rdrRegistro("Referente").ToString)
            ' Only the key is unquoted; amounts such as ValorCompra and ValorDespesas are written
            ' as quoted text.
            str1 = "INSERT INTO contaspagar (Codigo_ContasPagar,id_assinante,DtParaPgto,ValorCompra,RelCompra,ValorDespesas,RelDespesas,PagoCompra,PagoDespesas,Referente) VALUES (" & _Codigo_ContasPagar & "," & Id_del & ",'" & _DtParaPgto & "','" & _ValorCompra & "','" & _RelCompra & "','" & _ValorDespesas & "','" & _RelDespesas & "','" & _PagoCompra & "','" & _PagoDespesas & "','" & _Referente & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'convenios

        str1 = "SELECT * FROM convenios WHERE id_assinante = " & Id_del & " ORDER BY Convenio"

        ' Agreements are sorted by Convenio, one INSERT per row, written once after the loop.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Convenio As String = CampoNumerico(db.rdrRegistro("Codigo_Convenio").ToString)
            Dim _Convenio As String = rotinas.SanitizaCampo(db.rdrRegistro("Convenio").ToString)
            Dim _Beneficio As String = rotinas.SanitizaCampo(db.rdrRegistro("Beneficio").ToString)

            str1 = "INSERT INTO convenios (Codigo_Convenio,id_assinante,Convenio,Beneficio) VALUES (" & _Codigo_Convenio & "," & Id_del & ",'" & _Convenio & "','" & _Beneficio & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'estudos

        str1 = "SELECT * FROM estudos WHERE id_assinante = " & Id_del & " ORDER BY Especialidade,Titulo"

        ' Studies are sorted by Especialidade, then Titulo. The Estudo body becomes a single
        ' quoted value.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Estudo As String = CampoNumerico(db.rdrRegistro("Codigo_Estudo").ToString)
            Dim _Especialidade As String = rotinas.SanitizaCampo(db.rdrRegistro("Especialidade").ToString)
            Dim _Titulo As String = rotinas.SanitizaCampo(db.rdrRegistro("Titulo").ToString)
            Dim _Estudo As String = rotinas.SanitizaCampo(db.rdrRegistro("Estudo").ToString)
            str1 = "INSERT INTO estudos (Codigo_Estudo,id_assinante,Especialidade,Titulo,Estudo) VALUES (" & _Codigo_Estudo & "," & Id_del & ",'" & _Especialidade & "','" & _Titulo & "','" & _Estudo & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'exames laboratoriais

        str1 = "SELECT * FROM ex_laboratorio WHERE id_assinante = " & Id_del & " ORDER BY Especie,Tipo,Nome"

        ' Lab exam entries are sorted by Especie, Tipo and Nome. Minimo and Maximo are written as
        ' quoted text, not numbers.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_exame As String = CampoNumerico(db.rdrRegistro("Codigo_exame").ToString)
            Dim _Especie As String = rotinas.SanitizaCampo(db.rdrRegistro("Especie").ToString)
            Dim _Tipo As String = rotinas.SanitizaCampo(db.rdrRegistro("Tipo").ToString)
            Dim _Nome As String = rotinas.SanitizaCampo(db.rdrRegistro("Nome").ToString)
            Dim _Minimo As String = rotinas.SanitizaCampo(db.rdrRegistro("Minimo").ToString)
            Dim _Maximo As String = rotinas.SanitizaCampo(db.rdrRegistro("Maximo").ToString)

            str1 = "INSERT INTO ex_laboratorio (Codigo_exame,id_assinante,Especie,Tipo,Nome,Minimo,Maximo) VALUES (" & _Codigo_exame & "," & Id_del & ",'" & _Especie & "','" & _Tipo & "','" & _Nome & "','" & _Minimo & "','" & _Maximo & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        ' fornecedores

        str1 = "SELECT * FROM fornecedores WHERE id_assinante = " & Id_del & " ORDER BY Fornecedor"

        ' The supplier's own key is written into Antigo_Codigo_Fornecedor, the same column petshop
        ' fills with its supplier code.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Fornecedor As String = CampoNumerico(db.rdrRegistro("Codigo_Fornecedor").ToString)
            Dim _Fornecedor As String = rotinas.SanitizaCampo(db.rdrRegistro("Fornecedor").ToString)
            Dim _Endereco As String = rotinas.SanitizaCampo(db.rdrRegistro("Endereco").ToString)
            Dim _Bairro As String = rotinas.SanitizaCampo(db.rdrRegistro("Bairro").ToString)
            Dim _CEP As String = rotinas.SanitizaCampo(db.rdrRegistro("CEP").ToString)
            Dim _Cidade As String = rotinas.SanitizaCampo(db.rdrRegistro("Cidade").ToString)
            Dim _Telefone As String = rotinas.SanitizaCampo(db.rdrRegistro("Telefone").ToString)
            Dim _Email As String = rotinas.SanitizaCampo(db.rdrRegistro("Email").ToString)
            Dim _Observacoes As String = rotinas.SanitizaCampo(db.rdrRegistro("Observacoes").ToString)
            str1 = "INSERT INTO fornecedores (Antigo_Codigo_Fornecedor,id_assinante,Fornecedor,Endereco,Bairro,CEP,Cidade,Telefone,Email,Observacoes) VALUES (" & _Codigo_Fornecedor & "," & Id_del & ",'" & _Fornecedor & "','" & _Endereco & "','" & _Bairro & "','" & _CEP & "','" & _Cidade & "','" & _Telefone & "','" & _Email & "','" & _Observacoes & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'honorários

        str1 = "SELECT * FROM honorarios WHERE id_assinante = " & Id_del & " ORDER BY Categoria, Procedimento"

        ' The column name Código contains a non-ASCII letter and is used with that exact spelling
        ' in both the read and the INSERT.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Código As String = CampoNumerico(db.rdrRegistro("Código").ToString)
            ' Categoria goes through CampoNumerico, so a whole-number category is written
            ' unquoted, unlike the quoted Categoria of clientes.
            Dim _Categoria As String = CampoNumerico(db.rdrRegistro("Categoria").ToString)
            Dim _Procedimento As String = rotinas.SanitizaCampo(db.rdrRegistro("Procedimento").ToString)
            Dim _Valor As String = rotinas.SanitizaCampo(db.rdrRegistro("Valor").ToString)
            str1 = "INSERT INTO honorarios (Código,id_assinante,Categoria,Procedimento,Valor) VALUES (" & _Código & "," & Id_del & "," & _Categoria & ",'" & _Procedimento & "','" & _Valor & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'impressos

        str1 = "SELECT * FROM impressos WHERE id_assinante = " & Id_del & " ORDER BY nome"

        ' Printed templates are sorted by nome. The whole rtf column becomes one quoted value
        ' after SanitizaCampo.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _id_impresso As String = CampoNumerico(db.rdrRegistro("id_impresso").ToString)
            Dim _nome As String = rotinas.SanitizaCampo(db.rdrRegistro("nome").ToString)
            Dim _rtf As String = rotinas.SanitizaCampo(db.rdrRegistro("rtf").ToString)
            str1 = "INSERT INTO impressos (id_impresso,id_assinante,nome,rtf) VALUES (" & _id_impresso & "," & Id_del & ",'" & _nome & "','" & _rtf & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'links internet

        str1 = "SELECT * FROM linksinternet WHERE id_assinante = " & Id_del & " ORDER BY Titulo"

        ' Links are sorted by Titulo. Link is stored as quoted text like any other field.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Link As String = CampoNumerico(db.rdrRegistro("Codigo_Link").ToString)
            Dim _Titulo As String = rotinas.SanitizaCampo(db.rdrRegistro("Titulo").ToString)
            Dim _Link As String = rotinas.SanitizaCampo(db.rdrRegistro("Link").ToString)
            str1 = "INSERT INTO linksinternet (Codigo_Link,id_assinante,Titulo,Link) VALUES (" & _Codigo_Link & "," & Id_del & ",'" & _Titulo & "','" & _Link & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'livro caixa

        str1 = "SELECT * FROM livrocaixa WHERE id_assinante = " & Id_del & " ORDER BY Data,Cliente"

        ' Cash book entries are sorted by Data, then Cliente, and batched by 50.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Referente As String = CampoNumerico(db.rdrRegistro("Codigo_Referente").ToString)
            Dim _Codigo_Proprietario As String = CampoNumerico(db.rdrRegistro("Codigo_Proprietario").ToString)
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            Dim _Cliente As String = rotinas.SanitizaCampo(db.rdrRegistro("Cliente").ToString)
            Dim _Cidade As String = rotinas.SanitizaCampo(db.rdrRegistro("Cidade").ToString)
            Dim _Referente As String = rotinas.SanitizaCampo(db.rdrRegistro("Referente").ToString)
            Dim _Veterinario As String = rotinas.SanitizaCampo(db.rdrRegistro("Veterinario").ToString)
            Dim _Entrada As String = rotinas.SanitizaCampo(db.rdrRegistro("Entrada").ToString)
            Dim _Saida As String = rotinas.SanitizaCampo(db.rdrRegistro("Saida").ToString)
            Dim _Haver As String = rotinas.SanitizaCampo(db.rdrRegistro("Haver").ToString)
            Dim _FormaDePgto As String = rotinas.SanitizaCampo(db.rdrRegistro("FormaDePgto").ToString)
            ' Antigo_Codigo_Proprietario is preceded by a space in the column list, which SQL
            ' ignores.
            str1 = "INSERT INTO livrocaixa (Codigo_Referente,id_assinante,Antigo_Codigo_Proprietario, Data,Cliente,Cidade,Referente,Veterinario,Entrada,Saida,Haver,FormaDePgto) VALUES (" &
                _Codigo_Referente & "," & _
                Id_del & "," & _
                _Codigo_Proprietario & ",'" & _
                _Data & "','" & _
                _Cliente & "','" & _
                _Cidade & "','" & _
                _Referente & "','" & _
                _Veterinario & "','" & _
                _Entrada & "','" & _
                _Saida & "','" & _
                _Haver & "','" & _
                _FormaDePgto & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            contador = contador + 1
            If contador = 50 Then
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'medicamentos

        str1 = "SELECT * FROM medicamentos WHERE id_assinante = " & Id_del & " ORDER BY ESPFARM, NOME"

        ' Medicines are sorted by ESPFARM, then NOME. The INSERT lists 20 columns: the key, the id
        ' and 18 quoted text fields, in the order they were read.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Medicamento As String = CampoNumerico(db.rdrRegistro("Codigo_Medicamento").ToString)
            Dim _ESPFARM As String = rotinas.SanitizaCampo(db.rdrRegistro("ESPFARM").ToString)
            Dim _NOME As String = rotinas.SanitizaCampo(db.rdrRegistro("NOME").ToString)
            Dim _PRINCATIVO As String = rotinas.SanitizaCampo(db.rdrRegistro("PRINCATIVO").ToString)
            Dim _DOSEVALOR As String = rotinas.SanitizaCampo(db.rdrRegistro("DOSEVALOR").ToString)
            Dim _DOSEEM As String = rotinas.SanitizaCampo(db.rdrRegistro("DOSEEM").ToString)
            Dim _APRESENTAC As String = rotinas.SanitizaCampo(db.rdrRegistro("APRESENTAC").ToString)
            Dim _UNIDADE_CONTEM As String = rotinas.SanitizaCampo(db.rdrRegistro("UNIDADE_CONTEM").ToString)
            Dim _UNIDADE_EM As String = rotinas.SanitizaCampo(db.rdrRegistro("UNIDADE_EM").ToString)
            Dim _ADMINISTRAR_CADA As String = rotinas.SanitizaCampo(db.rdrRegistro("ADMINISTRAR_CADA").ToString)
            Dim _MEDIDA_TEMPO As String = rotinas.SanitizaCampo(db.rdrRegistro("MEDIDA_TEMPO").ToString)
            Dim _PERIODO As String = rotinas.SanitizaCampo(db.rdrRegistro("PERIODO").ToString)
            Dim _DOSEPRINC As String = rotinas.SanitizaCampo(db.rdrRegistro("DOSEPRINC").ToString)
            Dim _DOSEAPRES As String = rotinas.SanitizaCampo(db.rdrRegistro("DOSEAPRES").ToString)
            Dim _USO As String = rotinas.SanitizaCampo(db.rdrRegistro("USO").ToString)
            Dim _INDICACAO As String = rotinas.SanitizaCampo(db.rdrRegistro("INDICACAO").ToString)
            Dim _OBSERVACAO As String = rotinas.SanitizaCampo(db.rdrRegistro("OBSERVACAO").ToString)
            Dim _LABORATORI As String = rotinas.SanitizaCampo(db.rdrRegistro("LABORATORI").ToString)
            Dim _LINHA As String = rotinas.SanitizaCampo(db.rdrRegistro("LINHA").ToString)
            str1 = "INSERT INTO medicamentos (Codigo_Medicamento,id_assinante,ESPFARM,NOME,PRINCATIVO,DOSEVALOR,DOSEEM,APRESENTAC,UNIDADE_CONTEM,UNIDADE_EM,ADMINISTRAR_CADA,MEDIDA_TEMPO,PERIODO,DOSEPRINC,DOSEAPRES,USO,INDICACAO,OBSERVACAO,LABORATORI,LINHA) VALUES (" & _Codigo_Medicamento & "," & Id_del & ",'" & _ESPFARM & "','" & _NOME & "','" & _PRINCATIVO & "','" & _DOSEVALOR & "','" & _DOSEEM & "','" & _APRESENTAC & "','" & _UNIDADE_CONTEM & "','" & _UNIDADE_EM & "','" & _ADMINISTRAR_CADA & "','" & _MEDIDA_TEMPO & "','" & _PERIODO & "','" & _DOSEPRINC & "','" & _DOSEAPRES & "','" & _USO & "','" & _INDICACAO & "','" & _OBSERVACAO & "','" & _LABORATORI & "','" & _LINHA & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'petshop

        str1 = "SELECT * FROM petshop WHERE id_assinante = " & Id_del & " ORDER BY Produto"

        ' Pet shop items are batched by 50. Codigo_Item keeps its name, while the supplier code
        ' goes into Antigo_Codigo_Fornecedor.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Fornecedor As String = CampoNumerico(db.rdrRegistro("Codigo_Fornecedor").ToString)
            Dim _Codigo_Item As String = CampoNumerico(db.rdrRegistro("Codigo_Item").ToString)
            Dim _Produto As String = rotinas.SanitizaCampo(db.rdrRegistro("Produto").ToString)
            Dim _CodigoDeBarra As String = rotinas.SanitizaCampo(db.rdrRegistro("CodigoDeBarra").ToString)
            Dim _Data As String = rotinas.SanitizaCampo(db.rdrRegistro("Data").ToString)
            Dim _Preco_Compra As String = rotinas.SanitizaCampo(db.rdrRegistro("Preco_Compra").ToString)
            Dim _Preco_Venda As String = rotinas.SanitizaCampo(db.rdrRegistro("Preco_Venda").ToString)
            Dim _Estoque As String = rotinas.SanitizaCampo(db.rdrRegistro("Estoque").ToString)
            Dim _Lucro As String = rotinas.SanitizaCampo(db.rdrRegistro("Lucro").ToString)
            Dim _Calculo As String = rotinas.SanitizaCampo(db.rdrRegistro("Calculo").ToString)
            Dim _Fornecedor As String = rotinas.SanitizaCampo(db.rdrRegistro("Fornecedor").ToString)
            ' The supplier's name is copied as text alongside its code, so both appear in each
            ' row's INSERT.
            str1 = "INSERT INTO petshop (Codigo_Item,id_assinante,Antigo_Codigo_Fornecedor,Produto,CodigoDeBarra,Data,Preco_Compra,Preco_Venda,Estoque,Lucro,Calculo,Fornecedor) VALUES (" &
                _Codigo_Item & "," & _
                Id_del & "," & _
                _Codigo_Fornecedor & ",'" & _
                _Produto & "','" & _
                _CodigoDeBarra & "','" & _
                _Data & "','" & _
                _Preco_Compra & "','" & _
                _Preco_Venda & "','" & _
                _Estoque & "','" & _
                _Lucro & "','" & _
                _Calculo & "','" & _
                _Fornecedor & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
            contador = contador + 1
            If contador = 50 Then
                objWriter.WriteLine(sqlinsert)
                sqlinsert = ""
                contador = 0
            End If
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        ' Raças

        str1 = "SELECT * FROM racas ORDER BY Especie,Raca"

        ' Unlike every other query here, racas is read without an id_assinante filter, so all of
        ' its rows are exported, and its INSERT has no id_assinante column.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Raca As String = CampoNumerico(db.rdrRegistro("Codigo_Raca").ToString)
            Dim _Especie As String = rotinas.SanitizaCampo(db.rdrRegistro("Especie").ToString)
            Dim _Raca As String = rotinas.SanitizaCampo(db.rdrRegistro("Raca").ToString)

            str1 = "INSERT INTO racas (Codigo_Raca,Especie,Raca) VALUES (" & _Codigo_Raca & ",'" & _Especie & "','" & _Raca & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'receitas

        str1 = "SELECT * FROM receitas WHERE id_assinante = " & Id_del & " ORDER BY nome"

        ' The query sorts by nome while the reader fetches Nome, which works where column names
        ' are not case sensitive.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Receita As String = CampoNumerico(db.rdrRegistro("Codigo_Receita").ToString)
            Dim _Nome As String = rotinas.SanitizaCampo(db.rdrRegistro("Nome").ToString)
            Dim _Receita As String = rotinas.SanitizaCampo(db.rdrRegistro("Receita").ToString)
            str1 = "INSERT INTO receitas (Codigo_Receita,id_assinante,Nome,receita) VALUES (" & _Codigo_Receita & "," & Id_del & ",'" & _Nome & "','" & _Receita & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'tosadores

        str1 = "SELECT * FROM tosadores WHERE id_assinante = " & Id_del & " ORDER BY tosador"

        ' Groomers are sorted by name. The key goes into Antigo_Codigo_Tosador, the column
        ' bthorarios also fills with its groomer code.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Tosador As String = CampoNumerico(db.rdrRegistro("Codigo_Tosador").ToString)
            Dim _Tosador As String = rotinas.SanitizaCampo(db.rdrRegistro("Tosador").ToString)
            str1 = "INSERT INTO tosadores (Antigo_Codigo_Tosador,id_assinante,tosador) VALUES (" & _Codigo_Tosador & "," & Id_del & ",'" & _Tosador & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'usuários

        str1 = "SELECT * FROM usuarios WHERE id_assinante = " & Id_del & " ORDER BY Usuario"

        ' Users are sorted by Usuario, one INSERT per row with the key unquoted and four quoted
        ' text fields.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Cod_Usuario As String = CampoNumerico(db.rdrRegistro("Cod_Usuario").ToString)
            Dim _Usuario As String = rotinas.SanitizaCampo(db.rdrRegistro("Usuario").ToString)
            Dim _NivelAcesso As String = rotinas.SanitizaCampo(db.rdrRegistro("NivelAcesso").ToString)
            Dim _Profissao As String = rotinas.SanitizaCampo(db.rdrRegistro("Profissao").ToString)
            Dim _Senha As String = rotinas.SanitizaCampo(db.rdrRegistro("Senha").ToString)
            str1 = "INSERT INTO usuarios (Cod_Usuario,id_assinante,Usuario,NivelAcesso,Profissao,Senha) VALUES (" & _Cod_Usuario & "," & Id_del & ",'" & _Usuario & "','" & _NivelAcesso & "','" & _Profissao & "','" & _Senha & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'vacinas

        str1 = "SELECT * FROM vacinas WHERE id_assinante = " & Id_del & " ORDER BY Vacina"

        ' Vaccines are sorted by name, with two values per row besides the id.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Vacina As String = CampoNumerico(db.rdrRegistro("Codigo_Vacina").ToString)
            Dim _Vacina As String = rotinas.SanitizaCampo(db.rdrRegistro("Vacina").ToString)
            str1 = "INSERT INTO vacinas (Codigo_Vacina,id_assinante,Vacina) VALUES (" & _Codigo_Vacina & "," & Id_del & ",'" & _Vacina & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        'vendedores

        str1 = "SELECT * FROM vendedores WHERE id_assinante = " & Id_del & " ORDER BY vendedor"

        ' Salespeople are sorted by name. This is the last table in the export order.
        db.AtivaRdrRegistro(str1)
        While db.rdrRegistro.Read
            Dim _Codigo_Vendedor As String = CampoNumerico(db.rdrRegistro("Codigo_Vendedor").ToString)
            Dim _Vendedor As String = rotinas.SanitizaCampo(db.rdrRegistro("Vendedor").ToString)
            str1 = "INSERT INTO vendedores (Codigo_Vendedor,id_assinante,Vendedor) VALUES (" & _Codigo_Vendedor & "," & Id_del & ",'" & _Vendedor & "')"
            sqlinsert = sqlinsert & str1 & ";" & vbCrLf
        End While
        db.rdrRegistro.Dispose()

        ' Last table written. After the reset below, the buffer stays empty for the rest of the
        ' method.
        objWriter.WriteLine(sqlinsert)
        contador = 0
        sqlinsert = ""

        Catch
            ' Cleanup on failure mirrors the normal ending. Close flushes whatever the writer
            ' still holds, so a partial file stays on disk, and Throw then rethrows the same
            ' exception with its stack trace.
            db.Fechar()
            objWriter.Close()
            ' Restored here because the normal ending below is skipped when the exception is
            ' rethrown.
            Cursor = Cursors.Default
            Throw
        End Try

        ' Reached only when every table was read and written without an exception.
        db.Fechar()

        objWriter.Write(sqlinsert)
        ' Close flushes and releases the file, which has to happen before its path is handed to
        ' rotinas.ExecutarArquivo.
        objWriter.Close()
        Cursor = Cursors.Default
        ' The message box is modal, so the file is opened only after the user dismisses it.
        MsgBox("Backup - banco de dados - Ok")
        ' Rebuilds the file name from Today again, matching the name used when the writer was
        ' created.
        rotinas.ExecutarArquivo(My.Application.Info.DirectoryPath & "\Backup\backup_assinante_" & Id_del.ToString() & "_em_" & Today.Year.ToString() & "_" & Today.Month.ToString() & "_" & Today.Day.ToString() & "_.sql")

    End Sub

    ''' <summary>
    ''' Decides how a key value appears in the INSERT: the raw text when it parses as a whole
    ''' number, otherwise a quoted string. NumberStyles.Integer with the invariant culture accepts
    ''' an optional sign and surrounding whitespace, but no decimal point or group separator, and
    ''' Decimal limits the size to about 28 digits. "42" returns 42, while "12.5" or "1,000" return
    ''' the SanitizaCampo form in quotes. A DBNull column arrives as empty text, fails the parse and
    ''' is quoted as well.
    ''' </summary>
    Private Function CampoNumerico(ByVal valor As String) As String
        ' TryParse needs an output target. The parsed number itself is discarded, and only the
        ' success flag is used.
        Dim numero As Decimal
        If Decimal.TryParse(valor, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, numero) Then
            ' Returns the original text rather than a reformatted number, so a leading zero, a
            ' sign or surrounding spaces stay as read.
            Return valor
        End If
        ' Text that is not a whole number is passed through SanitizaCampo and then wrapped in
        ' single quotes, the same treatment the text columns get.
        Return "'" & rotinas.SanitizaCampo(valor) & "'"
    End Function


End Class

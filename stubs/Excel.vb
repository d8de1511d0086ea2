' STAND-IN for Microsoft Excel (COM interop): this machine has no Excel and no COM.
' Only the members that ClasseRotinasDiversas.DataGridParaExcel calls. The cells it is given
' are written to a .csv file under Arquivos\Impressos when the sheet is made visible.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly Celulas As New Dictionary(Of Integer, Dictionary(Of Integer, String))
        Private blnVisivel As Boolean

        Public ReadOnly Property Application() As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Workbooks() As Workbooks
            Get
                Return New Workbooks(Celulas)
            End Get
        End Property

        Public ReadOnly Property Columns() As Columns
            Get
                Return New Columns
            End Get
        End Property

        Public Property Cells(ByVal Linha As Integer, ByVal Coluna As Integer) As Object
            Get
                If Celulas.ContainsKey(Linha) AndAlso Celulas(Linha).ContainsKey(Coluna) Then Return Celulas(Linha)(Coluna)
                Return Nothing
            End Get
            Set(ByVal Valor As Object)
                If Not Celulas.ContainsKey(Linha) Then Celulas(Linha) = New Dictionary(Of Integer, String)
                Celulas(Linha)(Coluna) = If(Valor Is Nothing, "", Valor.ToString)
            End Set
        End Property

        ''' <summary>Tornar visível grava a planilha (Arquivos\Impressos\Excel_aaaaMMddHHmmssfff.csv).</summary>
        Public Property Visible() As Boolean
            Get
                Return blnVisivel
            End Get
            Set(ByVal Valor As Boolean)
                blnVisivel = Valor
                ' Here, setting Visible to True writes the stored cells to a new .csv file each
                ' time. In Excel it only shows the application window.
                If Valor Then Gravar()
            End Set
        End Property

        Public Sub Quit()
            Celulas.Clear()
        End Sub

        Private Sub Gravar()
            Dim Pasta As String = Global.NorroRio.My.Application.Info.DirectoryPath & "\Arquivos\Impressos\"
            Directory.CreateDirectory(Pasta)
            Dim Ultima As Integer = 0
            For Each Linha As Dictionary(Of Integer, String) In Celulas.Values
                For Each Coluna As Integer In Linha.Keys
                    Ultima = Math.Max(Ultima, Coluna)
                Next
            Next
            Using Arquivo As New StreamWriter(Pasta & "Excel_" & Now.ToString("yyyyMMddHHmmssfff") & ".csv", False, System.Text.Encoding.UTF8)
                For Each NumLinha As Integer In Celulas.Keys.OrderBy(Function(n) n)
                    Dim Campos As New List(Of String)
                    For Coluna As Integer = 1 To Ultima
                        Dim Valor As String = ""
                        Celulas(NumLinha).TryGetValue(Coluna, Valor)
                        Campos.Add("""" & If(Valor, "").Replace("""", """""") & """")
                    Next
                    Arquivo.WriteLine(String.Join(";", Campos))
                Next
            End Using
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly Celulas As Dictionary(Of Integer, Dictionary(Of Integer, String))

        Friend Sub New(ByVal xCelulas As Dictionary(Of Integer, Dictionary(Of Integer, String)))
            Celulas = xCelulas
        End Sub

        ''' <summary>Uma pasta nova começa sem células.</summary>
        Public Function Add(ByVal Modelo As Object) As Object
            ' Here, Add empties the shared cell table and returns Nothing. In Excel it creates a
            ' workbook and returns it.
            Celulas.Clear()
            Return Nothing
        End Function
    End Class

    Public Class Columns
        ''' <summary>Um .csv não tem largura de coluna.</summary>
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace

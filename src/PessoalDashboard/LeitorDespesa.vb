Namespace PessoalDashboard
''' <summary>
''' Reads ~/App_Data/Despesa.csv for one request of a page, and sums its amounts into the rows of
''' that page's chart. The year is the query parameter ano, or the latest year in the file when
''' ano is absent or not a whole number.
''' </summary>
Public Class LeitorDespesa

    Public Class Linha
        Public Ano As Integer
        Public Escola As String
        Public TipoEscola As String
        Public Alunos As Integer
        Public Grupo As String
        Public Pessoal As String
        Public Valor As Decimal
    End Class

    Public ReadOnly Linhas As New List(Of Linha)
    Public ReadOnly Ano As Integer

    Public Sub New(ByVal pagina As System.Web.UI.Page)
        ' The first line is the header: Ano;Escola;TipoEscola;Alunos;Grupo;Pessoal;Valor.
        For Each registo In File.ReadAllLines(pagina.Server.MapPath("~/App_Data/Despesa.csv"), Encoding.UTF8).Skip(1)
            Dim c = registo.Split(";"c)
            Linhas.Add(New Linha With {.Ano = CInt(c(0)), .Escola = c(1), .TipoEscola = c(2), .Alunos = CInt(c(3)),
                                       .Grupo = c(4), .Pessoal = c(5), .Valor = Decimal.Parse(c(6), CultureInfo.InvariantCulture)})
        Next
        If Not Integer.TryParse(pagina.Request.QueryString("ano"), Ano) Then Ano = Linhas.Max(Function(l) l.Ano)
    End Sub

    ''' <summary>
    ''' Sums Valor by key over the rows that pass the filter, one total for each year given, in
    ''' that order; a year with no rows for a key keeps 0. Keys are ordered by label.
    ''' </summary>
    Public Function Totais(ByVal chave As Func(Of Linha, String), ByVal filtro As Func(Of Linha, Boolean), ByVal ParamArray anos() As Integer) As SortedDictionary(Of String, Decimal())
        Dim resultado As New SortedDictionary(Of String, Decimal())
        For Each l In Linhas
            Dim i = Array.IndexOf(anos, l.Ano)
            If i >= 0 AndAlso filtro(l) Then
                Dim k = chave(l)
                If Not resultado.ContainsKey(k) Then resultado(k) = New Decimal(anos.Length - 1) {}
                resultado(k)(i) += l.Valor
            End If
        Next
        Return resultado
    End Function

    ''' <summary>
    ''' The rows as a script array: the header row, when one is given, then one row a key with its
    ''' totals rounded to two decimals and written with a decimal point.
    ''' </summary>
    Public Shared Function Tabela(ByVal totais As SortedDictionary(Of String, Decimal()), ByVal ParamArray cabecalho() As String) As String
        Dim linhas As New List(Of String)
        If cabecalho.Length > 0 Then linhas.Add("[" & String.Join(", ", cabecalho.Select(AddressOf Texto)) & "]")
        For Each t In totais
            linhas.Add("[" & Texto(t.Key) & ", " & String.Join(", ", t.Value.Select(Function(v) Math.Round(v, 2).ToString(CultureInfo.InvariantCulture))) & "]")
        Next
        Return "[" & String.Join(", ", linhas) & "]"
    End Function

    ''' <summary>
    ''' A script string literal, with its backslashes and quotes escaped.
    ''' </summary>
    Public Shared Function Texto(ByVal s As String) As String
        Return "'" & s.Replace("\", "\\").Replace("'", "\'") & "'"
    End Function

    ''' <summary>
    ''' The colours option, one colour a series or slice.
    ''' </summary>
    Public Shared Function Cores(ByVal n As Integer) As String
        Dim paleta() As String = {"'#3366cc'", "'#dc3912'", "'#ff9900'", "'#109618'", "'#990099'", "'#0099c6'"}
        Return "colors: [" & String.Join(", ", Enumerable.Range(0, n).Select(Function(i) paleta(i Mod paleta.Length))) & "]"
    End Function

End Class
End Namespace

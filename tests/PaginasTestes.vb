Imports Xunit

''' <summary>
''' The six pages as the site serves them (start.sh, on 127.0.0.1:8080), with the shipped
''' src/App_Data/Despesa.csv, whose latest year is 2024.
''' </summary>
Public Class PaginasTestes

    ''' <summary>
    ''' Fetches a page and checks that it is one whole document of the string resource.
    ''' </summary>
    Private Shared Function Pagina(ByVal endereco As String) As String
        ' UTF-8 decoding is needed so that accented labels such as Técnico compare equal to the
        ' expected strings.
        Using cliente As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            Dim html = cliente.DownloadString("http://127.0.0.1:8080/WebComponent/Graph/Despesa/" & endereco)
            ' Checking both ends, with CRLF line breaks, confirms that one whole document came
            ' back and not only part of one.
            Assert.StartsWith("<!DOCTYPE html>" & vbCrLf & "<html>", html)
            Assert.EndsWith("</body>" & vbCrLf & "</html>" & vbCrLf, html)
            Return html
        End Using
    End Function

    Private Shared Sub Barras(ByVal html As String, ByVal dados As String, ByVal titulo As String, ByVal cor As String)
        ' Bar pages put the header row inside the array handed to arrayToDataTable, so dados
        ' starts with the column labels.
        Assert.Contains("var data = google.visualization.arrayToDataTable(" & dados & ");" & vbCrLf, html)
        ' The spacing must match the page exactly, and cor is the list inside colors, with one
        ' entry per series.
        Assert.Contains("'title': '" & titulo & "'," & vbCrLf & "                colors: [" & cor & "]" & vbCrLf & "            };", html)
        Assert.Contains("new google.visualization.BarChart(document.getElementById('grafico'));", html)
    End Sub

    ''' <summary>
    ''' coluna is the label of the first column, and the second is always Despesa.
    ''' </summary>
    Private Shared Sub Circular(ByVal html As String, ByVal coluna As String, ByVal dados As String, ByVal titulo As String, ByVal cor As String)
        ' Pie pages declare both columns with addColumn and pass only the rows to addRows, so
        ' dados here has no header row.
        Assert.Contains("var data = new google.visualization.DataTable();" & vbCrLf & "            data.addColumn('string', '" & coluna & "');" & vbCrLf &
                        "            data.addColumn('number', 'Despesa');" & vbCrLf & "            data.addRows(" & dados & ");", html)
        Assert.Contains("'title': '" & titulo & "'," & vbCrLf & "                colors: [" & cor & "]" & vbCrLf & "            };", html)
        Assert.Contains("new google.visualization.PieChart(document.getElementById('grafico'));", html)
    End Sub

    ''' <summary>
    ''' Every test needs the site already running with the shipped data file.
    ''' </summary>
    <Fact>
    Public Sub GraficoBarrasPorGrupo_SomaOUltimoAnoPorGrupo()
        ' No filter applies, so Docente is counted, and the single series gets one colour.
        Barras(Pagina("GraficoBarrasPorGrupo.aspx"),
               "[['Grupo', 'Despesa'], ['Assistente Operacional', 719001.00], ['Assistente Técnico', 172000.20], ['Docente', 4136000.75], ['Técnico Superior', 48000.50]]",
               "Despesa por grupo em 2024", "'#3366cc'")
    End Sub

    <Fact>
    Public Sub GraficoCircularPorGrupo_SomaOUltimoAnoPorGrupo()
        ' Four groups give four slices and the first four palette colours.
        Circular(Pagina("GraficoCircularPorGrupo.aspx"), "Grupo",
                 "[['Assistente Operacional', 719001.00], ['Assistente Técnico', 172000.20], ['Docente', 4136000.75], ['Técnico Superior', 48000.50]]",
                 "Despesa por grupo em 2024", "'#3366cc', '#dc3912', '#ff9900', '#109618'")
    End Sub

    ''' <summary>
    ''' The school with an apostrophe in its name comes as an escaped script string.
    ''' </summary>
    <Fact>
    Public Sub GraficoCircularPorEscola_SomaOUltimoAnoPorEscola()
        ' Sant\'Ana shows Texto's escaping, and three schools take three colours.
        Circular(Pagina("GraficoCircularPorEscola.aspx"), "Escola",
                 "[['Escola Básica de Sant\'Ana', 939000.40], ['Escola Secundária Camões', 2381001.45], ['Escola Secundária Pedro Nunes', 1755000.60]]",
                 "Despesa por escola em 2024", "'#3366cc', '#dc3912', '#ff9900'")
    End Sub

    ''' <summary>
    ''' 939000.40 / 470 = 1997.873 and 2381001.45 / 1250 = 1904.8012, rounded to two decimals.
    ''' </summary>
    <Fact>
    Public Sub GraficoBarrasPorAlunoEPorEscola_DivideOTotalPelosAlunos()
        ' Each school's total is divided by the Alunos of the first 2024 row found for that
        ' school, and only then rounded.
        Barras(Pagina("GraficoBarrasPorAlunoEPorEscola.aspx"),
               "[['Escola', 'Despesa por aluno'], ['Escola Básica de Sant\'Ana', 1997.87], ['Escola Secundária Camões', 1904.80], ['Escola Secundária Pedro Nunes', 1994.32]]",
               "Despesa por aluno e por escola em 2024", "'#3366cc'")
    End Sub

    ''' <summary>
    ''' Técnico Superior has no rows in 2023, so its total then is 0.
    ''' </summary>
    <Fact>
    Public Sub GraficoBarrasAnalogoPorGrupoPessoalNaoDocente_PoeOAnoAoLadoDoAnterior()
        ' Docente is dropped by the Pessoal filter, and the empty 2023 total prints as 0, not
        ' 0.00, because a Decimal that was never added to has no decimal places to keep.
        Barras(Pagina("GraficoBarrasAnalogoPorGrupoPessoalNaoDocente.aspx"),
               "[['Grupo', '2023', '2024'], ['Assistente Operacional', 700000.40, 719001.00], ['Assistente Técnico', 167000.40, 172000.20], ['Técnico Superior', 0, 48000.50]]",
               "Despesa com pessoal não docente por grupo em 2023 e 2024", "'#3366cc', '#dc3912'")
    End Sub

    <Fact>
    Public Sub GraficoBarrasAnalogoEscolaSecundaria_SoAsEscolasSecundarias()
        ' Sant'Ana is absent because its TipoEscola is not Secundária, and the two year series
        ' take two colours.
        Barras(Pagina("GraficoBarrasAnalogoEscolaSecundaria.aspx"),
               "[['Escola', '2023', '2024'], ['Escola Secundária Camões', 2255000.75, 2381001.45], ['Escola Secundária Pedro Nunes', 1732000.30, 1755000.60]]",
               "Despesa das escolas secundárias em 2023 e 2024", "'#3366cc', '#dc3912'")
    End Sub

    ''' <summary>
    ''' ano picks the year; when it is not a whole number the latest year stands, as when it is
    ''' absent.
    ''' </summary>
    <Fact>
    Public Sub Ano_DadoOuNaoNumero()
        ' There are no Técnico Superior rows for 2023, so that group is missing altogether rather
        ' than shown as 0.
        Barras(Pagina("GraficoBarrasPorGrupo.aspx?ano=2023"),
               "[['Grupo', 'Despesa'], ['Assistente Operacional', 700000.40], ['Assistente Técnico', 167000.40], ['Docente', 4030000.75]]",
               "Despesa por grupo em 2023", "'#3366cc'")
        ' 2023.4 fails Integer.TryParse, so the page falls back to the latest year, 2024.
        Assert.Contains("'title': 'Despesa por grupo em 2024'", Pagina("GraficoBarrasPorGrupo.aspx?ano=2023.4"))
    End Sub

End Class

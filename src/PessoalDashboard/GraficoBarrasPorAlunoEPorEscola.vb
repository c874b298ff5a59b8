Namespace PessoalDashboard
''' <summary>
''' Each school's expense of the year divided by its students that year, as a bar chart.
''' </summary>
Public Class GraficoBarrasPorAlunoEPorEscola
    Inherits System.Web.UI.Page

    Protected TheData As String
    Protected Titutlo As String
    Protected Cor As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim despesa As New LeitorDespesa(Me)
        Dim totais = despesa.Totais(Function(l) l.Escola, Function(l) True, despesa.Ano)
        For Each t In totais
            t.Value(0) /= despesa.Linhas.First(Function(l) l.Ano = despesa.Ano AndAlso l.Escola = t.Key).Alunos
        Next
        TheData = LeitorDespesa.Tabela(totais, "Escola", "Despesa por aluno")
        Titutlo = "Despesa por aluno e por escola em " & despesa.Ano
        Cor = LeitorDespesa.Cores(1)
    End Sub

End Class
End Namespace

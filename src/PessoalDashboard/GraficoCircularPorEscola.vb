Namespace PessoalDashboard
''' <summary>
''' The year's expense by school, as a pie chart.
''' </summary>
Public Class GraficoCircularPorEscola
    Inherits System.Web.UI.Page

    Protected TheData As String
    Protected Titutlo As String
    Protected Cor As String
    ''' <summary>
    ''' Column1 and Column2 give each column's type and label as script arguments, because the pie
    ''' chart declares its columns separately.
    ''' </summary>
    Protected Column1 As String
    Protected Column2 As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim despesa As New LeitorDespesa(Me)
        Dim totais = despesa.Totais(Function(l) l.Escola, Function(l) True, despesa.Ano)
        Column1 = "'string', 'Escola'"
        Column2 = "'number', 'Despesa'"
        ' No header row is passed, so each row is only a school label and its total.
        TheData = LeitorDespesa.Tabela(totais)
        Titutlo = "Despesa por escola em " & despesa.Ano
        ' One colour per slice, so three schools take three colours.
        Cor = LeitorDespesa.Cores(totais.Count)
    End Sub

End Class
End Namespace

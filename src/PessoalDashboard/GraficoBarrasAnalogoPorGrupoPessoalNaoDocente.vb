Namespace PessoalDashboard
''' <summary>
''' The non-teaching staff's expense by group, the year beside the one before it, as a bar chart.
''' </summary>
Public Class GraficoBarrasAnalogoPorGrupoPessoalNaoDocente
    Inherits System.Web.UI.Page

    Protected TheData As String
    Protected Titutlo As String
    Protected Cor As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim despesa As New LeitorDespesa(Me)
        Dim anterior = despesa.Ano - 1
        TheData = LeitorDespesa.Tabela(despesa.Totais(Function(l) l.Grupo, Function(l) l.Pessoal = "Não Docente", anterior, despesa.Ano),
                                       "Grupo", anterior.ToString(), despesa.Ano.ToString())
        Titutlo = "Despesa com pessoal não docente por grupo em " & anterior & " e " & despesa.Ano
        Cor = LeitorDespesa.Cores(2)
    End Sub

End Class
End Namespace

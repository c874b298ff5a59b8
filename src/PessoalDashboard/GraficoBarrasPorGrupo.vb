Namespace PessoalDashboard
''' <summary>
''' The year's expense by staff group, as a bar chart.
''' </summary>
Public Class GraficoBarrasPorGrupo
    Inherits System.Web.UI.Page

    Protected TheData As String
    Protected Titutlo As String
    Protected Cor As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim despesa As New LeitorDespesa(Me)
        TheData = LeitorDespesa.Tabela(despesa.Totais(Function(l) l.Grupo, Function(l) True, despesa.Ano), "Grupo", "Despesa")
        Titutlo = "Despesa por grupo em " & despesa.Ano
        Cor = LeitorDespesa.Cores(1)
    End Sub

End Class
End Namespace

Namespace PessoalDashboard
''' <summary>
''' The secondary schools' expense, the year beside the one before it, as a bar chart.
''' </summary>
Public Class GraficoBarrasAnalogoEscolaSecundaria
    Inherits System.Web.UI.Page

    Protected TheData As String
    Protected Titutlo As String
    Protected Cor As String

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim despesa As New LeitorDespesa(Me)
        Dim anterior = despesa.Ano - 1
        TheData = LeitorDespesa.Tabela(despesa.Totais(Function(l) l.Escola, Function(l) l.TipoEscola = "Secundária", anterior, despesa.Ano),
                                       "Escola", anterior.ToString(), despesa.Ano.ToString())
        Titutlo = "Despesa das escolas secundárias em " & anterior & " e " & despesa.Ano
        Cor = LeitorDespesa.Cores(2)
    End Sub

End Class
End Namespace

' Produces a bar-chart page whose output is resource text with TheData, Titutlo and Cor spliced
' in, in that order. The class loads its resource and the dependency on its .aspx path into shared
' fields once, in the constructor. On each request FrameworkInitialize binds the resource and
' builds the control tree, which sets the culture and replaces normal child rendering with
' __Render__control1. It then registers the dependency and enables input validation.
Namespace ASP
Public Partial Class webcomponent_graph_despesa_graficobarrasporalunoeporescola_aspx
    Inherits PessoalDashboard.GraficoBarrasPorAlunoEPorEscola
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoBarrasPorAlunoEPorEscola.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoBarrasPorAlunoEPorEscola.aspx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficobarrasporalunoeporescola_aspx)
        Me.InitializeCulture()
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Three slices, 1015, 283 and 989 long, start at 11431, 12446 and 12729; each start is the
        ' previous start plus its length.
        Me.WriteUTF8ResourceString(__w, 11431, 1015, True)
        __w.Write(TheData)
        Me.WriteUTF8ResourceString(__w, 12446, 283, True)
        __w.Write(Titutlo)
        __w.Write("'," & vbCrLf & "                ")
        ' Cor is written raw, without surrounding quotes, directly before the final slice.
        __w.Write(Cor)
        Me.WriteUTF8ResourceString(__w, 12729, 989, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Fixed value, the same in the four bar-chart page classes here.
        Return 369184611
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
        MyBase.ProcessRequest(requestContext)
    End Sub

End Class
End Namespace

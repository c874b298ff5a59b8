' Outputs a bar-chart page as one stream of text: resource slices interleaved with TheData,
' Titutlo and Cor from the base page. Shared fields hold the resource and the dependency on the
' page's own virtual path, filled by the first constructor call in this class. FrameworkInitialize
' sets the resource pointer before the control tree is built, because the render delegate
' installed there reads slices from it. It then adds the dependency and enables request
' validation.
Namespace ASP
Partial Public Class webcomponent_graph_despesa_graficobarrasanalogoporgrupopessoalnaodocente_aspx
    Inherits PessoalDashboard.GraficoBarrasAnalogoPorGrupoPessoalNaoDocente
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoBarrasAnalogoPorGrupoPessoalNaoDocente.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoBarrasAnalogoPorGrupoPessoalNaoDocente.aspx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False means handlers such as Page_Load are not bound by name
            ' automatically.
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficobarrasanalogoporgrupopessoalnaodocente_aspx)
        Me.InitializeCulture()
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Offsets chain: 2287 + 1015 = 3302, and 3302 + 283 = 3585.
        Me.WriteUTF8ResourceString(__w, 2287, 1015, True)
        __w.Write(TheData)
        Me.WriteUTF8ResourceString(__w, 3302, 283, True)
        __w.Write(Titutlo)
        ' This literal starts with a quote and a comma, so Titutlo is written inside a
        ' single-quoted script value.
        __w.Write("'," & vbCrLf & "                ")
        __w.Write(Cor)
        Me.WriteUTF8ResourceString(__w, 3585, 989, True)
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
        Return 369184611
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
        MyBase.ProcessRequest(requestContext)
    End Sub

End Class
End Namespace

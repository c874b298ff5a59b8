' Emits a bar-chart page: three slices of a string resource with TheData, Titutlo and Cor between
' them. The resource and the file dependency on this page's path sit in shared fields that the
' constructor fills only while __initialized is False. FrameworkInitialize must set the resource
' pointer before __BuildControlTree, since the render delegate it installs reads the resource by
' offset. It then adds the dependency and calls Request.ValidateInput.
Namespace ASP
Public Partial Class webcomponent_graph_despesa_graficobarrasporgrupo_aspx
    Inherits PessoalDashboard.GraficoBarrasPorGrupo
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoBarrasPorGrupo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoBarrasPorGrupo.aspx"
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
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficobarrasporgrupo_aspx)
        Me.InitializeCulture()
        ' From here the page renders through __Render__control1 instead of through child controls.
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Offsets start at 0 here: 0 + 1015 = 1015 and 1015 + 283 = 1298, so the slices are
        ' contiguous.
        Me.WriteUTF8ResourceString(__w, 0, 1015, True)
        __w.Write(TheData)
        Me.WriteUTF8ResourceString(__w, 1015, 283, True)
        __w.Write(Titutlo)
        __w.Write("'," & vbCrLf & "                ")
        __w.Write(Cor)
        Me.WriteUTF8ResourceString(__w, 1298, 989, True)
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
        ' Only forwards to the base page, which runs the page life cycle.
        MyBase.ProcessRequest(requestContext)
    End Sub

End Class
End Namespace

' Renders a chart page by writing fixed markup slices from a string resource around three
' base-page values, TheData, Titutlo and Cor. The constructor loads that resource and a file
' dependency on the page path into shared fields once per class. FrameworkInitialize then points
' the page at the resource, installs __Render__control1 as its render delegate and registers the
' dependency, so it relies on the constructor having run. Request.ValidateInput turns on request
' validation, and IRequiresSessionState gives the page session access.
Namespace ASP
Partial Public Class webcomponent_graph_despesa_graficobarrasanalogoescolasecundaria_aspx
    Inherits PessoalDashboard.GraficoBarrasAnalogoEscolaSecundaria
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoBarrasAnalogoEscolaSecundaria.aspx"
        ' The shared fields serve every instance, so only the first construction reads the
        ' resource; later ones reuse it.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoBarrasAnalogoEscolaSecundaria.aspx"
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
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficobarrasanalogoescolasecundaria_aspx)
        Me.InitializeCulture()
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Slices run back to back: 6859 + 1015 = 7874 opens the next one, and 7874 + 283 = 8157
        ' the last.
        Me.WriteUTF8ResourceString(__w, 6859, 1015, True)
        __w.Write(TheData)
        Me.WriteUTF8ResourceString(__w, 7874, 283, True)
        __w.Write(Titutlo)
        __w.Write("'," & vbCrLf & "                ")
        __w.Write(Cor)
        Me.WriteUTF8ResourceString(__w, 8157, 989, True)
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

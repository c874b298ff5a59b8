' Writes a pie-chart page as script: resource text opens it, Column1 and Column2 become
' data.addColumn arguments, TheData feeds data.addRows, and an options object sets label slice
' text, a transparent background, the title from Titutlo and Cor. Only the constructor's first run
' in this class reads the resource and wraps the dependency on the page's path, keeping them in
' shared fields. FrameworkInitialize then binds the resource, builds the tree that installs
' __Render__control1, adds the dependency and enables request validation.
Namespace ASP
Public Partial Class webcomponent_graph_despesa_graficocircularporgrupo_aspx
    Inherits PessoalDashboard.GraficoCircularPorGrupo
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoCircularPorGrupo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoCircularPorGrupo.aspx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' False stops the page from binding handlers such as Page_Load by name.
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficocircularporgrupo_aspx)
        Me.InitializeCulture()
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' The opening slice is 1546 long, so the closing one begins at 9146 + 1546 = 10692.
        Me.WriteUTF8ResourceString(__w, 9146, 1546, True)
        __w.Write(Column1)
        __w.Write(");" & vbCrLf & "            data.addColumn(")
        __w.Write(Column2)
        __w.Write(");" & vbCrLf & "            data.addRows(")
        ' TheData is written raw as the addRows argument, with no quoting or encoding here.
        __w.Write(TheData)
        __w.Write(");" & vbCrLf & vbCrLf & "            var options = {" & vbCrLf & "                pieSliceText: 'label'," & vbCrLf & "                backgroundColor: { fill: 'transparent' }," & vbCrLf & "                'title': '")
        __w.Write(Titutlo)
        __w.Write("'," & vbCrLf & "                ")
        __w.Write(Cor)
        Me.WriteUTF8ResourceString(__w, 10692, 739, True)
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
        ' Same fixed value as the other pie-chart page class.
        Return -957128423
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
        MyBase.ProcessRequest(requestContext)
    End Sub

End Class
End Namespace

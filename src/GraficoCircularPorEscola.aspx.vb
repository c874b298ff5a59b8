' Renders a pie-chart page that builds a script data table: Column1 and Column2 go into
' data.addColumn calls, TheData into data.addRows, then an options object with label slice text, a
' transparent background, Titutlo as the title and Cor. Fixed text comes from a resource slice at
' the start and end, with short literals between. The constructor fills the shared resource and
' path dependency once per class. FrameworkInitialize binds the resource before installing the
' render delegate that reads it.
Namespace ASP
Public Partial Class webcomponent_graph_despesa_graficocircularporescola_aspx
    Inherits PessoalDashboard.GraficoCircularPorEscola
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/WebComponent/Graph/Despesa/GraficoCircularPorEscola.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/WebComponent/Graph/Despesa/GraficoCircularPorEscola.aspx"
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
    Private Sub __BuildControlTree(ByVal __ctrl As webcomponent_graph_despesa_graficocircularporescola_aspx)
        Me.InitializeCulture()
        __ctrl.SetRenderMethodDelegate(AddressOf Me.__Render__control1)
    End Sub

    Private Sub __Render__control1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 4574, 1546, True)
        ' Column1, Column2 and TheData are written as-is into the call arguments, so each is
        ' inserted as ready-made script text.
        __w.Write(Column1)
        __w.Write(");" & vbCrLf & "            data.addColumn(")
        __w.Write(Column2)
        __w.Write(");" & vbCrLf & "            data.addRows(")
        __w.Write(TheData)
        ' Titutlo lands between the quote this literal ends with and the quote that opens the next
        ' literal.
        __w.Write(");" & vbCrLf & vbCrLf & "            var options = {" & vbCrLf & "                pieSliceText: 'label'," & vbCrLf & "                backgroundColor: { fill: 'transparent' }," & vbCrLf & "                'title': '")
        __w.Write(Titutlo)
        __w.Write("'," & vbCrLf & "                ")
        __w.Write(Cor)
        ' The closing slice starts at 6120 = 4574 + 1546, right after the opening one.
        Me.WriteUTF8ResourceString(__w, 6120, 739, True)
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
        Return -957128423
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
        MyBase.ProcessRequest(requestContext)
    End Sub

End Class
End Namespace

Imports System.Collections.Generic
Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Windows.Forms

' Mono has no engine behind WebBrowser: its null browser drops every address it is sent, so the control
' neither raises Navigating nor keeps a Url. The tests put this recorder in the engine's place (Mono's
' WebBrowserBase.webHost) and read back the addresses the control was told to go to.
Friend Class BrowserEngine
    Inherits RealProxy

    Private ReadOnly addresses As List(Of String)

    Private Sub New(contract As Type, addresses As List(Of String))
        MyBase.New(contract)
        Me.addresses = addresses
    End Sub

    Public Shared Function Attach(browser As WebBrowser) As List(Of String)
        Dim host As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim addresses As New List(Of String)
        host.SetValue(browser, New BrowserEngine(host.FieldType, addresses).GetTransparentProxy())
        Return addresses
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        Dim c As IMethodCallMessage = CType(msg, IMethodCallMessage)
        Dim returns As Type = CType(c.MethodBase, MethodInfo).ReturnType
        Dim result As Object = Nothing
        If c.MethodName = "get_Navigation" Then
            result = New BrowserEngine(returns, addresses).GetTransparentProxy()
        ElseIf c.MethodName = "Go" Then
            addresses.Add(CStr(c.GetArg(0)))
        ElseIf returns.IsValueType AndAlso returns IsNot GetType(Void) Then
            result = Activator.CreateInstance(returns)
        End If
        Return New ReturnMessage(result, Nothing, 0, c.LogicalCallContext, c)
    End Function
End Class

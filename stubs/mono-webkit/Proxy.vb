' Stand-in for the page engine (see Engine.vb). Visual Basic cannot declare the event
' CreateNewWindow of IWebBrowser, whose handler returns a value, so no Visual Basic class can
' implement IWebBrowser. The class that Mono creates is therefore handed out behind a proxy that
' passes each IWebBrowser call to the Engine member of the same name and parameters; a member that
' the Engine lacks returns the default value of its type.
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Runtime.Remoting.Services

''' <summary>
''' The class Mono's WebBrowser control creates: an Engine behind a proxy.
''' </summary>
<EngineProxy>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Friend Class EngineProxyAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return New EngineProxy().GetTransparentProxy()
    End Function
End Class

Friend Class EngineProxy
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly engine As New Engine()

    Public Sub New()
        MyBase.New(GetType(WebBrowser))
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return fromType Is GetType(IWebBrowser)
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
        End If
        Dim called As IMethodCallMessage = msg
        Dim member As MethodInfo = GetType(Engine).GetMethod(called.MethodName, called.MethodSignature)
        Dim returned As Type = CType(called.MethodBase, MethodInfo).ReturnType
        Dim result As Object = Nothing
        If member IsNot Nothing Then
            result = member.Invoke(engine, called.Args)
        ElseIf returned.IsValueType AndAlso returned IsNot GetType(Void) Then
            result = Activator.CreateInstance(returned)
        End If
        Return New ReturnMessage(result, Nothing, 0, called.LogicalCallContext, called)
    End Function
End Class

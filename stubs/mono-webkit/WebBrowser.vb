' Stand-in for Mono's WebKit browser engine, which this machine lacks. With MONO_BROWSER_ENGINE=webkit,
' System.Windows.Forms.WebBrowser takes its engine from the assembly "mono-webkit", type
' Mono.WebKit.WebBrowser. This engine keeps the page it is given (DocumentText, Document.Write),
' offers a document whose body is as large as the control, raises LoadFinished when a page is set or
' reloaded so that WebBrowser.Document becomes available, and draws nothing: images of a page come
' out blank at that size.
' Visual Basic can't declare IWebBrowser's CreateNewWindow event, whose delegate returns a value, so
' the engine is a transparent proxy: one proxy answers as the engine, its document and its elements.
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Activation
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports Mono.WebBrowser

Namespace Mono.WebKit

    <Engine()> Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)> Public Class EngineAttribute
        Inherits ProxyAttribute
        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Return New Engine().GetTransparentProxy()
        End Function
    End Class

    Public Class Engine
        Inherits RealProxy
        Implements IRemotingTypeInfo, IConstructionReturnMessage

        Private Page As String = ""
        Private Width, Height As Integer
        Private LoadFinished As LoadFinishedEventHandler

        Public Sub New()
            MyBase.New(GetType(IWebBrowser))
        End Sub

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            ' Creating Mono.WebKit.WebBrowser sends its constructor here; this message answers it.
            If TypeOf msg Is IConstructionCallMessage Then Return Me
            Dim CallMsg As IMethodCallMessage = msg
            ' Everything not named below does nothing and answers its type's default.
            Dim Result As Object = Nothing
            Dim ReturnType As Type = CType(CallMsg.MethodBase, MethodInfo).ReturnType
            If ReturnType.IsValueType AndAlso ReturnType IsNot GetType(Void) Then Result = Activator.CreateInstance(ReturnType)
            Select Case CallMsg.MethodName
                Case "Load", "Resize"
                    Width = CallMsg.Args(CallMsg.ArgCount - 2)
                    Height = CallMsg.Args(CallMsg.ArgCount - 1)
                    If CallMsg.MethodName = "Load" Then Result = True
                Case "get_Document", "get_DocumentElement", "get_Body", "get_Navigation", "get_Window"
                    Result = GetTransparentProxy()
                Case "get_OuterHTML", "get_InnerHTML"
                    Result = Page
                Case "set_OuterHTML", "set_InnerHTML", "Write", "Render", "Reload"
                    ' A page set or reloaded (WebBrowser.Refresh) has finished loading at once.
                    If CallMsg.MethodName <> "Reload" Then Page = CallMsg.Args(0)
                    If LoadFinished IsNot Nothing Then LoadFinished(GetTransparentProxy(), New LoadFinishedEventArgs("about:blank"))
                Case "get_ScrollWidth", "get_ClientWidth", "get_OffsetWidth"
                    Result = Width
                Case "get_ScrollHeight", "get_ClientHeight", "get_OffsetHeight"
                    Result = Height
                Case "add_LoadFinished"
                    LoadFinished = [Delegate].Combine(LoadFinished, CallMsg.Args(0))
                Case "get_Initialized"
                    Result = True
            End Select
            Return New ReturnMessage(Result, Nothing, 0, CallMsg.LogicalCallContext, CallMsg)
        End Function

        ' The proxy answers as the engine, its document and its elements.
        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsInterface AndAlso fromType.Namespace.StartsWith("Mono.WebBrowser")
        End Function
        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName, IMethodMessage.TypeName

#Region "The constructor's reply: nothing to return"
        Public ReadOnly Property Exception As System.Exception Implements IMethodReturnMessage.Exception
        Public ReadOnly Property OutArgCount As Integer Implements IMethodReturnMessage.OutArgCount
        Public ReadOnly Property OutArgs As Object() = {} Implements IMethodReturnMessage.OutArgs
        Public ReadOnly Property ReturnValue As Object Implements IMethodReturnMessage.ReturnValue
        Public ReadOnly Property ArgCount As Integer Implements IMethodMessage.ArgCount
        Public ReadOnly Property Args As Object() = {} Implements IMethodMessage.Args
        Public ReadOnly Property HasVarArgs As Boolean Implements IMethodMessage.HasVarArgs
        Public ReadOnly Property LogicalCallContext As LogicalCallContext Implements IMethodMessage.LogicalCallContext
        Public ReadOnly Property MethodBase As MethodBase Implements IMethodMessage.MethodBase
        Public ReadOnly Property MethodName As String Implements IMethodMessage.MethodName
        Public ReadOnly Property MethodSignature As Object Implements IMethodMessage.MethodSignature
        Public ReadOnly Property Uri As String Implements IMethodMessage.Uri
        Public ReadOnly Property Properties As IDictionary Implements IMessage.Properties
        Public Function GetOutArg(ByVal argNum As Integer) As Object Implements IMethodReturnMessage.GetOutArg
            Return Nothing
        End Function
        Public Function GetOutArgName(ByVal index As Integer) As String Implements IMethodReturnMessage.GetOutArgName
            Return Nothing
        End Function
        Public Function GetArg(ByVal argNum As Integer) As Object Implements IMethodMessage.GetArg
            Return Nothing
        End Function
        Public Function GetArgName(ByVal index As Integer) As String Implements IMethodMessage.GetArgName
            Return Nothing
        End Function
#End Region
    End Class
End Namespace

' Stand-in for the web engine that Mono's WebBrowser control loads with MONO_BROWSER_ENGINE=webkit
' (assembly mono-webkit, class Mono.WebKit.WebBrowser). It draws and fetches nothing: it keeps the
' history and raises the load events that a real engine raises for each visit.
' Visual Basic cannot implement IWebBrowser (its CreateNewWindow delegate returns a value), so the
' class is a ContextBoundObject whose proxy answers the calls of IWebBrowser, INavigation and IDocument.
<Engine>
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

<AttributeUsage(AttributeTargets.Class)>
Public Class EngineAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(serverType As Type) As MarshalByRefObject
        Return New Engine(serverType).GetTransparentProxy()
    End Function
End Class

Public Class Engine
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly Served As Type() = {GetType(IWebBrowser), GetType(INavigation), GetType(IDocument)}
    Private ReadOnly Handlers As New Dictionary(Of String, [Delegate])
    Private ReadOnly History As New List(Of String)
    Private Current As Integer = -1

    Public Sub New(serverType As Type)
        MyBase.New(serverType)
    End Sub

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(fromType As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return Array.IndexOf(Served, fromType) >= 0
    End Function

    Public Overrides Function Invoke(msg As IMessage) As IMessage
        If TypeOf msg Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(msg, GetTransparentProxy())
        End If
        Dim methodCall As IMethodCallMessage = msg
        Dim args = methodCall.Args
        Dim result As Object = Nothing
        Select Case methodCall.MethodName
            Case "Load"
                result = True
            Case "get_Navigation", "get_Document"
                result = GetTransparentProxy()
            Case "get_Url"
                If Current >= 0 Then result = History(Current)
            Case "Go"
                Go(args(0))
            Case "Back"
                result = Move(-1)
            Case "Forward"
                result = Move(1)
            Case "Home"
                Go(If(Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main", "Start Page", Nothing), "about:blank"))
            Case "Reload"
                Visit()
            Case Else
                Dim name = methodCall.MethodName
                If name.StartsWith("add_") Then Handlers(name.Substring(4)) = [Delegate].Combine(Handler(name.Substring(4)), args(0))
                If name.StartsWith("remove_") Then Handlers(name.Substring(7)) = [Delegate].Remove(Handler(name.Substring(7)), args(0))
        End Select
        Dim returnType = DirectCast(methodCall.MethodBase, MethodInfo).ReturnType
        If result Is Nothing AndAlso returnType.IsValueType AndAlso returnType IsNot GetType(Void) Then result = Activator.CreateInstance(returnType)
        Return New ReturnMessage(result, Nothing, 0, methodCall.LogicalCallContext, methodCall)
    End Function

    Private Function Handler(name As String) As [Delegate]
        Handler = Nothing
        Handlers.TryGetValue(name, Handler)
    End Function

    Private Sub Raise(name As String, e As EventArgs)
        Handler(name)?.DynamicInvoke(GetTransparentProxy(), e)
    End Sub

    ' A page's script that opens a window asks the host for one. The host answers whether it cancelled;
    ' this engine has no window of its own to open either way.
    Private Sub Go(address As String)
        If address.StartsWith("javascript:window.open") Then
            Raise("CreateNewWindow", New CreateNewWindowEventArgs(False))
            Return
        End If
        If Not Uri.TryCreate(address, UriKind.Absolute, Nothing) Then address = "http://" & address
        If Not Uri.TryCreate(address, UriKind.Absolute, Nothing) Then Return
        History.RemoveRange(Current + 1, History.Count - Current - 1)
        History.Add(address)
        Current = History.Count - 1
        Visit()
    End Sub

    Private Function Move(steps As Integer) As Boolean
        If Current + steps < 0 OrElse Current + steps >= History.Count Then Return False
        Current += steps
        Visit()
        Return True
    End Function

    Private Sub Visit()
        Dim address = History(Current)
        Raise("LoadStarted", New LoadStartedEventArgs(address, Nothing))
        Raise("LoadCommited", New LoadCommitedEventArgs(address))
        Raise("LoadFinished", New LoadFinishedEventArgs(address))
    End Sub
End Class

' A stand-in for a browser engine, not a browser. Mono's WebBrowser control loads this assembly
' (mono-webkit) when MONO_BROWSER_ENGINE=webkit. It fetches the page with the framework's WebClient,
' lays its text out as plain lines (tags dropped, entities decoded) and paints them on the control's
' Paint event. A page that cannot be fetched is laid out as its error message. The body is as wide as
' the control or its widest line, and as high as its lines: an empty page has an empty body.

''' <summary>
''' The engine the control creates. Visual Basic cannot implement IWebBrowser, so the class is
''' handed out as a proxy that answers the interface's calls by name.
''' </summary>
<Engine()> _
Public Class WebBrowser
    Inherits ContextBoundObject
End Class

Public Class EngineAttribute
    Inherits ProxyAttribute

    Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
        Return New Engine().Browser : End Function

End Class

''' <summary>
''' One page at a time: fetch, layout and painting.
''' </summary>
Friend Class Engine

    Public ReadOnly Browser As MarshalByRefObject
    Private ReadOnly Navigation, Document, Body As Object
    Private ReadOnly Handlers As New Dictionary(Of String, [Delegate])
    Private Control As Control, Address As String = "about:blank", Lines As String() = {}

    Public Sub New()
        Browser = New Part(GetType(WebBrowser), AddressOf Answer).GetTransparentProxy
        Navigation = New Part(GetType(DOM.INavigation), AddressOf Answer).GetTransparentProxy
        Document = New Part(GetType(DOM.IDocument), AddressOf Answer).GetTransparentProxy
        Body = New Part(GetType(DOM.IElement), AddressOf Answer).GetTransparentProxy : End Sub

    Private Function Answer(ByVal Name As String, ByVal Args As Object()) As Object
        If Name.StartsWith("add_") Then
            Handlers(Name.Substring(4)) = [Delegate].Combine(If(Handlers.ContainsKey(Name.Substring(4)), Handlers(Name.Substring(4)), Nothing), Args(0))
        ElseIf Name = "Load" Then
            Control = Windows.Forms.Control.FromHandle(Args(0)) : AddHandler Control.Paint, AddressOf Paint : Return True
        ElseIf Name = "Go" AndAlso TypeOf Args(0) Is String Then
            Address = Args(0) : Threading.ThreadPool.QueueUserWorkItem(AddressOf Fetch, Address)
        End If
        Select Case Name
            Case "get_Navigation" : Return Navigation
            Case "get_Document" : Return Document
            Case "get_Body" : Return Body
            Case "get_Url" : Return Address
            Case "get_ScrollWidth" : Return Math.Max(Control.Width, Lines.Select(Function(Line) TextRenderer.MeasureText(Line, Control.Font).Width + 16).DefaultIfEmpty.Max)
            Case "get_ScrollHeight" : Return If(Lines.Length = 0, 0, Lines.Length * Control.Font.Height + 16)
        End Select
        Return Nothing : End Function

    '// Fetch on a worker thread; every event is raised on the control's thread after Go returned
    Private Sub Fetch(ByVal Url As Object)
        Dim Content As String
        Raise("LoadStarted", New LoadStartedEventArgs(Url, String.Empty))
        Raise("LoadCommited", New LoadCommitedEventArgs(Url))
        Try
            Using Client As New Net.WebClient, Stream = Client.OpenRead(Url), Page As New IO.MemoryStream
                Dim Total = CInt(Val(Client.ResponseHeaders("Content-Length"))), Chunk(4095) As Byte, Count As Integer
                Do : Count = Stream.Read(Chunk, 0, Chunk.Length) : Page.Write(Chunk, 0, Count)
                    Raise("ProgressChanged", New ProgressChangedEventArgs(Page.Length, Math.Max(Total, Page.Length)))
                Loop While Count > 0
                Content = Text.RegularExpressions.Regex.Replace(Client.Encoding.GetString(Page.ToArray), "<[^>]*>", String.Empty)
            End Using
        Catch ex As System.Exception
            Content = ex.Message
        End Try
        Dim Laid = (From Line In Net.WebUtility.HtmlDecode(Content).Split(ChrW(10)) Where Line.Trim <> String.Empty Select Line.Trim).ToArray
        Control.BeginInvoke(Sub() Lines = Laid)
        Raise("LoadFinished", New LoadFinishedEventArgs(Url)) : End Sub

    Private Sub Raise(ByVal Name As String, ByVal e As EventArgs)
        Control.BeginInvoke(Sub() If Handlers.ContainsKey(Name) Then Handlers(Name).DynamicInvoke(Browser, e)) : End Sub

    Private Sub Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        e.Graphics.Clear(Color.White)
        For i = 0 To Lines.Length - 1
            e.Graphics.DrawString(Lines(i), Control.Font, Brushes.Black, 8, 8 + i * Control.Font.Height)
        Next : End Sub

End Class

''' <summary>
''' Answers each call to one of the interfaces by the member's name; a value-type result is
''' never left Nothing.
''' </summary>
Friend Class Part
    Inherits RealProxy
    Implements IRemotingTypeInfo

    Private ReadOnly Answer As Func(Of String, Object(), Object)

    Public Sub New(ByVal Kind As Type, ByVal Answer As Func(Of String, Object(), Object))
        MyBase.New(Kind) : Me.Answer = Answer : End Sub

    Public Overrides Function Invoke(ByVal Message As IMessage) As IMessage
        If TypeOf Message Is IConstructionCallMessage Then
            Return EnterpriseServicesHelper.CreateConstructionReturnMessage(Message, GetTransparentProxy)
        End If
        Dim [Call] As IMethodCallMessage = Message, Result = Answer([Call].MethodName, [Call].InArgs)
        Dim Type = CType([Call].MethodBase, Reflection.MethodInfo).ReturnType
        If Result Is Nothing AndAlso Type.IsValueType AndAlso Type IsNot GetType(Void) Then Result = Activator.CreateInstance(Type)
        Return New ReturnMessage(Result, Nothing, 0, [Call].LogicalCallContext, [Call]) : End Function

    Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

    Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
        Return True : End Function

End Class

Imports System.Reflection
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Windows.Forms

' Drives part 001's windows from a test: its default instances, clicks, message boxes and pages.
Friend Module Ui
    Public Function Forms() As WindowsApplication1.My.MyProject.MyForms
        Return WindowsApplication1.My.MyProject.Forms
    End Function

    ' A new desktop Form1 whose Web1 keeps the pages it is given.
    Public Function NewDesk() As WindowsApplication1.Form1
        Forms().Form1 = Nothing
        Page.Attach(Forms().Form1.Web1)
        Return Forms().Form1
    End Function

    ' Raises Click as a user's click does, even on a control of a window not shown.
    Public Sub Click(ByVal c As Object)
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Runs act, answering every message box it opens with the given button.
    Public Sub Answer(ByVal result As DialogResult, ByVal act As Action)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = result)
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

    ' Runs the message loop until done() holds, at most s seconds.
    Public Function Until(ByVal done As Func(Of Boolean), Optional ByVal s As Integer = 10) As Boolean
        Dim t As Date = Now.AddSeconds(s)
        Do Until done() Or Now > t
            Application.DoEvents() : Threading.Thread.Sleep(10)
        Loop
        Return done()
    End Function
End Module

' Mono's WebBrowser has no engine and forgets DocumentText. This document stands in for one, so
' that a test reads back the page the program showed.
Public Class Page
    Inherits RealProxy
    Private ReadOnly host As Object, root As Page
    Private html As String = ""

    Private Sub New(ByVal t As Type, ByVal host As Object, ByVal root As Page)
        MyBase.New(t)
        Me.host = host : Me.root = If(root, Me)
    End Sub

    Public Shared Sub Attach(ByVal w As WebBrowser)
        Dim f As FieldInfo = GetType(WebBrowserBase).GetField("webHost", BindingFlags.NonPublic Or BindingFlags.Instance)
        f.SetValue(w, New Page(f.FieldType, f.GetValue(w), Nothing).GetTransparentProxy())
    End Sub

    Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
        Dim m As IMethodCallMessage = msg, t As Type = CType(m.MethodBase, MethodInfo).ReturnType, r As Object = Nothing
        If m.MethodName = "get_Document" Or m.MethodName = "get_DocumentElement" Then
            r = New Page(t, Nothing, root).GetTransparentProxy()
        ElseIf m.MethodName = "set_OuterHTML" Then
            root.html = m.Args(0)
        ElseIf m.MethodName = "get_OuterHTML" Then
            r = root.html
        ElseIf host IsNot Nothing Then
            r = m.MethodBase.Invoke(host, m.Args)
        ElseIf t.IsValueType And t IsNot GetType(Void) Then
            r = Activator.CreateInstance(t)
        End If
        Return New ReturnMessage(r, Nothing, 0, m.LogicalCallContext, m)
    End Function
End Class

' Stand-in for a browser engine (Mono loads it as "mono-webkit" when MONO_BROWSER_ENGINE=webkit),
' so that the WinForms WebBrowser control works. It renders nothing and runs no script: Go(url)
' fetches the page over HTTP (http_proxy is honoured), keeps its text as the document's outer
' HTML, and raises the engine events from which the control reports Navigating, Navigated,
' ReadyState = Complete and DocumentCompleted. Members the control does not call do nothing.
' (Visual Basic cannot declare the engine's CreateNewWindow event, whose handler returns a value,
' so the engine answers through a proxy: creating WebBrowser hands back one that routes the
' IWebBrowser and INavigation calls to Motor and keeps the handlers of the engine's events.)
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Threading
Imports System.Windows.Forms
Imports Mono.WebBrowser
Imports Mono.WebBrowser.DOM

Namespace Mono.WebKit

    ''' <summary>The class Mono creates; creating it hands back the engine's proxy.</summary>
    <MotorOlarakYarat>
    Public Class WebBrowser
        Inherits ContextBoundObject
    End Class

    <AttributeUsage(AttributeTargets.Class)>
    Friend Class MotorOlarakYarat
        Inherits ProxyAttribute

        Public Overrides Function CreateInstance(ByVal serverType As Type) As MarshalByRefObject
            Dim Yeni As New Motor
            Yeni.Kendisi = Vekil.Yap(serverType, Yeni)
            Return CType(Yeni.Kendisi, MarshalByRefObject)
        End Function
    End Class

    ''' <summary>The engine: the IWebBrowser and INavigation members it answers, matched by name.</summary>
    Friend Class Motor
        Public Kendisi As Object
        Public ReadOnly Olaylar As New Dictionary(Of String, [Delegate])
        Private Denetim As Control
        Private Adres As String = "about:blank"
        Private Sayfa As String = ""
        Private Nesil As Integer

        Public ReadOnly Property Initialized As Boolean = True
        Public Property Offline As Boolean

        Public Function Load(ByVal handle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean
            Denetim = Control.FromHandle(handle)
            Return True
        End Function

        Public ReadOnly Property Navigation As INavigation
            Get
                Return CType(Kendisi, INavigation)
            End Get
        End Property

        Public ReadOnly Property Document As IDocument
            Get
                Dim Kok As New Oge With {.OuterHTML = Sayfa}
                Return CType(Vekil.Yap(GetType(IDocument), New Belge With {.Url = Adres, .DocumentElement = CType(Vekil.Yap(GetType(IElement), Kok), IElement)}), IDocument)
            End Get
        End Property

        Public Sub Go(ByVal url As String)
            Dim Bu As Integer = Interlocked.Increment(Nesil)
            Yayinla("LoadStarted", New LoadStartedEventArgs(url, ""))
            Dim Getir As New Thread(
                Sub()
                    Dim Metin As String = ""
                    If url <> "about:blank" Then
                        Try
                            Using Istemci As New WebClient With {.Encoding = Text.Encoding.UTF8}
                                Metin = Istemci.DownloadString(url)
                            End Using
                        Catch ex As WebException
                            Metin = ""
                        End Try
                    End If
                    Denetim.BeginInvoke(New MethodInvoker(
                        Sub()
                            If Bu <> Nesil Then Exit Sub
                            Adres = url
                            Sayfa = Metin
                            Yayinla("LoadCommited", New LoadCommitedEventArgs(url))
                            Yayinla("LoadFinished", New LoadFinishedEventArgs(url))
                        End Sub))
                End Sub) With {.IsBackground = True}
            Getir.Start()
        End Sub

        Public Sub Go(ByVal url As String, ByVal flags As LoadFlags)
            Go(url)
        End Sub

        Public Sub Reload()
            Go(Adres)
        End Sub

        Public Sub [Stop]()
            Interlocked.Increment(Nesil)
        End Sub

        Public Sub Shutdown()
            [Stop]()
        End Sub

        Private Sub Yayinla(ByVal Olay As String, ByVal e As EventArgs)
            Dim Isleyici As [Delegate] = Nothing
            If Olaylar.TryGetValue(Olay, Isleyici) AndAlso Isleyici IsNot Nothing Then Isleyici.DynamicInvoke(Kendisi, e)
        End Sub
    End Class

    Friend Class Belge
        Public Property Url As String
        Public Property DocumentElement As IElement
    End Class

    Friend Class Oge
        Public Property OuterHTML As String
    End Class

    ''' <summary>
    ''' Answers a call on any interface with the target's public member of the same name and
    ''' parameters, or with nothing; keeps the handlers added to the engine's events.
    ''' </summary>
    Friend Class Vekil
        Inherits RealProxy
        Implements IRemotingTypeInfo

        Private ReadOnly Hedef As Object

        Private Sub New(ByVal Tur As Type, ByVal Hedef As Object)
            MyBase.New(Tur)
            Me.Hedef = Hedef
        End Sub

        Public Shared Function Yap(ByVal Tur As Type, ByVal Hedef As Object) As Object
            Return New Vekil(Tur, Hedef).GetTransparentProxy()
        End Function

        Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

        Public Function CanCastTo(ByVal fromType As Type, ByVal o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
            Return fromType.IsInterface
        End Function

        Public Overrides Function Invoke(ByVal msg As IMessage) As IMessage
            If TypeOf msg Is Activation.IConstructionCallMessage Then
                Return Services.EnterpriseServicesHelper.CreateConstructionReturnMessage(CType(msg, Activation.IConstructionCallMessage), CType(GetTransparentProxy(), MarshalByRefObject))
            End If
            Dim Cagri As IMethodCallMessage = CType(msg, IMethodCallMessage)
            Dim Yontem As MethodInfo = CType(Cagri.MethodBase, MethodInfo)
            Dim Sonuc As Object = Nothing
            Dim Motor As Motor = TryCast(Hedef, Motor)
            Dim Olay As String = Cagri.MethodName.Substring(Cagri.MethodName.IndexOf("_"c) + 1)
            If Motor IsNot Nothing AndAlso Cagri.MethodName.StartsWith("add_") Then
                Dim Onceki As [Delegate] = Nothing
                Motor.Olaylar.TryGetValue(Olay, Onceki)
                Motor.Olaylar(Olay) = [Delegate].Combine(Onceki, CType(Cagri.Args(0), [Delegate]))
            ElseIf Motor IsNot Nothing AndAlso Cagri.MethodName.StartsWith("remove_") Then
                If Motor.Olaylar.ContainsKey(Olay) Then Motor.Olaylar(Olay) = [Delegate].Remove(Motor.Olaylar(Olay), CType(Cagri.Args(0), [Delegate]))
            Else
                Dim Karsilik As MethodInfo = Hedef.GetType().GetMethod(Cagri.MethodName, Yontem.GetParameters().Select(Function(p) p.ParameterType).ToArray())
                If Karsilik IsNot Nothing Then
                    Sonuc = Karsilik.Invoke(Hedef, Cagri.Args)
                ElseIf Yontem.ReturnType.IsValueType AndAlso Yontem.ReturnType IsNot GetType(Void) Then
                    Sonuc = Activator.CreateInstance(Yontem.ReturnType)
                End If
            End If
            Return New ReturnMessage(Sonuc, Nothing, 0, Cagri.LogicalCallContext, Cagri)
        End Function
    End Class

End Namespace

' Stands in for Internet Explorer's WebBrowser ActiveX control (AxInterop.SHDocVw.dll).
' It shows no page and fetches nothing; it keeps the address history and raises the events.
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public uRL As Object
        Public Sub New(ByVal uRL As Object)
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String
        Public Sub New(ByVal text As String)
            Me.text = text
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
    Public Delegate Sub DWebBrowserEvents2_TitleChangeEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_TitleChangeEvent)

    Public Class AxWebBrowser
        Inherits Control

        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Public Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler

        Private ReadOnly _history As New List(Of String)
        Private _index As Integer = -1

        Public ReadOnly Property LocationURL As String
            Get
                If _index < 0 Then Return ""
                Return _history(_index)
            End Get
        End Property

        Public Sub Navigate(ByVal url As String)
            If url.IndexOf("://") < 0 Then url = "http://" & url
            ' The address already shown is loaded again in its place, keeping the history.
            If url = LocationURL Then Arrived() : Return
            ' A new address drops the forward part of the history.
            _history.RemoveRange(_index + 1, _history.Count - _index - 1)
            _history.Add(url)
            _index = _history.Count - 1
            Arrived()
        End Sub

        Public Sub GoBack()
            If _index > 0 Then _index -= 1 : Arrived()
        End Sub

        Public Sub GoForward()
            If _index < _history.Count - 1 Then _index += 1 : Arrived()
        End Sub

        Public Sub [Stop]()
        End Sub

        ' Raises both events later from the message loop, never from inside the call.
        Private Sub Arrived()
            If Not IsHandleCreated Then Return
            Dim url As String = LocationURL
            BeginInvoke(New MethodInvoker(
                Sub()
                    RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event(url))
                    RaiseEvent TitleChange(Me, New DWebBrowserEvents2_TitleChangeEvent(url))
                End Sub))
        End Sub

    End Class

End Namespace

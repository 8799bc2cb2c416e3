' Stand-in for the Internet Explorer browser control (AxSHDocVw), which is a renderer that
' can't be had here. It renders no page: Navigate shows the address it was sent to, then
' raises NavigateComplete2 as a browser does once the page has loaded.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class AxWebBrowser
    Inherits Label
    Implements ISupportInitialize

    Public Event NavigateComplete2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)

    Public Property OcxState As AxHost.State

    Public Sub New()
        BackColor = System.Drawing.Color.White
    End Sub

    Public Sub Navigate(ByVal url As String)
        Text = url
        RaiseEvent NavigateComplete2(Me, New DWebBrowserEvents2_NavigateComplete2Event())
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class DWebBrowserEvents2_NavigateComplete2Event
    Inherits System.EventArgs
End Class

''' <summary>
''' Shows help pages in a browser control. After each load it points the element with id "main" at
''' the page named by source plus ".html". It does nothing when source is empty, the element is
''' absent, or src already matches.
''' </summary>
Public Class frmHelpViewer
    Public source As String

    Private Sub frmHelpViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Globals.AppIcon IsNot Nothing Then
            Me.Icon = Globals.AppIcon
        End If
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If String.IsNullOrEmpty(source) Then Exit Sub

        Dim htmlElem As HtmlElement = WebBrowser1.Document.GetElementById("main")
        If htmlElem Is Nothing Then Exit Sub

        ' Setting src again when it already matches would reload the frame and raise this event
        ' once more.
        If htmlElem.GetAttribute("src") = source & ".html" Then Exit Sub

        htmlElem.SetAttribute("src", source & ".html")
    End Sub
End Class

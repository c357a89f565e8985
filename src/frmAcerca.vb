' About window whose button closes the form and whose links open a web page or a new mail through
' the system's default handlers.
Option Strict On

Imports System.Diagnostics

Public Class frmAcerca
    Inherits System.Windows.Forms.Form

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.Close()
    End Sub

    Private Sub lnkWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWeb.LinkClicked

        ' Process.Start hands the URL to the shell, which opens it in the default browser.
        Process.Start("http://clan.example/")
        Me.lnkWeb.LinkVisited = True

    End Sub

    Private Sub lnkMadWeb_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMadWeb.LinkClicked

        Process.Start("http://friends.example/")
        Me.lnkMadWeb.LinkVisited = True

    End Sub

    Private Sub lnkCorreo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCorreo.LinkClicked

        ' The mailto link opens the default mail client and, unlike the other links, is not marked
        ' as visited.
        Process.Start("mailto:author@mail.example")

    End Sub

End Class

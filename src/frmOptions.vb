Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' The settings dialog. Its one setting is the first line of cytelor.ini, the page that the
''' saver shows.
''' </summary>
Public Class frmOptions

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'iniの1行目をそのまま表示する
        txtPage.Text = File.ReadLines(g_iniPath, System.Text.Encoding.Default).FirstOrDefault()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'iniの1行目を書き換える 残りの行はそのまま
        Dim lines As String() = File.ReadAllLines(g_iniPath, System.Text.Encoding.Default)
        File.WriteAllLines(g_iniPath, {txtPage.Text}.Concat(lines.Skip(1)), System.Text.Encoding.Default)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class

Option Strict Off
Option Explicit On

''' <summary>
''' SetForm sizes this form and makes it a child of the preview window.
''' </summary>
Public Class frmPreview

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class

' Runs the full-screen saver view. When the form is shown and sDisplay has been set, brower_start
' parks and hides the cursor, loads g_htmlPath into the hidden browser, and lines the four edges
' with 13-pixel black strips. The browser only becomes visible once NavigateComplete2 fires. Any
' key closes the form at once. Mouse moves over the form or the left and top strips, and clicks on
' the right and bottom strips, each raise gTolerance, and check_mouse_move closes the form on the
' sixth such event.
Option Strict Off
Option Explicit On

Public Class frmMain

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public sDisplay() As String 'ディスプレイ

    ''' <summary>
    ''' Counts qualifying mouse events since brower_start reset it to 0, and check_mouse_move
    ''' compares it against 5.
    ''' </summary>
    Private gTolerance As Integer                'マウストレランスカウンタ
    Private gMousePoint As New Point

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'KEY操作
        stop_SC()
    End Sub

    Private Sub frmMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        'マウス操作で終了
        gTolerance = gTolerance + 1
        check_mouse_move()
    End Sub

    Private Sub left_border_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles left_border.MouseMove
        'マウス操作で終了
        gTolerance = gTolerance + 1
        check_mouse_move()
    End Sub

    Private Sub top_border_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles top_border.MouseMove
        'マウス操作で終了
        gTolerance = gTolerance + 1
        check_mouse_move()
    End Sub

    ''' <summary>
    ''' The right and bottom strips count clicks rather than moves, so moving the pointer across
    ''' them adds nothing to the counter.
    ''' </summary>
    Private Sub right_border_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles right_border.Click
        'マウス操作で終了
        gTolerance = gTolerance + 1
        check_mouse_move()
    End Sub

    Private Sub bottom_border_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bottom_border.Click
        'マウス操作で終了
        gTolerance = gTolerance + 1
        check_mouse_move()
    End Sub

    ''' <summary>
    ''' Shown runs once, so brower_start moves the cursor, resets the counter and navigates once.
    ''' Nothing starts while sDisplay is Nothing, which happens unless Main set it.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'Shownインベント
        If sDisplay Is Nothing Then
            Return
        End If

        'ブラウザスタート
        brower_start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Timerインベント
    End Sub

    Public Sub brower_start()
        'ブラウザスタート

        'マウスポインタを左上に移動する
        Cursor.Position = New Point(6, 6)
        'マウスポインタの位置を取得する
        gMousePoint = Cursor.Position
        'マウストレランスカウンタ初期化
        gTolerance = 0

        'マウスポインタを消す
        Cursor.Hide()

        'ホームページを表示する
        With AxWebBrowser1
            ' The browser stays hidden until NavigateComplete2 shows it, so only the form is
            ' visible while the page loads.
            .Visible = False
            ' Makes the browser 10 pixels smaller than the form each way; a 1024x768 form gives
            ' 1014x758.
            .Size = New Size(Me.Size.Width - 10, Me.Size.Height - 10)
            .Navigate(g_htmlPath)
        End With

        'コントロールのサイズを設定する
        With left_border
            .Size = New System.Drawing.Size(13, Me.Height)
            .Location = New System.Drawing.Point(0, 0)
            .BackColor = System.Drawing.Color.Black
            .Visible = True
        End With

        With top_border
            .Size = New System.Drawing.Size(Me.Width, 13)
            .Location = New System.Drawing.Point(0, 0)
            .BackColor = System.Drawing.Color.Black
            .Visible = True
        End With

        With right_border
            .Size = New System.Drawing.Size(13, Me.Height)
            ' Placing it at Width - 13 covers the last 13 columns; with a width of 1024, x is
            ' 1011. The bottom strip uses Height - 13 in the same way.
            .Location = New System.Drawing.Point(Me.Width - 13, 0)
            .BackColor = System.Drawing.Color.Black
            .Visible = True
        End With

        With bottom_border
            .Size = New System.Drawing.Size(Me.Width, 13)
            .Location = New System.Drawing.Point(0, Me.Height - 13)
            .BackColor = System.Drawing.Color.Black
            .Visible = True
        End With

    End Sub

    Private Sub AxWebBrowser1_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles AxWebBrowser1.NavigateComplete2
        'スクリーンセーバーを表示するためのInterrop
        AxWebBrowser1.Visible = True
    End Sub

    Private Sub check_mouse_move()
        ' マウスポインタ トレラント値を超えている
        If gTolerance > 5 Then
            stop_SC()
        End If
    End Sub

    Private Sub stop_SC()
        ' マウスポインタを表示する
        Cursor.Show()
        Me.Close()
    End Sub
End Class

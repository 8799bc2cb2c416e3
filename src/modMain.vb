Option Strict Off
Option Explicit On
Imports System.IO

Module modMain 'モジュール

    Public g_iniPath As String
    Public g_htmlPath As String
    '画面保護 起動処理
    Public Sub Main(ByVal args() As String)

        Dim frmMain As frmMain = New Cytelor.frmMain
        Dim frmOption As frmOptions = New Cytelor.frmOptions
        Dim frmPreview As frmPreview = New Cytelor.frmPreview
        Try
            '2重起動を防ぐ
            If Process.GetProcessesByName( _
                Process.GetCurrentProcess.ProcessName).Length > 1 Then
                Application.Exit()
            End If

            'コマンドライン引数を取得する
            Dim args1() As String
            ' Element 0 is the program path, so a length of 1 means no arguments and runs the full
            ' saver.
            args1 = System.Environment.GetCommandLineArgs()

            Dim stCmd As String

            'iniファイルの存在チェック
            Call Check_ini_file()

            Select Case args1.Length
                Case 0, 1
                    frmMain.sDisplay = args1
                    Application.Run(frmMain)

                Case Else
                    ' The switch is lowercased before only its first two characters are compared,
                    ' so "/S" and "/s" select the same branch.
                    stCmd = Mid(args1(1).ToLower, 1, 2)

                    Select Case stCmd
                        Case "/p"
                            'プレビュー
                            If args1.Length > 2 Then
                                ' args1(2) must be the preview window handle as decimal text. A
                                ' non-numeric handle throws and is shown by the Catch below.
                                ' Without a handle, the Else runs the saver.
                                SetForm(frmPreview, args1(2))

                                Application.Run(frmPreview)
                            Else
                                frmMain.sDisplay = args1
                                Application.Run(frmMain)
                            End If
                        Case "/c"
                            'オプションをクリック(設定ダイアログを開く）
                            Application.Run(frmOption)
                        Case "/s"
                            'スクリーンセーバー実行
                            frmMain.sDisplay = args1
                            Application.Run(frmMain)
                        ' Any other switch runs the full saver, the same as "/s".
                        Case Else
                            'スクリーンセーバー実行 デフォルト dosプロンプトでの実行
                            frmMain.sDisplay = args1
                            Application.Run(frmMain)
                    End Select
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.ToString(), _
                "Error Loading Screen Saver", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The WS_CHILD style is added before SetParent so the form becomes a real child of the preview
    ''' window and is clipped to it.
    ''' </summary>
    Private Sub SetForm(ByRef frm As Form, ByRef arg As String)
        'WindowsAPIを使用して、フォームをプレビューの子にする
        Dim lnghWnd As Integer
        Dim lngStyle As Integer
        Dim lngResult As Integer
        Dim r As clsWinAPI.RECT

        '文字列のポインタを長整数に変換
        lnghWnd = Integer.Parse(arg)
        r = New clsWinAPI.RECT()

        'プレビュー領域と同じサイズに設定
        'プレビューウィンドウの情報を返す
        lngResult = clsWinAPI.GetClientRect(lnghWnd, r)
        ' Client rectangle left and top are 0, so right and bottom are the width and height. For
        ' example, a 152x112 preview area gives a 152x112 form.
        With frm
            .WindowState = FormWindowState.Normal
            .FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            .Width = r.right
            .Height = r.bottom
        End With

        'フォームが子どうか判別する windowsスタイルのチェック
        lngStyle = clsWinAPI.GetWindowLong(frm.Handle.ToInt32, clsWinAPI.GWL_STYLE)
        'windowスタイル設定 フォーム部品
        '子に設定
        lngStyle = lngStyle Or clsWinAPI.WS_CHILD
        ' Reading frm.Handle creates the window if it does not exist yet. The existing style is
        ' kept and WS_CHILD is added with Or.
        lngResult = clsWinAPI.SetWindowLong(frm.Handle.ToInt32, clsWinAPI.GWL_STYLE, lngStyle)

        'windowを子に設定
        lngResult = clsWinAPI.SetParent(frm.Handle.ToInt32, lnghWnd)

        'windowを子に設定
        lngResult = clsWinAPI.SetWindowLong(frm.Handle.ToInt32, clsWinAPI.GWL_HWNDPARENT, lnghWnd)

        'ウィンドウポジション設定
        lngResult = clsWinAPI.SetWindowPos(frm.Handle.ToInt32, _
            clsWinAPI.HWND_TOP, r.left, 0, r.right, r.bottom, _
            clsWinAPI.SWP_NOZORDER Or _
            clsWinAPI.SWP_NOACTIVATE Or _
            clsWinAPI.SWP_SHOWWINDOW)

    End Sub

    'iniファイルの存在チェック
    Public Sub Check_ini_file()
        Dim strAppData As String
        'アプリケーションデータフォルダ(共通)を取得する
        strAppData = System.Environment.GetFolderPath( _
            System.Environment.SpecialFolder.CommonApplicationData)

        'C:\Documents and Settings\All Users\Application Data\

        '変数 g_iniPath C:\Documents and Settings\All Users\Application Data\cytelor\cytelor.ini
        '変数 g_htmlPath C:\Documents and Settings\All Users\Application Data\cytelor\cytelor.html

        g_iniPath = strAppData & "\cytelor\cytelor.ini"

        'iniファイルの存在チェック
        ' If the file is missing, a message box appears and End stops the process at once, before
        ' any form runs.
        If Not File.Exists(g_iniPath) Then
            MsgBox("Error:cytelor.iniが見つかりません")
            End
        End If

        'iniオープン
        Dim objReader As New System.IO.StreamReader(g_iniPath, System.Text.Encoding.Default)

        'Html表示ディレクトリの取得
        g_htmlPath = objReader.ReadLine()

        'iniクローズ
        objReader.Close()

        ' Only the bare name "cytelor.html" is mapped into the data folder. Any other first line,
        ' such as a full address, is navigated as it is.
        If g_htmlPath = "cytelor.html" Then
            g_htmlPath = strAppData & "\cytelor\cytelor.html"
        End If
    End Sub
End Module

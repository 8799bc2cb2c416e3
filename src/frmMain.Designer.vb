Option Strict Off
Option Explicit On

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents left_border As System.Windows.Forms.PictureBox
    Friend WithEvents top_border As System.Windows.Forms.PictureBox
    Friend WithEvents right_border As System.Windows.Forms.PictureBox
    Friend WithEvents bottom_border As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser()
        Me.left_border = New System.Windows.Forms.PictureBox()
        Me.top_border = New System.Windows.Forms.PictureBox()
        Me.right_border = New System.Windows.Forms.PictureBox()
        Me.bottom_border = New System.Windows.Forms.PictureBox()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(8, 8)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(176, 32)
        Me.AxWebBrowser1.TabIndex = 1
        Me.AxWebBrowser1.Visible = False
        '
        'left_border
        '
        Me.left_border.BackColor = System.Drawing.Color.Black
        Me.left_border.Location = New System.Drawing.Point(8, 8)
        Me.left_border.Name = "left_border"
        Me.left_border.Size = New System.Drawing.Size(32, 24)
        Me.left_border.TabIndex = 2
        Me.left_border.TabStop = False
        Me.left_border.Visible = False
        '
        'top_border
        '
        Me.top_border.BackColor = System.Drawing.Color.Black
        Me.top_border.Location = New System.Drawing.Point(48, 8)
        Me.top_border.Name = "top_border"
        Me.top_border.Size = New System.Drawing.Size(32, 24)
        Me.top_border.TabIndex = 3
        Me.top_border.TabStop = False
        Me.top_border.Visible = False
        '
        'right_border
        '
        Me.right_border.Location = New System.Drawing.Point(96, 0)
        Me.right_border.Name = "right_border"
        Me.right_border.Size = New System.Drawing.Size(32, 32)
        Me.right_border.TabIndex = 4
        Me.right_border.TabStop = False
        Me.right_border.Visible = False
        '
        'bottom_border
        '
        Me.bottom_border.Location = New System.Drawing.Point(144, 0)
        Me.bottom_border.Name = "bottom_border"
        Me.bottom_border.Size = New System.Drawing.Size(24, 32)
        Me.bottom_border.TabIndex = 5
        Me.bottom_border.TabStop = False
        Me.bottom_border.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(488, 304)
        Me.Controls.Add(Me.bottom_border)
        Me.Controls.Add(Me.right_border)
        Me.Controls.Add(Me.top_border)
        Me.Controls.Add(Me.left_border)
        Me.Controls.Add(Me.AxWebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

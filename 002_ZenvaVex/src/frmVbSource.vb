Public Class frmVbSource
    Private Const mcst_strProgramName As String = "SQL to VB Source Output"

    Private m_strTitle As String

    '-- フォームロード
    Private Sub frmVbSource_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = mcst_strProgramName
        txtSource.Text = g_strVbSource
        ' Load and every resize share one layout pass.
        msub_setFormInit()
    End Sub

    '-- リサイズイベント
    Private Sub frmVbSource_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        msub_setFormInit()
    End Sub

    '-- フォーム初期化
    Private Sub msub_setFormInit()
        ' Fonts are set first because the stacking below reads the resulting label heights.
        txtSource.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        lblGauge.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        lblFigure.Font = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        lblFigure.Top = 2
        lblGauge.Top = lblFigure.Top + lblFigure.Height
        txtSource.Top = lblGauge.Top + lblGauge.Height
        txtSource.Width = Me.ClientSize.Width
        ' Example: client height 403 with 12-pixel labels gives top 26 and height 377, ending at
        ' the client bottom.
        txtSource.Height = Me.ClientSize.Height - lblFigure.Height - lblGauge.Height - 2
        lblCover.Top = lblFigure.Top
        ' Pinned to the right edge. Added before both labels, so it lies over their right end.
        lblCover.Left = Me.ClientSize.Width - lblCover.Width
    End Sub
End Class

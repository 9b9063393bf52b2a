Public Class frmVbSource
    Private Const mcst_strProgramName As String = "SQL to VB Source Output"

    Private m_strTitle As String
    Private m_objFont As System.Drawing.Font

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
        ' One font serves all three; it is made again only when the size setting has changed.
        If m_objFont Is Nothing OrElse m_objFont.Size <> g_intFontSize Then
            m_objFont = New System.Drawing.Font("ＭＳ ゴシック", g_intFontSize, System.Drawing.FontStyle.Regular)
        End If
        txtSource.Font = m_objFont
        lblGauge.Font = m_objFont
        lblFigure.Font = m_objFont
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

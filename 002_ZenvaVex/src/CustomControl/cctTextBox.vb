Namespace CustomControl
    ''' <summary>
    ''' Text box of the folder screen: while it has the focus its back colour is clrGotFocus, and
    ''' the colour it had comes back when the focus leaves. The other members hold the designer's
    ''' settings; no input is filtered.
    ''' </summary>
    Public Class cctTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum EnumStyleMode
            SYSTEM_NUMERIC_STR
        End Enum

        Private m_clrBack As Color

        Public Property BlackList As String = ""
        Public Property WhiteList As String = ""
        Public Property FormatString As String = ""
        Public Property clrError As Color = Color.Pink
        Public Property clrGotFocus As Color = Color.Yellow
        Public Property MaxFigure As Integer
        Public Property StyleMode As EnumStyleMode

        Public Property Value As String
            Get
                Return Me.Text
            End Get
            Set(ByVal value As String)
                Me.Text = value
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
            m_clrBack = Me.BackColor
            Me.BackColor = clrGotFocus
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
            Me.BackColor = m_clrBack
            MyBase.OnLostFocus(e)
        End Sub
    End Class
End Namespace

''' <summary>
''' Text box that refuses typed characters by a black or white list, shows clrError after a refused
''' character and clrGotFocus while it has the focus.
''' </summary>
Public Class cctTextBox
    Inherits System.Windows.Forms.TextBox

    Public Enum g_enmStallMode
        Value
    End Enum

    ''' <summary>
    ''' Typed characters found here are refused; empty refuses nothing.
    ''' </summary>
    Public Property BlackList As String = ""
    ''' <summary>
    ''' When not empty, typed characters not found here are refused.
    ''' </summary>
    Public Property WhiteList As String = ""
    Public Property clrError As System.Drawing.Color = System.Drawing.Color.Pink
    Public Property clrGotFocus As System.Drawing.Color = System.Drawing.Color.Yellow
    ''' <summary>
    ''' When not empty, the text is formatted with it on leave.
    ''' </summary>
    Public Property FormatString As String = ""
    ' Held for the designer.
    Public Property MaxFigure As Integer
    Public Property StyleMode As g_enmStallMode

    Public Property Value() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    ' The back colour from before the focus came, put back on leave.
    Private m_clrBack As System.Drawing.Color

    Private Sub cctTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        m_clrBack = MyBase.BackColor
        MyBase.BackColor = clrGotFocus
    End Sub

    Private Sub cctTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        MyBase.BackColor = m_clrBack
        If FormatString <> "" Then MyBase.Text = Format(MyBase.Text, FormatString)
    End Sub

    Private Sub cctTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Control keys such as Backspace are not typed characters.
        If Char.IsControl(e.KeyChar) Then Exit Sub

        If (BlackList <> "" AndAlso BlackList.Contains(e.KeyChar)) OrElse (WhiteList <> "" AndAlso Not WhiteList.Contains(e.KeyChar)) Then
            e.Handled = True
            MyBase.BackColor = clrError
        Else
            MyBase.BackColor = clrGotFocus
        End If
    End Sub

End Class

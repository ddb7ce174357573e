Namespace Global.ZenvaVex

    ''' <summary>
    ''' Common About dialog: the caller sets the four values, each shown as soon as it is set.
    ''' </summary>
    Public Class frmAbout

        Public WriteOnly Property ProgramName() As String
            Set(ByVal value As String)
                lblProgramName.Text = value
                ' The window title is the program name followed by a fixed suffix.
                Me.Text = value & " のバージョン情報"
            End Set
        End Property

        Public WriteOnly Property Version() As String
            Set(ByVal value As String)
                ' Only the label changes; the value is shown after a fixed prefix.
                lblVersion.Text = "Version " & value
            End Set
        End Property

        Public WriteOnly Property VersionLink() As String
            Set(ByVal value As String)
                ' The text shown here is also what the click handler passes to Process.Start.
                lnkVersionLink.Text = value
            End Set
        End Property

        Public WriteOnly Property Copyright() As String
            Set(ByVal value As String)
                lblCopyright.Text = "Copyright (C) " & value
            End Set
        End Property

        Private Sub lnkVersionLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkVersionLink.LinkClicked
            System.Diagnostics.Process.Start(lnkVersionLink.Text)
        End Sub

        Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
            Me.Close()
        End Sub

    End Class

End Namespace

Namespace Global.ZenvaVex

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmAbout
        Inherits System.Windows.Forms.Form

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.lblProgramName = New System.Windows.Forms.Label
            Me.lblVersion = New System.Windows.Forms.Label
            Me.lnkVersionLink = New System.Windows.Forms.LinkLabel
            Me.lblCopyright = New System.Windows.Forms.Label
            Me.cmdOK = New System.Windows.Forms.Button
            Me.SuspendLayout()
            '
            'lblProgramName
            '
            Me.lblProgramName.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.lblProgramName.Location = New System.Drawing.Point(12, 12)
            Me.lblProgramName.Name = "lblProgramName"
            Me.lblProgramName.Size = New System.Drawing.Size(320, 20)
            Me.lblProgramName.TabIndex = 0
            '
            'lblVersion
            '
            Me.lblVersion.Location = New System.Drawing.Point(12, 40)
            Me.lblVersion.Name = "lblVersion"
            Me.lblVersion.Size = New System.Drawing.Size(320, 16)
            Me.lblVersion.TabIndex = 1
            '
            'lnkVersionLink
            '
            Me.lnkVersionLink.Location = New System.Drawing.Point(12, 62)
            Me.lnkVersionLink.Name = "lnkVersionLink"
            Me.lnkVersionLink.Size = New System.Drawing.Size(320, 16)
            Me.lnkVersionLink.TabIndex = 2
            Me.lnkVersionLink.TabStop = True
            '
            'lblCopyright
            '
            Me.lblCopyright.Location = New System.Drawing.Point(12, 84)
            Me.lblCopyright.Name = "lblCopyright"
            Me.lblCopyright.Size = New System.Drawing.Size(320, 16)
            Me.lblCopyright.TabIndex = 3
            '
            'cmdOK
            '
            Me.cmdOK.Location = New System.Drawing.Point(257, 110)
            Me.cmdOK.Name = "cmdOK"
            Me.cmdOK.Size = New System.Drawing.Size(75, 23)
            Me.cmdOK.TabIndex = 4
            Me.cmdOK.Text = "OK"
            Me.cmdOK.UseVisualStyleBackColor = True
            '
            'frmAbout
            '
            Me.AcceptButton = Me.cmdOK
            Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(344, 145)
            Me.Controls.Add(Me.lblProgramName)
            Me.Controls.Add(Me.lblVersion)
            Me.Controls.Add(Me.lnkVersionLink)
            Me.Controls.Add(Me.lblCopyright)
            Me.Controls.Add(Me.cmdOK)
            Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmAbout"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents lblProgramName As System.Windows.Forms.Label
        Friend WithEvents lblVersion As System.Windows.Forms.Label
        Friend WithEvents lnkVersionLink As System.Windows.Forms.LinkLabel
        Friend WithEvents lblCopyright As System.Windows.Forms.Label
        Friend WithEvents cmdOK As System.Windows.Forms.Button

    End Class

End Namespace

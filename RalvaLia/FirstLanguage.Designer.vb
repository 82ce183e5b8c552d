<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FirstLanguage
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
        Me.LanguageList = New System.Windows.Forms.ListBox()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LanguageList
        '
        Me.LanguageList.Location = New System.Drawing.Point(12, 12)
        Me.LanguageList.Name = "LanguageList"
        Me.LanguageList.Size = New System.Drawing.Size(220, 121)
        Me.LanguageList.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(157, 141)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Text = "OK"
        '
        'FirstLanguage
        '
        Me.AcceptButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(244, 176)
        Me.Controls.Add(Me.LanguageList)
        Me.Controls.Add(Me.OkButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FirstLanguage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Language"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LanguageList As System.Windows.Forms.ListBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
End Class

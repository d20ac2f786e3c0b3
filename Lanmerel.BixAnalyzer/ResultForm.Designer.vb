Partial Class ResultForm
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Private WithEvents _tabControl As System.Windows.Forms.TabControl

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me._tabControl = New System.Windows.Forms.TabControl
        Me.SuspendLayout()
        '
        '_tabControl
        '
        Me._tabControl.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me._tabControl.Location = New System.Drawing.Point(0, 8)
        Me._tabControl.Multiline = True
        Me._tabControl.Name = "_tabControl"
        Me._tabControl.SelectedIndex = 0
        Me._tabControl.Size = New System.Drawing.Size(504, 480)
        Me._tabControl.TabIndex = 1
        '
        'ResultForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(504, 486)
        Me.Controls.Add(Me._tabControl)
        Me.Name = "ResultForm"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

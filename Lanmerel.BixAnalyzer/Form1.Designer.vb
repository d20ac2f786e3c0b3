<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
	Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.AxChart2D1 = New AxOlectraChart2D.AxChart2D
        Me.AxChart3D1 = New AxOlectraChart3D.AxChart3D
        CType(Me.AxChart2D1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxChart3D1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxChart2D1
        '
        Me.AxChart2D1.Enabled = True
        Me.AxChart2D1.Location = New System.Drawing.Point(199, 147)
        Me.AxChart2D1.Name = "AxChart2D1"
        Me.AxChart2D1.OcxState = CType(resources.GetObject("AxChart2D1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChart2D1.Size = New System.Drawing.Size(81, 91)
        Me.AxChart2D1.TabIndex = 0
        '
        'AxChart3D1
        '
        Me.AxChart3D1.Enabled = True
        Me.AxChart3D1.Location = New System.Drawing.Point(-64, -7)
        Me.AxChart3D1.Name = "AxChart3D1"
        Me.AxChart3D1.OcxState = CType(resources.GetObject("AxChart3D1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxChart3D1.Size = New System.Drawing.Size(257, 275)
        Me.AxChart3D1.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 262)
        Me.Controls.Add(Me.AxChart3D1)
        Me.Controls.Add(Me.AxChart2D1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.AxChart2D1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxChart3D1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxChart2D1 As AxOlectraChart2D.AxChart2D
    Friend WithEvents AxChart3D1 As AxOlectraChart3D.AxChart3D

End Class

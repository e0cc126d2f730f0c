<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDispGraph
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ZgcGraph = New ZedGraph.ZedGraphControl
        Me.SuspendLayout()
        '
        'ZgcGraph
        '
        Me.ZgcGraph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ZgcGraph.Location = New System.Drawing.Point(0, 0)
        Me.ZgcGraph.Name = "ZgcGraph"
        Me.ZgcGraph.Size = New System.Drawing.Size(1017, 600)
        Me.ZgcGraph.TabIndex = 0
        '
        'FrmDispGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1017, 600)
        Me.Controls.Add(Me.ZgcGraph)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDispGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データグラフ表示"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ZgcGraph As ZedGraph.ZedGraphControl
End Class

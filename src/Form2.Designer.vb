<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form2
    Inherits System.Windows.Forms.Form
    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pbxImg = New System.Windows.Forms.PictureBox()
        Me.lblDiscrimination = New System.Windows.Forms.Label()
        CType(Me.pbxImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbxImg
        '
        Me.pbxImg.Location = New System.Drawing.Point(175, 74)
        Me.pbxImg.Name = "pbxImg"
        Me.pbxImg.Size = New System.Drawing.Size(296, 248)
        Me.pbxImg.TabIndex = 2
        Me.pbxImg.TabStop = False
        '
        'lblDiscrimination
        '
        Me.lblDiscrimination.AutoSize = True
        Me.lblDiscrimination.Location = New System.Drawing.Point(341, 212)
        Me.lblDiscrimination.Name = "lblDiscrimination"
        Me.lblDiscrimination.Size = New System.Drawing.Size(25, 12)
        Me.lblDiscrimination.TabIndex = 3
        Me.lblDiscrimination.Text = "Ch1"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.lblDiscrimination)
        Me.Controls.Add(Me.pbxImg)
        Me.Name = "Form2"
        Me.Text = "Form2"
        CType(Me.pbxImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbxImg As PictureBox
    Friend WithEvents lblDiscrimination As System.Windows.Forms.Label
End Class

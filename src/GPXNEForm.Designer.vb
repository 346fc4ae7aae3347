<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class GPXNEForm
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

    'Windowsフォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windowsフォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.InputFileName = New System.Windows.Forms.TextBox()
        Me.OutputFileName = New System.Windows.Forms.TextBox()
        Me.FileSelect = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Elevation = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Exec = New System.Windows.Forms.Button()
        Me.ThTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "オリジナル GPX File"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(61, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "変更後のFile名"
        '
        'InputFileName
        '
        Me.InputFileName.Location = New System.Drawing.Point(252, 35)
        Me.InputFileName.Name = "InputFileName"
        Me.InputFileName.ReadOnly = True
        Me.InputFileName.Size = New System.Drawing.Size(488, 31)
        Me.InputFileName.TabIndex = 2
        '
        'OutputFileName
        '
        Me.OutputFileName.Location = New System.Drawing.Point(252, 92)
        Me.OutputFileName.Name = "OutputFileName"
        Me.OutputFileName.Size = New System.Drawing.Size(488, 31)
        Me.OutputFileName.TabIndex = 3
        '
        'FileSelect
        '
        Me.FileSelect.Location = New System.Drawing.Point(759, 35)
        Me.FileSelect.Name = "FileSelect"
        Me.FileSelect.Size = New System.Drawing.Size(52, 40)
        Me.FileSelect.TabIndex = 4
        Me.FileSelect.Text = "..."
        Me.FileSelect.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(98, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "標高情報を"
        '
        'Elevation
        '
        Me.Elevation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Elevation.FormattingEnabled = True
        Me.Elevation.Items.AddRange(New Object() {"0mに変更", "削除"})
        Me.Elevation.Location = New System.Drawing.Point(252, 161)
        Me.Elevation.Name = "Elevation"
        Me.Elevation.Size = New System.Drawing.Size(194, 32)
        Me.Elevation.TabIndex = 6
        Me.Elevation.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(474, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "する。"
        '
        'Exec
        '
        Me.Exec.Font = New System.Drawing.Font("MS UI Gothic", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Exec.Location = New System.Drawing.Point(102, 246)
        Me.Exec.Name = "Exec"
        Me.Exec.Size = New System.Drawing.Size(689, 104)
        Me.Exec.TabIndex = 8
        Me.Exec.Text = "変換実行"
        Me.Exec.UseVisualStyleBackColor = True
        '
        'ThTimer
        '
        '
        'GPXNEForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(13.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(906, 398)
        Me.Controls.Add(Me.Exec)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Elevation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FileSelect)
        Me.Controls.Add(Me.OutputFileName)
        Me.Controls.Add(Me.InputFileName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Name = "GPXNEForm"
        Me.Text = "GPXNE Ver. 3.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents InputFileName As TextBox
    Friend WithEvents OutputFileName As TextBox
    Friend WithEvents FileSelect As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents Elevation As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Exec As Button
    Friend WithEvents ThTimer As Timer
End Class

''' <summary>
''' Collects an input GPX path, an output path and an elevation mode, then passes them to the single
''' GPXCHANGE instance, which converts on a background thread. Exec_Click starts a run only when
''' none is busy, the input exists and any overwrite is confirmed, then disables Exec and starts
''' ThTimer. ThTimer_Tick checks flagBusy every 500 ms; once it clears, the tick restores the button
''' and cursor and reports errorMessage.
''' </summary>
Public Class GPXNEForm
    Dim gpx As New GPXCHANGE

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Elevation.SelectedIndex = 0
    End Sub

    Private Sub FileSelect_Click(sender As Object, e As EventArgs) Handles FileSelect.Click

        Dim ofd As OpenFileDialog = New OpenFileDialog
        ofd.Filter = "GPXファイル(*.gpx)|*.gpx"
        ofd.Title = "GPXファイルを選択してください"
        ofd.FilterIndex = 1
        ofd.RestoreDirectory = True
        ofd.CheckPathExists = False

        If ofd.ShowDialog() = DialogResult.OK Then
            ' 選択されたファイル名をテキストボックスに表示
            InputFileName.Text = ofd.FileName
            ' Cuts the last four characters, taking them as ".gpx", so "C:\a\route.gpx" becomes
            ' "C:\a\routeNE.gpx".
            OutputFileName.Text = Strings.Left(ofd.FileName, ofd.FileName.Length - 4) + "NE.gpx"
        End If

    End Sub

    Private Sub Exec_Click(sender As Object, e As EventArgs) Handles Exec.Click
        ' Only one run at a time, since another GPXChange call would overwrite the shared file
        ' names and mode.
        If gpx.flagBusy Then
            MessageBox.Show("変換処理実行中です。" + vbCrLf + "しばらくお待ちください。")
            Exit Sub
        End If
        Dim inFileName = InputFileName.Text
        Dim outFileName = OutputFileName.Text
        ' Index 0 makes GPXCHANGE set each ele to 0; any other index removes the ele elements.
        Dim elevationModeNo = Elevation.SelectedIndex

        If My.Computer.FileSystem.FileExists(inFileName) = False Then
            MessageBox.Show("参照不能なファイルが指定されました。" + vbCrLf + "変換を実行できません。")
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(outFileName) = True Then
            Dim result = MessageBox.Show(outFileName + vbCrLf + "は存在します。上書きしますか？", "上書き確認", MessageBoxButtons.YesNo)
            If result = DialogResult.No Then
                Exit Sub
            End If
        End If

        Exec.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        gpx.GPXChange(inFileName, outFileName, elevationModeNo)
        ThTimer.Interval = 500
        ThTimer.Start()
    End Sub

    Private Sub ThTimer_Tick(sender As Object, e As EventArgs) Handles ThTimer.Tick
        If gpx.flagBusy = False Then
            ThTimer.Stop()
            Exec.Enabled = True
            Me.Cursor = Cursors.Default
            If gpx.errorMessage Is Nothing Then
                MessageBox.Show("変換を完了しました。")
            Else
                MessageBox.Show("変換できませんでした。" + vbCrLf + gpx.errorMessage)
            End If
        End If
    End Sub
End Class

''' <summary>
''' Names the measurement before 開始: the base file name goes to gSmpFilename and the memos to
''' gFileMemo, which WriteCHFileOpen writes into each channel file's header.
''' </summary>
Public Class dlgFileSave

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim fname As String = txtFilename.Text
        Dim memo() As TextBox = {txtMemo1, txtMemo2, txtMemo3, txtMemo4, txtMemo5}

        If fname = "" Then
            ' ファイル名が未入力の場合はダイアログを閉じない
            DispErrorMessage("ファイル名を入力して下さい")
            Exit Sub
        End If

        ' "_ID<n>.tu4" is added per channel, so a chosen ".tu4" is dropped from the base name.
        If fname.EndsWith(BINARYEXT) Then
            fname = fname.Substring(0, fname.Length - BINARYEXT.Length)
        End If
        gSmpFilename = fname

        '測定メモ
        For i As Integer = 0 To FILEMEMOMAX - 1
            gFileMemo(i) = memo(i).Text
        Next

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With SaveFileDialog1
            .FileName = txtFilename.Text
            .Filter = "専用ファイル  (*.tu4)|*.tu4| All files (*.*)|*.*"
            .FilterIndex = 1
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFilename.Text = .FileName
            End If
        End With
    End Sub
End Class

' Runs the test for one channel or, with the all-channel box checked, for indexes 0 to 81 in turn,
' writing a heading and one Shift_JIS CSV row per channel to a chosen file.
Imports System.IO.Ports
Imports System.Text
Imports System.Drawing.Printing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Heading columns follow resultOrder's declaration order.
    ''' </summary>
    Private strFactTestSaveItemHeadingDCR As String = String.Join(",", [Enum].GetNames(GetType(resultOrder)))

    Private Sub btnTest_Cliick(sender As Object, e As EventArgs) Handles btnTest.Click
        'ここでテストを行う
        '本体はここではなくサブルーチンにする
        'サブルーチンは別ファイルに作る


        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

        If (chkAllCh.Checked) Then
            'FILE Save 予め項目をファイル保存しておく

            Dim SaveFileName As String
            SaveFileName = SelectSaveFile("csv files(*.csv)|*.csv|All files(*.*)|*.*")

            If String.IsNullOrEmpty(SaveFileName) Then
                WriteText(txtProgress, 2, "File select error.", "ファイルの選択に失敗しました")
                Return
            End If

            ' Appending means a reused file gets another heading under its old rows.
            System.IO.File.AppendAllText(SaveFileName, strFactTestSaveItemHeadingDCR & vbCrLf, enc)

            Dim ch As Integer

            For ch = 0 To 81
                ' Selecting by index needs the combo to hold at least 82 items.
                cmbCHtest.SelectedIndex = ch
                Sleep(100)
                btnTest_Click_sub(sender, e)

                System.IO.File.AppendAllText(SaveFileName, GetAllTestResultStringDCR(), enc)
                System.IO.File.AppendAllText(SaveFileName, vbCrLf, enc)

            Next ch
        Else
            btnTest_Click_sub(sender, e)
        End If

        ' Reached on both branches, but not after the file-selection return.
        sio.SioClose()
    End Sub

End Class

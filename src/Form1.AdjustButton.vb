' Adjusts either the selected channel or every channel index from 0 to 81, building one
' tab-separated result row per channel. It then closes the serial port and runs the test when
' requested and the progress text reports success in either language.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public sio As serial_io

    Private Sub btnAdj_Click(sender As Object, e As EventArgs) Handles btnAdj.Click
        If chkAllCh.Checked Then
            txtRes.Text = ""

            ' Needs cmbCHadj to hold at least 82 items, since setting SelectedIndex past the end
            ' throws.
            For z As Integer = 0 To 81
                cmbCHadj.SelectedIndex = z
                Sleep(200)
                btnAdj_Click_sub(sender, e)

                txtRes.Text = txtRes.Text & cmbCHadj.SelectedItem & vbTab

                If chkAdjBER.Checked Then
                    txtRes.Text &= txtAdjBER.Text & vbTab
                End If
                If chkAdjBERbt.Checked Then
                    txtRes.Text &= txtAdjBERbt.Text & vbTab
                End If

                txtRes.Text &= vbCr
            Next
        Else
            btnAdj_Click_sub(sender, e)
        End If

        ' Closes the port once after single or all-channel adjustment, whatever the outcome.
        sio.SioClose()
        If txtProgress.Text = "Success adjusting" OrElse txtProgress.Text = "調整が終了しました" Then
            If chkAdjAndTest.Checked Then
                btnTest_Cliick(sender, e)
            End If

        End If
    End Sub

End Class

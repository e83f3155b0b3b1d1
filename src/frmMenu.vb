''' <summary>
''' Starting menu. The start button opens the main picker form as a modal dialog. The three data
''' buttons share one handler, which uses the clicked button's name to store in the module-wide
''' Data_Mode which data set to manage, and then opens the data form modally. Each dialog is
''' disposed once it closes, because forms shown with ShowDialog are not disposed when they close.
''' </summary>
Public Class frmMenu

    '**************************************************************************
    '
    '機能：あるものデクッキングボタン クリック
    '
    '
    '**************************************************************************
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        Dim frm As New frmMain
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    '**************************************************************************
    '
    '機能：データ管理画面
    '
    '
    '**************************************************************************
    Private Sub Data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShokuzai.Click, _
                                                                                               btnCook.Click, _
                                                                                               btnKumiawase.Click
        Select Case sender.name
            Case "btnShokuzai"
                Data_Mode = Mode_Name.食材
            Case "btnCook"
                Data_Mode = Mode_Name.料理
            Case "btnKumiawase"
                Data_Mode = Mode_Name.組合せ
        End Select

        Dim frm As New frmData
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class

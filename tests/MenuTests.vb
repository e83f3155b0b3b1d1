<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' With parallel runs turned off above, tests sharing MDB_FILE and open forms run one at a time.
''' </summary>
Public Class MenuTests
    <Fact>
    Public Sub MenuOpensWithItsFourButtons()
        Using frm As New frmMenu
            frm.Show()
            Assert.True(frm.Visible)
            Assert.Equal({"あるもの de クッキング", "食材名データ管理", "料理名データ管理", "料理組合せデータ管理"},
                         {frm.btnStart.Text, frm.btnShokuzai.Text, frm.btnCook.Text, frm.btnKumiawase.Text})
        End Using
    End Sub
End Class

''' <summary>
''' Opens frmData in one of three modes over a fresh copy of the data file, edits the DataTable
''' bound to its grid, checks filtering, then clicks OK and reads the saved file back through
''' Scalar. Open sets the copy and Data_Mode before creating and showing the form, so each test
''' starts from the shipped data.
''' </summary>
Public Class DataTests
    Private Shared Function Open(ByVal mode As Mode_Name) As frmData
        UseCopy()
        Data_Mode = mode
        Dim frm As New frmData
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub IngredientChangesAreSavedAndADeletedOnesPairingsGo()
        Dim frm As frmData = Open(Mode_Name.食材)
        Dim dt As DataTable = frm.dgvData.DataSource
        dt.Rows.Find("キャベツ")("ヨミ") = "キャベツ"
        dt.Rows.Add(Nothing, "なす", "なす", 1)
        dt.Rows.Find("豚肉").Delete()
        ' A 名前 already in the table breaks its constraint at Rows.Add itself, so that row never
        ' reaches the file.
        Assert.Throws(Of ConstraintException)(Sub() dt.Rows.Add(Nothing, "卵", "たまご", 4))

        frm.cboBunrui.SelectedIndex = 1
        frm.btnFilter.PerformClick()
        Assert.Equal({"鶏肉"}, dt.DefaultView.Cast(Of DataRowView)().Select(Function(r) r("名前")))
        frm.btnAll.PerformClick()
        ' DefaultView shows current rows only: the added なす counts among the 12 and the deleted 豚肉
        ' does not.
        Assert.Equal(12, dt.DefaultView.Count)

        frm.btnOK.PerformClick()
        Assert.Equal("キャベツ", Scalar("SELECT ヨミ FROM 食材 WHERE 名前 = ?", "キャベツ"))
        ' SQLite hands integers back as Int64, so counts and keys are compared as Long.
        Assert.Equal(1L, Scalar("SELECT COUNT(*) FROM 食材 WHERE 名前 = ?", "なす"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM 食材 WHERE 名前 = ?", "豚肉"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM 組合せ WHERE 食材 = ?", 5))
        Assert.Equal(21L, Scalar("SELECT COUNT(*) FROM 組合せ"))
    End Sub

    <Fact>
    Public Sub DeletedDishIsSavedWithoutItsPairings()
        Dim frm As frmData = Open(Mode_Name.料理)
        Dim dt As DataTable = frm.dgvData.DataSource
        dt.Rows.Find("肉じゃが").Delete()
        ' An edit on the current row, still pending when OK is clicked.
        frm.dgvData.CurrentRow.Cells("ヨミ").Value = "おむれつ2"

        ' OK must commit that pending cell edit before saving, or the old reading would be read
        ' back below.
        frm.btnOK.PerformClick()
        Assert.Equal("おむれつ2", Scalar("SELECT ヨミ FROM 料理 WHERE 料理 = ?", "オムレツ"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM 料理 WHERE 料理 = ?", "肉じゃが"))
        Assert.Equal(0L, Scalar("SELECT COUNT(*) FROM 組合せ WHERE 料理 = ?", 1))
        Assert.Equal(20L, Scalar("SELECT COUNT(*) FROM 組合せ"))
    End Sub

    <Fact>
    Public Sub PairingIsAddedOnceAndFiltersByDish()
        Dim frm As frmData = Open(Mode_Name.組合せ)
        Dim dt As DataTable = frm.dgvData.DataSource
        dt.Rows.Add(Nothing, 11, 3, "隠し味に")
        Assert.Throws(Of ConstraintException)(Sub() dt.Rows.Add(Nothing, 1, 1, Nothing))

        frm.optCook.Checked = True
        frm.cboCook.SelectedIndex = 0
        frm.btnFilter.PerformClick()
        Assert.Equal({4L, 4L, 4L}, dt.DefaultView.Cast(Of DataRowView)().Select(Function(r) r("料理")))

        frm.btnOK.PerformClick()
        Assert.Equal("隠し味に", Scalar("SELECT 備考 FROM 組合せ WHERE 食材 = ? AND 料理 = ?", 11, 3))
    End Sub
End Class

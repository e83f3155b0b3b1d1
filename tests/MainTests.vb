''' <summary>
''' Runs frmMain, and frmCook over it, on a copy of the data: ticking items fills the use list,
''' reset clears it, and frmCook ranks dishes by how many ticked ingredients they use. xUnit builds
''' a new instance per test, so the constructor and Dispose wrap each test, making the copy and
''' image folder first and removing the folder after.
''' </summary>
Public Class MainTests
    Implements IDisposable
    ' frmMain loads its pictures from beside the running exe, which under dotnet test is the test
    ' host, so the shipped placeholder is put there for the test's time.
    Private ReadOnly HostImages As String = Path.Combine(Application.StartupPath, "image")
    ''' <summary>
    ''' Read at field initialisation, before the constructor creates the folder, so Dispose deletes
    ''' it only when this instance made it.
    ''' </summary>
    Private ReadOnly Made As Boolean = Not Directory.Exists(HostImages)

    Public Sub New()
        UseCopy()
        If Made Then
            Directory.CreateDirectory(HostImages)
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "image", "画像なし.jpg"), Path.Combine(HostImages, "画像なし.jpg"))
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Made Then Directory.Delete(HostImages, True)
    End Sub

    Private Shared Function Item(ByVal main As frmMain, ByVal category As String, ByVal food As String) As ListViewItem
        ' Finds the list by control names, tab page then list view; Single throws unless exactly
        ' one item has that text.
        Dim lsv As ListView = main.pnlMain.Controls("tbcMain").Controls("tbp" & category).Controls("lvw" & category)
        Return lsv.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = food)
    End Function

    <Fact>
    Public Sub TickingFillsAndEmptiesTheUseListAndResetClearsAll()
        Using main As New frmMain
            main.Show()
            Item(main, "野菜", "じゃがいも").Checked = True
            Item(main, "肉", "豚肉").Checked = True
            Assert.Equal({"じゃがいも", "豚肉"}, main.lstUseFood.Items.Cast(Of String)())
            Item(main, "肉", "豚肉").Checked = False
            Assert.Equal({"じゃがいも"}, main.lstUseFood.Items.Cast(Of String)())

            main.btnReset.PerformClick()
            Assert.Empty(main.lstUseFood.Items)
            Assert.False(Item(main, "野菜", "じゃがいも").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub CookListsDishesByCountThenShowsNotesAndIngredients()
        Using main As New frmMain, cook As New frmCook
            main.Show()
            Item(main, "野菜", "じゃがいも").Checked = True
            Item(main, "肉", "豚肉").Checked = True
            cook.Show(main)

            Dim rows = cook.lvwCook.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text & " " & i.SubItems(2).Text).ToList()
            ' The three dishes using both ticked items tie at 2, so only their set is checked,
            ' sorted ordinally; the dish using one must come fourth.
            Assert.Equal({"2 カレーライス じゃがいも 豚肉", "2 肉じゃが じゃがいも 豚肉", "2 豚汁 じゃがいも 豚肉"}, rows.Take(3).OrderBy(Function(r) r, StringComparer.Ordinal))
            Assert.Equal("1 野菜炒め 豚肉", rows(3))

            cook.lvwCook.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = "肉じゃが").Selected = True
            Assert.Equal({"じゃがいも：大きめに切る", "豚肉：薄切りを使う"}, cook.txtBikou.Lines)
            ' The empty last line comes from the text ending in a line break.
            Assert.Equal({"じゃがいも", "たまねぎ", "にんじん", "豚肉", "醤油", ""}, cook.txtItiran.Lines)
        End Using
    End Sub
End Class

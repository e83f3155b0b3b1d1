' Builds the ingredient picker. On load it reads the 分類 table and makes one tab for each row, each
' tab holding a checkbox ListView. It then reads every 食材 row, files each ingredient under the
' list for its category and gives it an image from the image folder. Checking or unchecking an
' item mirrors its name into lstUseFood and colours the item. Reset clears all checks and that
' list, and OK opens the cooking form as a dialog. Pages and lists are found again by name, "tbp"
' or "lvw" followed by the category text.
Imports System
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing
Imports System.IO
Public Class frmMain

    '**************************************************************************
    '
    '機能：メインフォームロード
    '
    '**************************************************************************
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strIMAGE_FOLDER As String = Application.StartupPath & "/image/"
        Dim strNONE_IMAGE As String = Application.StartupPath & "/image/画像なし.jpg"

        Dim i As Integer
        Dim iFileExst As Integer
        ' Extensions are tried in this order, and the first file that exists is used.
        Dim Exst() As String = {".jpg", ".gif", ".png"}

        '接続 コマンド
        Dim cn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
        & MDB_FILE)
        Dim cmd As OleDbCommand = cn.CreateCommand
        'アダプタ ノード(分類) ノードを格納するテーブル
        Dim da As New OleDbDataAdapter(cmd)
        Dim dt_ As New DataTable
        Dim dt As New DataTable

        cmd.CommandText = "SELECT * FROM 分類"
        ' Fill opens and closes the connection by itself, so cn is still closed at this point.
        da.Fill(dt)
        '動的にタブコントロールとリストビューコントロールをつくる
        Dim tbc As New TabControl
        pnlMain.Controls.Add(tbc)
        With tbc
            .Name = "tbcMain"
            .Location = New Point(0, 0)
            .Size = pnlMain.Size
            .Visible = True
        End With
        Dim strTab As String
        Dim tbp As TabPage
        Dim lsv As ListView
        For i = 0 To dt.Rows.Count - 1
            strTab = dt.Rows(i).Item("分類")
            tbp = New TabPage
            lsv = New ListView
            With tbp
                .Text = strTab
                ' Later lookups rebuild this name from the category text, so category texts must
                ' be distinct for the right list to be found.
                .Name = "tbp" & strTab
                .BackColor = Color.White
            End With
            tbc.TabPages.Add(tbp)

            With lsv
                .Name = "lvw" & strTab
                'ListViewコントロールを配置する。
                .Location = New Point(0, 0)
                'ListViewコントロールの大きさを指定する。
                .Size = tbp.Size
                'ListViewコントロールのプロパティを指定する。
                .CheckBoxes = True
                .View = View.LargeIcon
                ' All lists share one ImageList keyed by ingredient name, so an item's image key
                ' resolves on any tab.
                .LargeImageList = ImageList
                .Visible = True
            End With

            ' One handler serves every list, and the sender tells it which list raised the event.
            AddHandler lsv.ItemCheck, AddressOf ListView_ItemCheck
            '長方形の中にlistviewを張り込みます
            tbp.Controls.Add(lsv)
        Next
        ' Added once every tab holds its list, since Mono raises Selected as the first tab is added.
        AddHandler tbc.Selected, AddressOf TabControl_Selected
        'SQL文を変更して食材を取得する
        Dim strFood As String

        ' Rows come sorted by ヨミ, which sets the order in which items are added to each list.
        cmd.CommandText = "SELECT * FROM 食材 ORDER BY ヨミ"
        da.Fill(dt_)

        'セッションの開始
        cn.Open()
        ' ExecuteScalar, unlike Fill, does not open the connection itself, so the connection has
        ' to be opened just above.
        Try
            For i = 0 To dt_.Rows.Count - 1
                strFood = dt_.Rows(i).Item("名前")
                Dim strImg As String = ""
                '格納するタブの名前を取得
                cmd.CommandText = "SELECT 分類 FROM 分類 WHERE ID = ?"
                ' The same command is reused for each row, so earlier parameters are cleared
                ' before this row's 分類 ID is bound to the positional ? marker.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("?", dt_.Rows(i).Item("分類"))
                Dim strKey As String = cmd.ExecuteScalar
                'タブの下にあるリストビューしてやる
                lsv = Me.pnlMain.Controls("tbcMain").Controls("tbp" & strKey).Controls("lvw" & strKey)
                ' Both the text and the image key are the ingredient name, which matches the image
                ' added below under that key.
                lsv.Items.Add(strFood, strFood)

                For iFileExst = 0 To Exst.Length - 1
                    '拡張子を変えて検索する
                    strImg = strIMAGE_FOLDER & strFood & Exst(iFileExst)
                    If File.Exists(strImg) = True Then
                        Exit For
                    End If
                Next
                ' iFileExst equals Exst.Length only when the loop ends without Exit For; for
                ' example, it is 3 when none of the three files exists, and then the placeholder
                ' image is used.
                If iFileExst = Exst.Length Then
                    ImageList.Images.Add(strFood, Image.FromFile(strNONE_IMAGE))
                Else
                    ImageList.Images.Add(strFood, Image.FromFile(strImg))
                End If

            Next
        Finally
            ' Runs even if a lookup or an image load throws, so the connection is closed and all
            ' the data objects are disposed.
            cn.Close()

            '解放
            dt.Dispose()
            dt_.Dispose()
            da.Dispose()
            cmd.Dispose()
            cn.Dispose()
        End Try
    End Sub

    '**************************************************************************
    '
    '機能：title の決定ボタン クリック
    '
    '
    '**************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim frm As New frmCook
        frm.ShowDialog(Me)
        frm.Dispose()
    End Sub

    '**************************************************************************
    '
    '機能：閉じるボタン クリック
    '
    '**************************************************************************
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    '**************************************************************************
    '
    '機能：listview ItemCheckイベント
    '戻り値：なし
    '備考：なし
    '
    '**************************************************************************
    Private Sub ListView_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        ' e.Index points into the list that raised the event. ItemCheck fires before the check
        ' changes, so NewValue, not Checked, gives the state being set.
        Dim lvwelm As ListViewItem = CType(sender, ListView).Items(e.Index)
        Select Case (e.NewValue)
            Case CheckState.Checked
                Me.lstUseFood.Items.Add(lvwelm.Text)
                lvwelm.BackColor = Color.GreenYellow
            Case CheckState.Unchecked
                ' Remove takes out the matching name and does nothing if the name is absent.
                Me.lstUseFood.Items.Remove(lvwelm.Text)
                lvwelm.BackColor = Color.Transparent
        End Select
    End Sub

    '**************************************************************************
    '
    '機能：やりなおすボタン クリック
    '
    '**************************************************************************
    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        Dim lvi As ListViewItem
        For Each tbp As TabPage In DirectCast(Me.pnlMain.Controls("tbcMain"), TabControl).TabPages
            ' Each tab's list is found through the tab text. Unchecking a checked item raises
            ' ItemCheck, so the handler above also runs for it, and the Clear below empties
            ' whatever is left.
            For Each lvi In CType(Me.pnlMain.Controls("tbcMain").Controls("tbp" & tbp.Text).Controls("lvw" & tbp.Text), ListView).Items
                lvi.Checked = False
                lvi.BackColor = Color.Transparent
            Next
        Next
        Me.lstUseFood.Items.Clear()
    End Sub

    '**************************************************************************
    '
    '機能：タブコントロールセレクトイベント
    '
    '**************************************************************************
    Private Sub TabControl_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        ' Gives focus to the list on the newly selected tab, found through that tab's text.
        CType(Me.pnlMain.Controls("tbcMain").Controls("tbp" & e.TabPage.Text).Controls("lvw" & e.TabPage.Text), ListView).Select()
    End Sub


End Class

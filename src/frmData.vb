' Lets the user view and edit one table of an Access database in a grid, chosen by the global
' Data_Mode: food items, dishes or food–dish combinations. Load fills DataTables through one
' shared adapter, binds the grid and swaps ID columns for lookup combo boxes. The filter buttons
' narrow each table's DefaultView by a chosen ID. OK first deletes combination rows that point at
' deleted items, then writes the grid's changes back through Adapter and closes the form.
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class frmData

    ' エラーメッセージの際のタイトル用
    Private Const ErrMes_Title As String = "キャンセルしたいときは「Esc」キー"
    ' 現在の並び順
    Private _order As ListSortDirection = ListSortDirection.Descending

    ''' <summary>
    ''' Shared by Load, which fills through it, and btnOK_Click, which saves through it. Its
    ''' SelectCommand ends up holding the last SELECT run in Load.
    ''' </summary>
    Private Adapter As OleDbDataAdapter
    Private Start As Boolean = True

    Private Sub frmData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cnct As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MDB_FILE)
        Dim Command As OleDbCommand = Cnct.CreateCommand
        Dim Builder As OleDbCommandBuilder
        Dim DaFood As New DataTable
        Dim DaCategory, DaCook, DaCombine As DataTable
        Dim SelCategory, SelFood, SelCook As DataGridViewComboBoxColumn
        ' データをDBと接続
        DaCategory = New DataTable
        DaCook = New DataTable
        DaCombine = New DataTable
        SelCategory = New DataGridViewComboBoxColumn
        SelFood = New DataGridViewComboBoxColumn
        SelCook = New DataGridViewComboBoxColumn

        ' Each Fill below reuses this one Command with a new CommandText. The builder derives its
        ' INSERT, UPDATE and DELETE commands from this adapter.
        Adapter = New OleDbDataAdapter(Command)
        Builder = New OleDbCommandBuilder(Adapter)
        ' モードに応じて表示する
        Select Case Data_Mode
            Case Mode_Name.食材
                Command.CommandText = "SELECT * FROM 分類 ORDER BY ID"
                Adapter.Fill(DaCategory)
                Command.CommandText = "SELECT * FROM 食材 ORDER BY 分類,ヨミ"
                Adapter.Fill(DaFood)
                ' With this key, two rows with the same 名前 break the table's constraint.
                DaFood.PrimaryKey = {DaFood.Columns("名前")}
                dgvData.DataSource = DaFood
                ' Hides the first column returned by SELECT *.
                dgvData.Columns(0).Visible = False

                ' 表示するコンボボックス設定
                SelCategory.DataPropertyName = "分類"
                SelCategory.DataSource = DaCategory
                SelCategory.ValueMember = "ID"
                SelCategory.DisplayMember = "分類"
                ' The combo column goes in at the old column's position. The bound text column is
                ' then removed, and only after that is the combo given the same name, so
                ' Cells("分類") lookups elsewhere still find a column.
                dgvData.Columns.Insert(dgvData.Columns("分類").Index, SelCategory)
                dgvData.Columns.Remove("分類")
                SelCategory.Name = "分類"
                ' 直していることがわかるように
                SelCategory.DisplayStyleForCurrentCellOnly = True

                ' フィルタをコンボボックスで行う (DB行った方がはやい?)
                lblBunrui.Visible = True : btnFilter.Visible = True
                btnAll.Visible = True : cboBunrui.Visible = True
                cboBunrui.DataSource = DaCategory
                cboBunrui.ValueMember = "ID"
                cboBunrui.DisplayMember = "分類"

            Case Mode_Name.料理
                Command.CommandText = "SELECT * FROM 料理 ORDER BY ヨミ"
                Adapter.Fill(DaCook)
                DaCook.PrimaryKey = {DaCook.Columns("料理")}
                dgvData.DataSource = DaCook
                dgvData.Columns(0).Visible = False
            Case Mode_Name.組合せ
                Command.CommandText = "SELECT * FROM 食材 ORDER BY ヨミ"
                Adapter.Fill(DaFood)
                Command.CommandText = "SELECT * FROM 料理 ORDER BY ヨミ"
                Adapter.Fill(DaCook)
                Command.CommandText = "SELECT * FROM 組合せ ORDER BY 食材"
                Adapter.Fill(DaCombine)
                ' A composite key, so the same food and dish pair cannot appear twice in the
                ' table.
                DaCombine.PrimaryKey = {DaCombine.Columns("食材"), DaCombine.Columns("料理")}
                dgvData.DataSource = DaCombine
                dgvData.Columns(0).Visible = False

                ' 表示するコンボボックス設定
                SelFood.DataPropertyName = "食材"
                SelFood.DataSource = DaFood
                SelFood.ValueMember = "ID"
                SelFood.DisplayMember = "名前"
                dgvData.Columns.Insert(dgvData.Columns("食材").Index, SelFood)
                dgvData.Columns.Remove("食材")
                SelFood.Name = "食材"
                SelFood.DisplayStyleForCurrentCellOnly = True
                ' Shows up to 50 entries before the drop-down list scrolls.
                SelFood.MaxDropDownItems = 50

                SelCook.DataPropertyName = "料理"
                SelCook.DataSource = DaCook
                SelCook.ValueMember = "ID"
                SelCook.DisplayMember = "料理"
                dgvData.Columns.Insert(dgvData.Columns("料理").Index, SelCook)
                dgvData.Columns.Remove("料理")
                SelCook.Name = "料理"
                SelCook.DisplayStyleForCurrentCellOnly = True
                SelCook.MaxDropDownItems = 50
                ' やっぱりコンボボックスでフィルタ
                optShokuzai.Visible = True : optCook.Visible = True
                btnFilter.Visible = True : btnAll.Visible = True
                cboShokuzai.Visible = True
                cboShokuzai.DataSource = DaFood
                cboShokuzai.ValueMember = "ID"
                cboShokuzai.DisplayMember = "名前"
                cboCook.DataSource = DaCook
                cboCook.ValueMember = "ID"
                cboCook.DisplayMember = "料理"

        End Select
        ' Set after binding, since Mono sizes AllCells columns over a new row whose cells are not made yet.
        dgvData.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Start = False
    End Sub

    Private Sub frmData_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' 選択範囲を設定
        dgvData.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim Cnct As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MDB_FILE)
        Dim Command As OleDbCommand = Cnct.CreateCommand
        ' This is the same DataTable that Load bound, so its rows carry their RowState from the
        ' edits.
        Dim DaTarget As DataTable = dgvData.DataSource
        Dim ID As Integer

        ' Opened by hand here because ExecuteNonQuery needs an open connection. Fill opened and
        ' closed the connection on its own in Load.
        Cnct.Open()
        Try
            ' 削除された行をDBで消す ＊参考書にはDELETEを更新時に自動作成するから無視でいいとある
            Select Case Data_Mode
                Case Mode_Name.食材
                    ' Each deleted food item's combination rows are removed first, so no 組合せ row
                    ' is left pointing at an ID that is gone.
                    For Each Row As DataRow In DaTarget.Rows
                        If Row.RowState = DataRowState.Deleted Then
                            ' A deleted row has only its Original version, so it must be read that
                            ' way; reading the current value would throw.
                            ID = Row("ID", DataRowVersion.Original)
                            ' ID is an Integer, so the SQL holds a number literal. For example, ID
                            ' 7 gives "DELETE FROM 組合せ WHERE 食材 = 7".
                            Command.CommandText = "DELETE FROM 組合せ WHERE 食材 = " & CStr(ID)
                            Command.ExecuteNonQuery()
                        End If
                    Next Row
                Case Mode_Name.料理
                    For Each Row As DataRow In DaTarget.Rows
                        If Row.RowState = DataRowState.Deleted Then
                            ID = Row("ID", DataRowVersion.Original)
                            Command.CommandText = "DELETE FROM 組合せ WHERE 料理 = " & CStr(ID)
                            Command.ExecuteNonQuery()
                        End If
                    Next Row
            End Select
        Finally
            ' Runs even when a DELETE fails. The exception still goes up, so Update and Close are
            ' skipped.
            Cnct.Close()
        End Try

        ' The command builder builds INSERT, UPDATE and DELETE from the last SELECT the adapter
        ' ran in Load, so this saves only the table that was filled last.
        ' The current row's pending edit is ended first, or Update passes over it.
        Me.BindingContext(dgvData.DataSource).EndCurrentEdit()
        Adapter.Update(dgvData.DataSource)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' 閉じる
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the 食材 and 組合せ modes sort. Clicks in 料理 mode do nothing.
    ''' </summary>
    Private Sub dgvData_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvData.ColumnHeaderMouseClick
        ' ソート
        Select Case Data_Mode
            ' One _order serves every column, so the direction flips on each click whichever
            ' column is clicked. For example, a click on A sorts ascending, and a later click on B
            ' sorts descending.
            Case Mode_Name.食材, Mode_Name.組合せ
                ' 昇順・降順で交互
                If _order = ListSortDirection.Descending Then
                    _order = ListSortDirection.Ascending
                Else
                    _order = ListSortDirection.Descending
                End If
                ' ソート
                dgvData.Sort(dgvData.Columns(e.ColumnIndex), _order)
            Case Else
        End Select
    End Sub

    Private Sub dgvData_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvData.RowValidating
        ' 空なら無視
        If dgvData.Rows(e.RowIndex).IsNewRow Then Exit Sub

        ' 確認
        Select Case Data_Mode
            Case Mode_Name.食材
                ' Only ヨミ and 分類 are checked here. Setting Cancel keeps the user on the row until
                ' it is filled in.
                If IsDBNull(dgvData.Rows(e.RowIndex).Cells("ヨミ").Value) _
                OrElse IsDBNull(dgvData.Rows(e.RowIndex).Cells("分類").Value) Then
                    MsgBox("項目はすべて必須です", MsgBoxStyle.Exclamation, ErrMes_Title)
                    e.Cancel = True
                End If
            Case Mode_Name.料理
                If IsDBNull(dgvData.Rows(e.RowIndex).Cells("ヨミ").Value) Then
                    MsgBox("項目はすべて必須です", MsgBoxStyle.Exclamation, ErrMes_Title)
                    e.Cancel = True
                End If
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Cancelling the error keeps the grid from raising its own exception dialog; the message is
    ''' shown in its place.
    ''' </summary>
    Private Sub dgvData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvData.DataError
        ' データに矛盾がある場合のメッセージ
        e.Cancel = True
        MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, ErrMes_Title)
    End Sub

    Private Sub frmData_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposeメソッドを呼ぶ
        Dispose()
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' フィルタ
        Dim DaTarget As DataTable = dgvData.DataSource
        ' The grid is bound to the table, so it shows this DefaultView. A filter set on the view
        ' narrows the rows on screen.
        Dim ViewTarget As DataView = DaTarget.DefaultView
        Dim FilterString As String = ""

        ' 条件式を用意
        Select Case Data_Mode
            Case Mode_Name.食材
                ' SelectedValue is the category ID. For example, ID 3 gives the filter "分類 = 3",
                ' which compares against the numeric 分類 column.
                FilterString = "分類 = " & cboBunrui.SelectedValue
            Case Mode_Name.組合せ
                ' The option buttons choose the filter column. Only one of the two combo boxes is
                ' visible at a time.
                If optShokuzai.Checked Then
                    FilterString = "食材 = " & cboShokuzai.SelectedValue
                Else
                    FilterString = "料理 = " & cboCook.SelectedValue
                End If
        End Select

        ' フィルタ設定
        ViewTarget.RowFilter = FilterString
        ' 行カーソルを移す(カーソルを移していなかったから)
        dgvData.Select()
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        ' とりあえずNothingで全数
        Dim DaTarget As DataTable = dgvData.DataSource
        Dim ViewTarget As DataView = DaTarget.DefaultView

        ' A filter of Nothing clears the filter, so every row shows again.
        ViewTarget.RowFilter = Nothing
        ' 行カーソルを移す(カーソルを移していなかったから)
        dgvData.Select()
    End Sub

    Private Sub optShokuzai_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShokuzai.CheckedChanged
        ' Load shows only cboShokuzai, so filtering by food is what the user sees first. These
        ' handlers swap which combo box is visible.
        If Data_Mode = Mode_Name.組合せ Then
            cboShokuzai.Visible = True
            cboCook.Visible = False
        End If
    End Sub

    Private Sub optCook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCook.CheckedChanged
        If Data_Mode = Mode_Name.組合せ Then
            cboShokuzai.Visible = False
            cboCook.Visible = True
        End If
    End Sub

End Class

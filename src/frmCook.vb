' Lists the dishes that can be made from the ingredients chosen on the owning main form, counting
' how many of those ingredients each dish uses. It also shows a selected dish's notes and full
' ingredient list. On load it reads the combination table once and filters it for each chosen
' ingredient, collecting dish names and notes into hashtables that then fill the list view.
' Selecting a row queries the database again for that dish, while its notes come from the
' hashtable built at load. Column clicks re-sort through a comparer created at load.
Imports System.Data.OleDb

Public Class frmCook
    ''' <summary>
    ''' Created at the end of load and reused by column clicks, which change only its column.
    ''' </summary>
    Private listViewItemSorter As ListViewItemComparer
    ''' <summary>
    ''' Maps a dish name to its note text, one line per ingredient in the form "ingredient：note".
    ''' </summary>
    Private Bikou_Array As New Hashtable
    Private Sub frmCook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oCon As OleDbConnection
        Dim oCmd As OleDbCommand
        Dim oda As OleDbDataAdapter
        Dim dt As DataTable
        Dim dv As DataView
        Dim hsRyouri As Hashtable
        Dim aryRyouri() As String
        Dim lstMain As ListBox
        Dim shokuzai As String
        Dim shokuzaiId As Integer
        Dim I As Integer
        Dim J As Integer
        Dim ryouri As String
        Dim ryouriId As Integer    ' 料理のＩＤ
        Dim bikou As String
        Dim ide As DictionaryEntry
        Dim lvw As ListViewItem
        ' 材料リストの作成 -------------------- B
            lstMain = CType(Owner, frmMain).lstUseFood

            ' 料理方法・食材入れる
            hsRyouri = New Hashtable

            ' DB オープン
            oCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                  "Data Source=" & mdlProperty.MDB_FILE)

            oCmd = oCon.CreateCommand
            oda = New OleDbDataAdapter(oCmd)
            dt = New DataTable
            dv = dt.DefaultView

            oCon.Open()

            ' The adapter wraps this command, so the text must be set before Fill; the same
            ' command is then reused for the scalar lookups.
            oCmd.CommandText = "SELECT * FROM 組合せ ORDER BY 料理"

            oda.Fill(dt)
            For I = 0 To lstMain.Items.Count - 1
                  shokuzai = CStr(lstMain.Items(I))

                  ' 食材のＩＤを得る
                  oCmd.CommandText = "SELECT ID FROM 食材 WHERE 名前 = ?"
                  oCmd.Parameters.Clear()
                  oCmd.Parameters.AddWithValue("?", shokuzai)
                  ' An ingredient name not in the table makes ExecuteScalar return Nothing, which
                  ' CInt turns into 0.
                  shokuzaiId = CInt(oCmd.ExecuteScalar)
                  oCmd.Parameters.Clear()

                  ' Narrows the combination rows already in memory to this ingredient, so the
                  ' combination table is not queried once per ingredient.
                  dv.RowFilter = "食材 = " & shokuzaiId

                  For J = 0 To dv.Count - 1
                        ryouriId = CInt(dv(J).Item("料理"))

                        ' 料理名を得る
                        oCmd.CommandText = "SELECT 料理 FROM 料理 WHERE ID =" & _
                             ryouriId
                        ryouri = CType(oCmd.ExecuteScalar, String)

                        ' 備考があるとき
                        If IsDBNull(dv(J).Item("備考")) = False Then
                              bikou = CStr(dv(J).Item("備考"))
                        Else
                              bikou = ""
                        End If

                        ' Ingredients for one dish are joined with "@", so a dish reached through
                        ' two chosen ingredients ends up as, for example, "卵@牛乳".
                        If hsRyouri.ContainsKey(ryouri) = False Then
                              hsRyouri.Add(ryouri, shokuzai)
                              If bikou <> "" Then
                                    Bikou_Array.Add(ryouri, shokuzai & "：" & bikou)
                              End If
                        Else
                              hsRyouri(ryouri) &= "@" & shokuzai

                              If bikou <> "" Then
                                    Bikou_Array(ryouri) &= vbCrLf & shokuzai & "：" & bikou
                              End If
                        End If
                  Next J
            Next I

            ' DB クローズ
            oCon.Close()

            ' Dataset,DataView,Odaの開放
            dv.Dispose()
            dt.Dispose()
            oda.Dispose()
            oCmd.Dispose()
            oCon.Dispose()
            ' ListView に表示
            For Each ide In hsRyouri
                  lvw = New ListViewItem
                  With lvw
                        ' Splitting on "@" counts the chosen ingredients the dish uses: "卵@牛乳"
                        ' puts 2 in the first column and "卵 牛乳" in the third.
                        aryRyouri = Split(CType(ide.Value, String), "@")
                        .Text = CStr(aryRyouri.Length)
                        .SubItems.Add(ide.Key)
                        .SubItems.Add(Replace(ide.Value, "@", " "))
                  End With
                  lvwCook.Items.Add(lvw)
            Next ide

            listViewItemSorter = New ListViewItemComparer
            listViewItemSorter.Order = SortOrder.Descending
            ' One mode per column: the count compares as a number, while the name and ingredient
            ' columns compare as text.
            listViewItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() _
                    {ListViewItemComparer.ComparerMode.Integer, _
                    ListViewItemComparer.ComparerMode.String, _
                    ListViewItemComparer.ComparerMode.String}
            lvwCook.ListViewItemSorter = listViewItemSorter
    End Sub

    Private Sub lvwCook_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwCook.ColumnClick
        ' Order stays descending, so each click sorts the clicked column from high to low.
        listViewItemSorter.Column = e.Column
        lvwCook.Sort()
    End Sub

    ''' <summary>
    ''' Runs on every selection change and reads the dish's ingredients from the database, so it
    ''' lists all of the dish's ingredients, not only the chosen ones.
    ''' </summary>
    Private Sub lvwCook_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles lvwCook.ItemSelectionChanged
        Dim recipe As String
        Dim oda As OleDb.OleDbDataAdapter
        Dim oCon As OleDb.OleDbConnection
        Dim recipeId As Integer
        Dim ShokuzaiID As Integer
        Dim str As String
        Dim I As Integer
        Dim ocmd As OleDb.OleDbCommand
        Dim dt As DataTable
        Dim dv As DataView
        Dim ShokuzaiName As String
        ' The second column holds the dish name, which is both the key into Bikou_Array and the
        ' value used to look up the dish ID.
        recipe = e.Item.SubItems(1).Text
        str = ""

        If (Bikou_Array.ContainsKey(recipe)) Then
            txtBikou.Text = CType(Bikou_Array(recipe), String)
        Else
            txtBikou.Text = ""
        End If

        lblItiran.Text = "「" & recipe & "」に使用できる食材"


        oCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
           "Data Source=" & mdlProperty.MDB_FILE)
        ocmd = oCon.CreateCommand
        oda = New OleDb.OleDbDataAdapter(ocmd)
        dt = New DataTable
        dv = dt.DefaultView

        oCon.Open()

        ocmd.CommandText = "SELECT ID FROM 料理 WHERE 料理 = ?"
        ocmd.Parameters.Clear()
        ocmd.Parameters.AddWithValue("?", recipe)
        recipeId = CInt(ocmd.ExecuteScalar)
        ocmd.Parameters.Clear()

        ocmd.CommandText = "SELECT * FROM 組合せ ORDER BY 食材"
        oda.Fill(dt)

        ' The dish ID is compared here as quoted text.
        dv.RowFilter = "料理 = '" & recipeId & "'"

        For I = 0 To dv.Count - 1
            ShokuzaiID = CInt(dv(I).Item("食材"))
            ocmd.CommandText = "SELECT 名前 FROM 食材 WHERE ID =" & ShokuzaiID
            ShokuzaiName = CType(ocmd.ExecuteScalar, String)
            ' Each ingredient name goes on its own line, in the ingredient ID order from the ORDER
            ' BY.
            str = str & ShokuzaiName & vbCrLf
        Next I

        txtItiran.Text = str


        oCon.Close()

        dv.Dispose()
        dt.Dispose()
        oda.Dispose()
        ocmd.Dispose()
        oCon.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        ' Disposing right after closing means this form instance cannot be shown again.
        Me.Dispose()
    End Sub
End Class

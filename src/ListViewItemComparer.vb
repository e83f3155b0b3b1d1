' Sorts ListView items by the text of one subitem column, comparing them as strings, integers or
' dates according to a per-column mode array, then reverses or cancels the result according to the
' sort order. Setting Column to the column already chosen flips between ascending and descending,
' so assigning the same column again and again alternates the direction.
Imports System
Imports System.Collections
Imports System.Windows.Forms

Public Class ListViewItemComparer
    Implements IComparer

    Private _column As Integer
    Private _order As SortOrder
    Private _mode As ComparerMode
    ''' <summary>
    ''' Indexed by column number; it is set through ColumnModes and read in Compare.
    ''' </summary>
    Private _columnModes() As ComparerMode

    '整列するカラムを設定
    Public Property Column() As Integer
        Get
            Return _column
        End Get
        Set(ByVal Value As Integer)
            ' Reassigning the current column reverses the direction; an order of None is left as
            ' it is.
            If _column = Value Then
                If _order = SortOrder.Ascending Then
                    _order = SortOrder.Descending
                ElseIf _order = SortOrder.Descending Then
                    _order = SortOrder.Ascending
                End If
            End If

            'Columnプロパティに値が設定されたときに列番号を保持するための_columnの値を設定
            _column = Value
        End Set
    End Property

    '整列の方法(昇順、降順)を取得または設定
    Public Property Order() As SortOrder
        Get
            Return _order
        End Get
        Set(ByVal Value As SortOrder)
            _order = Value
        End Set
    End Property

    '並べ替えの方法(文字列、数値、日付)を設定
    Public WriteOnly Property ColumnModes() As ComparerMode()
        Set(ByVal Value As ComparerMode())
            _columnModes = Value
        End Set
    End Property

    'Comparerのクラスインスタンスを生成
    Public Sub New()
        '最初に並べ替える列
        _column = 0
        '昇順で設定
        _order = SortOrder.Ascending
        '文字列
        _mode = ComparerMode.String
    End Sub

    '2つのアイテムを比較
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim returnVal As Integer = 0
        'ListViewItemに型キャスト
        Dim itemX As ListViewItem = DirectCast(x, ListViewItem)
        Dim itemY As ListViewItem = DirectCast(y, ListViewItem)

        '_columnModes列方法を決める
        If Not _columnModes Is Nothing AndAlso _columnModes.Length > _column Then
            _mode = _columnModes(_column)
        End If

        Select Case _mode
            Case ComparerMode.String
                '文字列の場合は型キャスト
                returnVal = [String].Compare(itemX.SubItems(_column).Text, itemY.SubItems(_column).Text)
            Case ComparerMode.Integer
                '数値はInteger
                returnVal = Int32.Parse(itemX.SubItems(_column).Text) - Int32.Parse(itemY.SubItems(_column).Text)
            Case ComparerMode.DateTime
                returnVal = DateTime.Compare(DateTime.Parse(itemX.SubItems(_column).Text), DateTime.Parse(itemY.SubItems(_column).Text))
        End Select

        If _order = SortOrder.Descending Then
            returnVal *= -1
        ElseIf _order = SortOrder.None Then
            ' None makes every pair compare as equal.
            returnVal = 0
        End If
        Compare = returnVal
    End Function

    '並べ替えの方法を決める列挙型
    Enum ComparerMode
        [String]
        [Integer]
        DateTime
    End Enum
End Class

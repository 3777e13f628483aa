''' <summary>
''' Orders ListView rows by the text of one subitem column, as an IComparer. Column, Order and Mode
''' choose the column, the direction and how cell text is parsed, and ColumnModes can give each
''' column its own parse method. Compare parses both cells in the chosen mode and reduces the
''' outcome to -1, 0 or 1. It then negates that for Descending, or forces 0 for None.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

#Region "フィールド等"

    '列番号
    Private _column As Integer
    '並び替える方向
    Private _order As SortOrder
    '並び替える方法
    Private _mode As ComparerMode
    ''' <summary>
    ''' Optional mode for each column index; when it covers the current column, a compare uses it
    ''' instead of Mode.
    ''' </summary>
    Private _columnModes As ComparerMode()

    '比較方法
    Public Enum ComparerMode
        [String]
        [Integer]
        [Long]
        [Double]
        [DateTime]
    End Enum

    ''' <summary>
    ''' Assigning the column already set flips Ascending and Descending, so setting the same column
    ''' repeatedly toggles direction. None is left as it is, and switching to a different column
    ''' keeps the current order.
    ''' </summary>
    Public Property Column() As Integer
        Get
            Return _column
        End Get
        Set(ByVal value As Integer)
            If _column = value Then
                '前回と同じ列が指定された時、ソート方向を逆にする
                If _order = SortOrder.Ascending Then
                    _order = SortOrder.Descending
                ElseIf _order = SortOrder.Descending Then
                    _order = SortOrder.Ascending
                End If
            End If
            _column = value
        End Set
    End Property

    Public Property Order() As SortOrder
        Get
            Return _order
        End Get
        Set(ByVal value As SortOrder)
            _order = value
        End Set
    End Property

    Public Property Mode() As ComparerMode
        Get
            Return _mode
        End Get
        Set(ByVal value As ComparerMode)
            _mode = value
        End Set
    End Property

#End Region

    '新しく追加
    Public WriteOnly Property ColumnModes() As ComparerMode()
        Set(ByVal value As ComparerMode())
            ' Setting Nothing removes the per-column modes, so Mode applies to every column again.
            _columnModes = value
        End Set
    End Property

    'コンストラクタ
    Public Sub New(ByVal col As Integer, ByVal ord As SortOrder, ByVal cmod As ComparerMode)
        '比較する列番号を記憶
        _column = col
        'ソート方法を記憶
        _order = ord
        '比較方法を記憶
        _mode = cmod
    End Sub

    ''' <summary>
    ''' Defaults to the first column, ascending, with string comparison.
    ''' </summary>
    Public Sub New()
        '比較する列番号を記憶
        _column = 0
        'ソート方法を記憶
        _order = SortOrder.Ascending
        '比較方法を記憶
        _mode = ComparerMode.String
    End Sub

    'Compareメソッド
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim returnVal As Double = 0
        '並び替える2つの項目を取得する
        Dim itemx As ListViewItem = CType(x, ListViewItem)
        Dim itemy As ListViewItem = CType(y, ListViewItem)

        '列ごとのComparerModeがセットされている時、列モードを上書き
        ' Only for this compare: a column past the end of the array uses Mode.
        Dim compareMode As ComparerMode = _mode
        If Not _columnModes Is Nothing AndAlso _columnModes.Length > _column Then
            compareMode = _columnModes(_column)
        End If

        Select Case compareMode
            ' String.Compare uses current-culture text rules, so "10" sorts before "9". The
            ' numeric modes exist to order such cells by value.
            Case ComparerMode.String
                '比較する
                returnVal = [String].Compare(itemx.SubItems(_column).Text, _
                    itemy.SubItems(_column).Text)
                Exit Select
            Case ComparerMode.Integer
                '整数に変換する
                Dim ix As Integer = Integer.Parse(itemx.SubItems(_column).Text)
                Dim iy As Integer = Integer.Parse(itemy.SubItems(_column).Text)
                '比較する
                returnVal = ix.CompareTo(iy)
                Exit Select
            Case ComparerMode.Long
                '整数に変換する
                Dim ix As Long = Long.Parse(itemx.SubItems(_column).Text)
                Dim iy As Long = Long.Parse(itemy.SubItems(_column).Text)
                '比較する
                returnVal = ix.CompareTo(iy)
                Exit Select
            Case ComparerMode.Double
                '数値に変換する
                Dim dx As Double = Double.Parse(itemx.SubItems(_column).Text)
                Dim dy As Double = Double.Parse(itemy.SubItems(_column).Text)
                '比較する
                returnVal = dx - dy
                Exit Select
            Case ComparerMode.DateTime
                '日付に変換する
                Dim dateX As DateTime = DateTime.Parse(itemx.SubItems(_column).Text)
                Dim dateY As DateTime = DateTime.Parse(itemy.SubItems(_column).Text)
                'Date.Compareメソッドを使って比較する
                returnVal = Date.Compare(dateX, dateY)
                Exit Select
        End Select

        '結果が0(同じ)でない時は、符号のみにする
        If returnVal > 0 Then
            returnVal = 1
        ElseIf returnVal < 0 Then
            returnVal = -1
        End If

        ' For example, an ascending result of 1 becomes -1 under Descending. Under None every pair
        ' compares equal.
        If _order = SortOrder.Descending Then
            '降順の時は、結果を逆にする
            returnVal = -returnVal
        ElseIf _order = SortOrder.None Then
            returnVal = 0
        End If

        Return CInt(returnVal)
    End Function

End Class

''' <summary>
''' ListViewItemComparer：複数の列をキーにしてListViewItemを並び替える
''' </summary>
''' <remarks></remarks>
Public Class ClsListViewItemComparer
    Implements System.Collections.IComparer

    ''' <summary>
    ''' 並び替える列番号
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private _column As Integer
    ''' <summary>
    ''' Setting the same column again flips Order between Ascending and Descending, and None is left
    ''' as is. Setting a different column keeps the current Order. Example: if column 2 is
    ''' ascending, setting 2 makes it descending, and then setting 3 stays descending.
    ''' </summary>
    Public Property Column() As Integer
        Get
            Return Me._column
        End Get
        Set(ByVal value As Integer)
            If Me._column = value Then
                If Me.Order = System.Windows.Forms.SortOrder.Ascending Then
                    Me.Order = System.Windows.Forms.SortOrder.Descending
                ElseIf Me.Order = System.Windows.Forms.SortOrder.Descending Then
                    Me.Order = System.Windows.Forms.SortOrder.Ascending
                End If
            End If
            Me._column = value
        End Set
    End Property
    ''' <summary>
    ''' 列ごとの並び方モード
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private _columnModes() As ComparerMode
    ''' <summary>
    ''' Modes are indexed by column number. When the array is long enough to cover the current
    ''' column, Compare copies that entry into Mode; otherwise Mode keeps its last value.
    ''' </summary>
    Public WriteOnly Property ColumnModes() As ComparerMode()
        Set(ByVal value As ComparerMode())
            Me._columnModes = value
        End Set
    End Property
    ''' <summary>
    ''' 昇順か降順か
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Order() As System.Windows.Forms.SortOrder

    ''' <summary>
    ''' どのように並び替えるか
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Mode() As ComparerMode

    ''' <summary>
    ''' 並び替えモード 文字列/整数/日付
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ComparerMode As Integer
        [String] = 0
        [Integer] = 1
        DateTime = 2
        FileSize = 3
    End Enum

    ''' <summary>
    ''' コンストラクタ：デフォルトの列番号と並べ方を指定できる
    ''' </summary>
    ''' <param name="col">並び替える列番号</param>
    ''' <param name="ord">昇順か降順か</param>
    ''' <param name="cmod">どのように並び替えるか</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal col As Integer, ByVal ord As System.Windows.Forms.SortOrder, ByVal cmod As ComparerMode)
        ' Writes the field directly, so the toggle in the Column setter does not run during
        ' construction.
        Me._column = col
        Me.Order = ord
        Me.Mode = cmod
    End Sub


    Public Sub New()
        Me._column = 0
        Me.Order = System.Windows.Forms.SortOrder.Ascending
        Me.Mode = ComparerMode.String
    End Sub

    ''' <summary>
    ''' IComparerで必須
    ''' </summary>
    ''' <param name="x"></param>
    ''' <param name="y"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim result As Integer = 0

        ' Both arguments must be ListViewItem; any other type makes CType throw.
        Dim lvi1 As System.Windows.Forms.ListViewItem = CType(x, System.Windows.Forms.ListViewItem)
        Dim lvi2 As System.Windows.Forms.ListViewItem = CType(y, System.Windows.Forms.ListViewItem)
        ' While g_blnSortFlg is True, every pair compares equal, so no ordering is applied.
        If g_blnSortFlg Then Return result

        If Not Me._columnModes Is Nothing AndAlso Me._columnModes.Length > Me._column Then
            ' This overwrites Mode for good, so a later column outside the array reuses the mode
            ' of the last column looked up.
            Me.Mode = Me._columnModes(Me._column)
        End If

        Select Case Me.Mode
            Case ComparerMode.String
                ' Each item must have a subitem at the current column, or the indexer throws. Text
                ' is compared with String.Compare's default culture-sensitive rules.
                result = String.Compare( _
                    lvi1.SubItems(Me._column).Text, _
                    lvi2.SubItems(Me._column).Text)
            Case ComparerMode.Integer
                ' The difference gives the sign: '12' against '5' yields 7, so '12' sorts after
                ' '5'. Text that is not an integer makes Integer.Parse throw.
                result = Integer.Parse( _
                         lvi1.SubItems(Me._column).Text) - _
                         Integer.Parse(lvi2.SubItems(Me._column).Text)
            Case ComparerMode.DateTime
                ' Dates are parsed with the current culture, and text that cannot be parsed
                ' throws.
                result = DateTime.Compare( _
                    DateTime.Parse(lvi1.SubItems(Me._column).Text), _
                    DateTime.Parse(lvi2.SubItems(Me._column).Text))
            ' Sizes are converted through LngChangSize and compared by subtraction, as in the
            ' Integer case.
            Case ComparerMode.FileSize
                ' LngChangSize's result must fit an Integer.
                result = CInt(LngChangSize(lvi1.SubItems(Me._column).Text)) - _
                         CInt(LngChangSize(lvi2.SubItems(Me._column).Text))
        End Select

        ' Descending negates the result, while None makes every pair compare equal.
        If Me.Order = System.Windows.Forms.SortOrder.Descending Then
            result = -result
        ElseIf Me.Order = System.Windows.Forms.SortOrder.None Then
            result = 0
        End If

        Return result
    End Function
End Class

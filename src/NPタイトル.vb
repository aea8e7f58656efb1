' Fills a twelve-column list view from a tab-separated embedded resource and sorts it by whichever
' column header is clicked. The click handler keeps a per-column flag that alternates between
' ascending and descending. Each click installs a new comparer that compares only the clicked
' column's text.
Option Explicit On


Imports System.Collections

Public Class NPタイトル

    'リストビューをクリックされたときに呼び出されます
    Private Sub LV_00_FF_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Static keeps these flags between clicks and each column toggles on its own. The first
        ' click on a column sorts ascending and the second descending, while clicks on other
        ' columns leave its flag unchanged.
        Static lvcolumn(14) As Integer ' 列ごとのソート状態を保存しておくリスト

        ' ▼▼ クリックされた項目でソートします
        If lvcolumn(e.Column) = 0 Then
            ' 作成したソートクラスを格納すただけです。
            Me.ListView1.ListViewItemSorter = New NPタイトル.ListViewItemComparer(e.Column, 0)
            ' クリックされた列を保持 ▼▼
            lvcolumn(e.Column) = 1
        Else
            ' 作成したソートクラスを格納すただけです。
            Me.ListView1.ListViewItemSorter = New NPタイトル.ListViewItemComparer(e.Column, 1)
            ' クリックされた列を保持 ▼▼
            lvcolumn(e.Column) = 0
        End If

    End Sub

    Private Sub NPタイトル_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Items() As String      '配列を宣言
        Dim line1 As String        'ヘッダー情報

        ListView1.View = View.Details
        ListView1.Columns.Add("シートNo", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("タイトル", 290, HorizontalAlignment.Left)
        ListView1.Columns.Add("メニュー bitmap タイトル (ゲームリスト表示用)", 290, HorizontalAlignment.Left)
        ListView1.Columns.Add("ゲームコード", 90, HorizontalAlignment.Left)
        ListView1.Columns.Add("メーカー", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("ジャンル", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("F", 30, HorizontalAlignment.Left)
        ListView1.Columns.Add("B", 30, HorizontalAlignment.Left)
        ListView1.Columns.Add("最終価格", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("書換開始日", 80, HorizontalAlignment.Left)
        ListView1.Columns.Add("商品番号", 60, HorizontalAlignment.Left)
        ListView1.Columns.Add("備考", 60, HorizontalAlignment.Left)

        Dim sr As New System.IO.StringReader(My.Resources.GBM_NPタイトル)

        ' The first line is the header and is discarded; if the resource is empty, line1 stays
        ' Nothing and the loop never runs.
        line1 = sr.ReadLine()       'ヘッダー情報読み込み
        line1 = sr.ReadLine()       'データの先頭まで行を進める
        While Not IsNothing(line1)
            Items = line1.Split(vbTab)                              '配列に読み込んだ行データを分割してコピー
            ' Each data line must hold at least twelve tab-separated fields, or Items(11) throws;
            ' any fields beyond the twelfth are dropped.
            Dim lvi As New ListViewItem(New String() {Items(0), Items(1), Items(2), Items(3), Items(4), Items(5), Items(6), Items(7), Items(8), Items(9), Items(10), Items(11)})
            ListView1.Items.Add(lvi)    'ListView1にデータを格納
            line1 = sr.ReadLine()       '次の行へ進める
        End While
        sr.Close()
    End Sub

    Public Class ListViewItemComparer
        Implements IComparer

        Dim col As Integer = 0                              ' ソート対象のカラム
        Dim sort As Integer = 0                             ' スコート方向（昇順:0, 降順: other）

        ''' <summary>
        ''' With no arguments the comparer sorts column 0 ascending.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(column As Integer, sortflg As Integer)
            col = column
            sort = sortflg
        End Sub

        Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
            Dim retval As Integer
            If sort = 0 Then
                ' Values are compared as text, so numbers sort character by character and "10"
                ' comes before "9"; the descending branch negates the same result.
                retval = [String].Compare(CType(x, ListViewItem).SubItems(col).Text,
                                   CType(y, ListViewItem).SubItems(col).Text)
            Else
                retval = -[String].Compare(CType(x, ListViewItem).SubItems(col).Text,
                                   CType(y, ListViewItem).SubItems(col).Text)

            End If
            Return retval
        End Function

    End Class

End Class

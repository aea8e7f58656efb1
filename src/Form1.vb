' Holds the form's state as fields only: a byte buffer plus three parallel groups of title, ROM
' and RAM size, RAM type, header sum and extension settings, one group per name prefix.
Imports System.Threading.Thread
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim 初期設定完了 As Integer

    ''' <summary>
    ''' Declared without bounds, so the array stays Nothing until code assigns it.
    ''' </summary>
    Dim GB_FILE_CONB() As Byte
    ''ビットマップ　壁紙

    'INIファイル用

    Private MMM01_ROM_TITLE As String
    Private MMM01_ROM_SIZE As Integer
    Private MMM01_RAM_SIZE As Integer
    Private MMM01_RAM_TYPE As String
    Private MMM01_HEAD_SUM As Integer
    Private MMM01_拡張子 As String

    Private MBC6_ROM_TITLE As String
    Private MBC6_ROM_SIZE As Integer
    Private MBC6_RAM_SIZE As Integer
    Private MBC6_RAM_TYPE As String
    Private MBC6_HEAD_SUM As Integer
    Private MBC6_拡張子 As String

    Private MBC17_ROM_TITLE As String
    ''' <summary>
    ''' Only the MBC17 group has an MBC number; otherwise the three groups share one layout.
    ''' </summary>
    Private MBC17_MBC As Integer
    Private MBC17_ROM_SIZE As Integer
    Private MBC17_RAM_SIZE As Integer
    Private MBC17_RAM_TYPE As String
    Private MBC17_HEAD_SUM As Integer
    Private MBC17_拡張子 As String

    'components 変数はフォームのコンポーネントの一覧を保持します。
    Private components As System.ComponentModel.IContainer

End Class

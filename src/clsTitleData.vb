Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Imaging

''' <summary>
''' Plain settings holder without validation; until set, Value and FontName stay Nothing, sizes
''' and coordinates 0, VerticalWriting False.
''' </summary>
Public Class clsTitleData
    Public Property Value As String       ' 文字列
    Public Property CenterX As Single     ' 表示する範囲の中央X座標(PictureBoxの座標)
    Public Property CenterY As Single     ' 表示する範囲の中央Y座標(PictureBoxの座標) 20160530 追Ｓ
    Public Property FontName As String    ' フォント名
    Public Property FontSize As Single    ' フォントサイズ
    ''' <summary>
    ''' FontStyle is a flags enum, so styles combine with Or; unset means Regular.
    ''' </summary>
    Public Property FontStyle As System.Drawing.FontStyle        'フォントのスタイル
    Public Property VerticalWriting As Boolean   '縦書き

    'これより以下は追加した内容　20170125
    Public Property StartPoint_Ver As Single '書込みを開始するX座標（原点からの値）　※書く文字列の頭上ではない
    Public Property StartPoint_Hor As Single '書込みを開始するY座標（原点からの値）　※書く文字列の左端ではない
    'ここまで 20170125 追Ｅ

End Class

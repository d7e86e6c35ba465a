' Form-level state for the Form1 window: a private byte array and two private Boolean flags.
Imports System.Runtime.InteropServices     'DLL
Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '*****************************************************************************
    '初期設定
    '*****************************************************************************

    Private SFM_FILE_CONB() As Byte          'ベース用SFメモリ
    ''' <summary>
    ''' Boolean fields start False until set.
    ''' </summary>
    Private カセット認識エラー As Boolean      'カセット認識エラー

    Private サムNG As Boolean                 'サムチェックNG

    ''' <summary>
    ''' Designer component container; it holds Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
End Namespace

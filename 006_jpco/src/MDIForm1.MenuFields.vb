' Declares the event-bearing controls of MDIForm1, a partial class deriving from SuperLinks. These
' are menu items for undo, redo and part selection, plus Button fields grouped under regions named
' after menu paths and container button groups. Many regions are empty and serve only as labels.
' Every field is WithEvents, so a method in any part of the class can handle its events through a
' Handles clause, and assigning a new object to a field moves those handlers to it. Option Strict
' Off permits late binding and implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Partial Public Class MDIForm1
	Inherits SuperLinks
#Region "メインメニュー|ファイル|印刷"
#End Region
#Region "メインメニュー|表示|ツールバー"
#End Region
#Region "ステータスバー"
#End Region
#Region "メインメニュー|データ|余白"
#End Region
#Region "メインメニュー|データ|定規・グリッドに配置"
#End Region
#Region "メインメニュー|表示|ツールバー"
#End Region
#Region "メインメニュー|部品選択メニュー"
	''' <summary>
	''' Public, so code outside the form can read or replace this item, and replacing it detaches
	''' Handles-bound handlers from the old item.
	''' </summary>
	Public WithEvents mnuSelParts As MenuItem
#End Region
#Region "メインメニュー|パート作成時メニュー"
#End Region
#Region "メインメニュー|ファイル|新規作成"
#End Region
#Region "メインメニュー|ファイル|開く"
#End Region
#Region "メインメニュー|表示|ツールバー"
#End Region
#Region "メインメニュー|編集|元に戻す"
	Public WithEvents mnuUndo As MenuItem
#End Region
#Region "メインメニュー|編集|やり直し"
	Public WithEvents mnuRedo As MenuItem
#End Region
#Region "メインメニュー|表示|色を消す"
#End Region
#Region "メインメニュー|表示|DB接続"
#End Region
#Region "コンテナ　新規作成ボタン対応"
#End Region
#Region "コンテナ　部品ボタン対応"
	Public WithEvents selTop1_2 As System.Windows.Forms.Button
	Public WithEvents selTop1_1 As System.Windows.Forms.Button
	Public WithEvents selTop3 As System.Windows.Forms.Button
	Public WithEvents selTop2 As System.Windows.Forms.Button
	Public WithEvents selTop1 As System.Windows.Forms.Button
	Public WithEvents selTop1_3 As System.Windows.Forms.Button
	Public WithEvents selTop1_4 As System.Windows.Forms.Button
	Public WithEvents selTop1_5 As System.Windows.Forms.Button
#End Region
#Region "コンテナ　作成時ボタン対応"
#End Region
#Region "コンテナ　部品ボタン対応2"
	Public WithEvents selTop2_8 As System.Windows.Forms.Button
	Public WithEvents selTop2_7 As System.Windows.Forms.Button
	Public WithEvents selTop2_6 As System.Windows.Forms.Button
	Public WithEvents selTop2_5 As System.Windows.Forms.Button
	Public WithEvents selTop2_4 As System.Windows.Forms.Button
	Public WithEvents selTop2_3 As System.Windows.Forms.Button
	Public WithEvents selTop2_2 As System.Windows.Forms.Button
	Public WithEvents selTop2_1 As System.Windows.Forms.Button
#End Region
#Region "コンテナ　部品ボタン対応3"
	Public WithEvents selTop3_7 As System.Windows.Forms.Button
	Public WithEvents selTop3_6 As System.Windows.Forms.Button
	Public WithEvents selTop3_5 As System.Windows.Forms.Button
	Public WithEvents selTop3_4 As System.Windows.Forms.Button
	Public WithEvents selTop3_3 As System.Windows.Forms.Button
	Public WithEvents selTop3_2 As System.Windows.Forms.Button
	Public WithEvents selTop3_1 As System.Windows.Forms.Button
	Public WithEvents selTop3_10 As System.Windows.Forms.Button
	Public WithEvents selTop3_9 As System.Windows.Forms.Button
	''' <summary>
	''' The field name, not the enclosing region, identifies the button, so selTop1_6 and selTop1_7
	''' sit here among the selTop3 buttons.
	''' </summary>
	Public WithEvents selTop1_7 As System.Windows.Forms.Button
	Public WithEvents selTop1_6 As System.Windows.Forms.Button
	Public WithEvents selTop3_8 As System.Windows.Forms.Button
	Public WithEvents selTop0 As System.Windows.Forms.Button

#End Region
End Class

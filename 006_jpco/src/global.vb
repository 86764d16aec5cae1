''' <summary>
''' Collects the shared constants and process-wide state of a drawing program. These include field
''' indices into the part table, two-letter part type codes, paper template sizes and line cap
''' codes, plus many Shared fields that any code can read or write. The part table is a
''' two-dimensional Object array held in strDef.Def: the first index picks a field (type code,
''' coordinates, colours, text and so on) and the second picks a node, and one drawn part can span
''' several consecutive nodes. strDef finds the bounding corners of the non-header nodes and can
''' append one part, with its follow-on nodes, taken from another table. chkPartsCategory maps a
''' single type code to a coarse category string. Every member is Shared or Const, so every caller
''' in the process sees the same values.
''' </summary>
Public Class [global]
#Region "定数"
    ''' <summary>
    ''' fChild and bHover use this as their upper bound, so each has six slots, indices 0 to 5.
    ''' </summary>
    Public Const MAX_MDIChild As Integer = 5

    ' タイトル定義
    Public Const SYSTITLE As String = "SUPERLinks Ver3.52"
    Public Const SYSVER As String = "3.52"

    ' 各種定性数
    Public Const WIDTH_SELPOINT As Integer = 10

    ' 部屋定数
    Public Const PIXEL_ROOM As Integer = 72

    ' その他
    Public Const MAX_UNDO As Integer = 10

    ''' <summary>
    ''' Both paths begin with a backslash, so they join directly onto a base folder path that has no
    ''' trailing separator; the first names a folder and the second a text file.
    ''' </summary>
    Public Const PATH_TEXTURE As String = "\images\模様" ' parts格納先フォルダ
    Public Const FILE_TEXT As String = "\Data\InpList.txt" ' parts格納先フォルダ

    Public Const dPassword As String = "<password>"

    'ｼｽﾃﾑの作動領域を定義する
    Public Shared curCbus As Integer

    Public Shared DrawRect As Rectangle

#End Region

#Region "環境定数"
    '２０バイトパーツテーブル
    Public Const V1_MAX_DEFNODE As Int16 = 37 ' V1のパーツテーブルｻｲｽﾞ
    ''' <summary>
    ''' The V1_ constants index the older part table, whose size V1_MAX_DEFNODE gives as 37; slots 0
    ''' to 2 hold type, group and in-group sequence, the same as TBL_TYPE to TBL_GSEQNO.
    ''' </summary>
    Public Const V1_TYPE As Int16 = 0 ' パーツ種類
    Public Const V1_GROUP As Int16 = 1 ' パーツグループ
    Public Const V1_GSEQNO As Int16 = 2 ' グループ内シーケンスNo.

    '△△△ｼｰﾄ部----------------------------------------------------------------
    Public Const V1_SZ_PAPER As Int16 = 1 ' 用紙ｻｲｽﾞ
    ''' <summary>
    ''' For a header node, slots 1 to 4 carry paper size, orientation, width and height, overlapping
    ''' the group and coordinate slots that other node types use at the same indices.
    ''' </summary>
    Public Const V1_SZ_ORIENT As Int16 = 2 ' 方向 1:縦 ２：横
    Public Const V1_SZ_WIDTH As Int16 = 3 ' 用紙の幅
    Public Const V1_SZ_HEIGHT As Int16 = 4 ' 用紙の高さ

    '△△△汎用(SZ,WD,PI)--------------------------------------------------------
    Public Const V1_STARTX As Int16 = 3 ' 図形開始位置
    Public Const V1_STARTY As Int16 = 4 ' 図形開始位置
    Public Const V1_STOPX As Int16 = 5 ' 図形終了位置
    Public Const V1_STOPY As Int16 = 6 ' 図形終了位置

    ''' <summary>
    ''' Slots 3 to 14 match the TBL_ layout index for index, so figure, rect and sub-rect
    ''' coordinates sit at the same positions in both tables.
    ''' </summary>
    Public Const V1_RC_STARTX As Int16 = 7 ' rect開始位置
    Public Const V1_RC_STARTY As Int16 = 8 ' rect開始位置
    Public Const V1_RC_STOPX As Int16 = 9 ' rect終了位置
    Public Const V1_RC_STOPY As Int16 = 10 ' rect終了位置
    Public Const V1_SUB_STARTX As Int16 = 11 ' rect開始位置
    Public Const V1_SUB_STARTY As Int16 = 12 ' rect開始位置
    Public Const V1_SUB_STOPX As Int16 = 13 ' rect終了位置
    Public Const V1_SUB_STOPY As Int16 = 14 ' rect終了位置
    Public Const V1_XY_STARTX As Int16 = 15 ' 部屋座標開始位置
    Public Const V1_XY_STARTY As Int16 = 16 ' 部屋座標開始位置
    Public Const V1_XY_STOPX As Int16 = 17 ' 部屋座標終了位置
    Public Const V1_XY_STOPY As Int16 = 18 ' 部屋座標終了位置

    ''' <summary>
    ''' Several V1_ indices share a value: 15 is map line width, text boldness and room X start at
    ''' once. The node's type code decides which meaning applies, so a slot has to be read through
    ''' the constant for that type.
    ''' </summary>
    Public Const V1_MAP_WIDTH As Int16 = 15 ' MGの線の幅
    Public Const V1_TX_FBOLD As Int16 = 15 ' 文字太さ
    Public Const V1_TX_FITAL As Int16 = 16 ' イタリック(L or R)
    Public Const V1_TX_POS As Int16 = 17 ' 文字の位置 
    Public Const V1_FILL_STYLE As Int16 = 18 ' rect塗りパターン
    Public Const V1_SRANT As Int16 = 19 ' 回転角度
    Public Const V1_TX_FSIZE As Int16 = 20 ' 文字大きさ
    Public Const V1_BORDER_STYLE As Int16 = 17 ' 実践種類
    Public Const V1_BORDER_WIDTH As Int16 = 21 ' 実践サイズ
    Public Const V1_DSP_WALL As Int16 = 22 ' 壁表示
    Public Const V1_DSP_NAME As Int16 = 23 ' 部屋名表示
    Public Const V1_DSP_SCAL As Int16 = 18 ' スケール表示
    ''' <summary>
    ''' Foreground colour slots 22 to 24 coincide with V1_DSP_WALL and V1_DSP_NAME, another case
    ''' where the part type selects the meaning.
    ''' </summary>
    Public Const V1_R_FORE As Int16 = 22 ' 前景RGB
    Public Const V1_G_FORE As Int16 = 23 ' 前景RGB
    Public Const V1_B_FORE As Int16 = 24 ' 前景RGB
    Public Const V1_R_BACK As Int16 = 25 ' 背景RGB
    Public Const V1_G_BACK As Int16 = 26 ' 背景RGB
    Public Const V1_B_BACK As Int16 = 27 ' 背景RGB
    Public Const V1_R_LINE As Int16 = 28 ' 線ARGB
    Public Const V1_G_LINE As Int16 = 29 ' 線ARGB
    Public Const V1_B_LINE As Int16 = 30 ' 線ARGB

    ''' <summary>
    ''' Slots 31 to 34 are reused by type: rounded-corner values for rects, two control points for
    ''' curves, an X and Y offset for Bezier parts, and the circle pair.
    ''' </summary>
    Public Const V1_RND_LU As Int16 = 31 ' rect四隅指定値
    Public Const V1_RND_LD As Int16 = 32 ' rect四隅指定値
    Public Const V1_RND_RD As Int16 = 33 ' rect四隅指定値
    Public Const V1_RND_RU As Int16 = 34 ' rect四隅指定値

    Public Const V1_CR_X1 As Int16 = 31 ' 調整ポイント
    Public Const V1_CR_Y1 As Int16 = 32 ' 調整ポイント
    Public Const V1_CR_X2 As Int16 = 33 ' 調整ポイント
    Public Const V1_CR_Y2 As Int16 = 34 ' 調整ポイント
    Public Const V1_CI_X As Int16 = 31 ' 利用しないデータ
    Public Const V1_CI_Y As Int16 = 32 ' 利用しないデータ
    Public Const V1_BEZ_X As Int16 = 31 ' ベジェｵﾌｾｯﾄ位置
    Public Const V1_BEZ_Y As Int16 = 32 ' ベジェｵﾌｾｯﾄ位置

    ''' <summary>
    ''' Wall width, half width and scale width fall on 33 and 34, the same slots as the last
    ''' rounded-corner and control-point values above.
    ''' </summary>
    Public Const V1_WALL_WIDTH As Int16 = 33 ' MGの線の幅
    Public Const V1_HGEN_WIDTH As Int16 = 34 ' 幅弱
    Public Const V1_SC_WIDTH As Int16 = 34 ' スケールの幅

    ''' <summary>
    ''' Text parts keep font name and string in the last two slots, 35 and 36, the same indices
    ''' TBL_TX_FNAME and TBL_TX_TEXT use, while picture parts keep file name and size there.
    ''' </summary>
    Public Const V1_TX_FNAME As Int16 = 35 ' フォント種類
    Public Const V1_TX_TEXT As Int16 = 36 ' 文字

    Public Const V1_PI_FNAME As Int16 = 35 ' 図面ファイル名
    Public Const V1_PI_FSIZE As Int16 = 36 ' ファイルサイズ(KB)

#End Region

#Region "パーツテーブル定数"

    '４１バイトパーツテーブル
    Public Const MAX_DEFNODE20 As Integer = 41 ' ﾊﾟｰﾂﾃｰﾌﾞﾙｻｲｽﾞ
    '４５バイトパーツテーブル
    Public Const MAX_DEFNODE22 As Integer = 45 ' ﾊﾟｰﾂﾃｰﾌﾞﾙｻｲｽﾞ
    '６０バイトパーツテーブル
    Public Const MAX_DEFNODE As Integer = 60 ' ﾊﾟｰﾂﾃｰﾌﾞﾙｻｲｽﾞ

    '共通定数
    Public Const TBL_TYPE As Integer = 0 ' パーツ種類
    ''' <summary>
    ''' With MAX_DEFNODE at 60, strDef sizes the field dimension 0 to 60, so every TBL_ index up to
    ''' TBL_DBCOL_CHK at 59 has a slot. The TBL_TYPE field is a string whose characters 2 and 3 hold
    ''' the two-letter PARTS_ code.
    ''' </summary>
    Public Const TBL_GROUP As Integer = 1 ' パーツグループ
    Public Const TBL_GSEQNO As Integer = 2 ' グループ内シーケンスNo.

    ''' <summary>
    ''' Fields 3 to 6 are what strDef.startPos and endPos scan, taking the least and greatest of
    ''' both X fields and of both Y fields per node.
    ''' </summary>
    Public Const TBL_STARTX As Integer = 3 ' 図形開始位置
    Public Const TBL_STARTY As Integer = 4 ' 図形開始位置
    Public Const TBL_STOPX As Integer = 5 ' 図形終了位置
    Public Const TBL_STOPY As Integer = 6 ' 図形終了位置

    Public Const TBL_RC_STARTX As Integer = 7 ' rect開始位置
    Public Const TBL_RC_STARTY As Integer = 8 ' rect開始位置
    Public Const TBL_RC_STOPX As Integer = 9 ' rect終了位置
    Public Const TBL_RC_STOPY As Integer = 10 ' rect終了位置
    Public Const TBL_SUB_STARTX As Integer = 11 ' rect開始位置
    Public Const TBL_SUB_STARTY As Integer = 12 ' rect開始位置
    Public Const TBL_SUB_STOPX As Integer = 13 ' rect終了位置
    Public Const TBL_SUB_STOPY As Integer = 14 ' rect終了位置

    ''' <summary>
    ''' From index 15 on, this layout diverges from V1_: rotation moves from 19 to 16, border width
    ''' from 21 to 18 and back colour from 25-27 to 19-21. The same field therefore sits at a
    ''' different position in each table.
    ''' </summary>
    Public Const TBL_FIX_SW As Integer = 15 ' 編集修正（画像とマップで使用）
    Public Const TBL_SRANT As Integer = 16 ' 回転角度
    Public Const TBL_BORDER_STYLE As Integer = 17 ' 実践種類
    Public Const TBL_BORDER_WIDTH As Integer = 18 ' 実践サイズ
    Public Const TBL_R_BACK As Integer = 19 ' 背景RGB
    Public Const TBL_G_BACK As Integer = 20 ' 背景RGB
    Public Const TBL_B_BACK As Integer = 21 ' 背景RGB
    Public Const TBL_R_LINE As Integer = 22 ' 線ARGB
    Public Const TBL_G_LINE As Integer = 23 ' 線ARGB
    Public Const TBL_B_LINE As Integer = 24 ' 線ARGB
    Public Const TBL_FILL_STYLE As Integer = 25 ' rect塗りパターン
    Public Const TBL_RATIOX As Integer = 26 ' RECT縮尺ｴﾘｱの横のｻｲｽﾞ
    Public Const TBL_RATIOY As Integer = 27 ' RECT縮尺ｴﾘｱの縦のｻｲｽﾞ

    ''' <summary>
    ''' strDef.setDef compares this field with the head part's type when it collects the follow-on
    ''' nodes of a room or map sheet.
    ''' </summary>
    Public Const TBL_TYPE2 As Integer = 41 ' パーツ種別
    Public Const TBL_FILL As Integer = 42 ' 塗段
    Public Const TBL_GROUPON As Integer = 43 ' グループの場合のON/OFF
    Public Const TBL_DBNAME As Integer = 44 ' 部屋ポインターのDB名
    Public Const TBL_DBKEY1 As Integer = 45 ' 部屋ポインターのDBキー1
    Public Const TBL_DBKEY2 As Integer = 46 ' 部屋ポインターのDBキー2
    Public Const TBL_DBCOL As Integer = 47 ' 部屋ポインターの位置
    Public Const TBL_DBFORMAT As Integer = 48 ' 部屋ポインターの書式
    Public Const TBL_TG_STYLXXXX As Integer = 49 ' TG芳
    ''' <summary>
    ''' Four corner points occupy 50 to 57 as consecutive X, Y pairs.
    ''' </summary>
    Public Const TBL_POS1_X As Integer = 50 ' 位置１のX座標
    Public Const TBL_POS1_Y As Integer = 51 ' 位置１のY座標
    Public Const TBL_POS2_X As Integer = 52 ' 位置2のX座標
    Public Const TBL_POS2_Y As Integer = 53 ' 位置2のY座標
    Public Const TBL_POS3_X As Integer = 54 ' 位置3のX座標
    Public Const TBL_POS3_Y As Integer = 55 ' 位置3のY座標
    Public Const TBL_POS4_X As Integer = 56 ' 位置4のX座標
    Public Const TBL_POS4_Y As Integer = 57 ' 位置4のY座標
    Public Const TBL_TEXTURE As Integer = 58 ' パターン模様名
    Public Const TBL_DBCOL_CHK As Integer = 59 ' DB検索値使用有無

    ''' +++++++++++++' 用紙ｻｲｽﾞ'+++++++++++++
    ' DEFNODE(SZ) 付随パラメータ SZ=21
    Public Const TBL_SZ_PAPER As Integer = 1 ' 用紙ｻｲｽﾞ
    ''' <summary>
    ''' For the header node (type SZ), fields 1 to 6 hold paper size, orientation and four margins
    ''' instead of group, sequence and coordinates. This is why startPos and endPos skip SZ nodes.
    ''' </summary>
    Public Const TBL_SZ_ORIENT As Integer = 2 ' 方向 1:縦 ２：横
    Public Const TBL_SZ_MGNTOP As Integer = 3 ' 印刷上位置
    Public Const TBL_SZ_MGNLEFT As Integer = 4 ' 印刷左位置
    Public Const TBL_SZ_MGNRIGHT As Integer = 5 ' 印刷右位置
    Public Const TBL_SZ_MGNBOTTOM As Integer = 6 ' 印刷下位置
    Public Const TBL_SZ_DSPNAME As Integer = 10 ' 文字表示 0:ON 1:OFF
    Public Const TBL_SZ_DSPSCALE As Integer = 11 ' スケール表示 0:ON 1:OFF
    ''' <summary>
    ''' The header keeps wall colour in 12 to 14, where other nodes keep sub-rect coordinates.
    ''' </summary>
    Public Const TBL_SZ_R_WALL As Integer = 12 ' 赤 部屋壁のｶﾗｰ
    Public Const TBL_SZ_G_WALL As Integer = 13 ' 緑 部屋壁のｶﾗｰ
    Public Const TBL_SZ_B_WALL As Integer = 14 ' 青 部屋壁のｶﾗｰ

    ''' +++++++++++++' ﾏｯプシート、ルームシートの汎用'+++++++++++++
    ' DEFNODE(RM/MP) 付随パラメータ RM=35 MP=35 WL=35
    Public Const TBL_XY_TOCHI As Integer = 28 '長押ﾓｰﾄﾞ
    ''' <summary>
    ''' Index 28 carries five names across part types: room long-press mode, TG ratio mode, pole
    ''' choice, curve active flag and vertical text setting. Its meaning depends on the node's type
    ''' code.
    ''' </summary>
    Public Const TBL_TG_RATIO_FIX As Integer = 28 ' TG0用 : TG 縮尺ﾓｰﾄﾞ値 1:広 2:広でも狭
    Public Const TBL_POLL As Integer = 28 ' ListBox- 電柱/ポールの選択
    Public Const TBL_COLOR_OFF As Integer = 29 ' 電柱/ポールの色で未選択時の色を表示する機能
    ' TG用
    Public Const TBL_TG_STYL1 As Integer = 44 ' TG用 : x_xx^ TG指定値
    ''' <summary>
    ''' Indices 44 and 45 collide in the same way with TBL_DBNAME and TBL_DBKEY1, and TBL_RM_CONN at
    ''' 49 shares its slot with TBL_TG_STYLXXXX.
    ''' </summary>
    Public Const TBL_TG_STYL2 As Integer = 45 ' TG用 :_xx_x <<芳>>ﾍｯﾀﾞｰ２
    Public Const TBL_RM_KIND As Integer = 44 ' 部屋の種別
    Public Const TBL_XY_SEQ As Integer = 44 ' 部屋座標のシーケンスNo.
    Public Const TBL_RM_CONN As Integer = 49 ' ルーム接続ﾎﾟｲﾝﾀｰ

    ''' +++++++++++++' 曲線、円'+++++++++++++
    ' DEFNODE(CR) 付随パラメータ
    Public Const TBL_CR_KBN As Integer = 28 ' 0; パッシブ 1; アクティブ
    ''' <summary>
    ''' Curve control points sit at 30 to 33 here, one slot lower than the V1_CR_ indices 31 to 34.
    ''' </summary>
    Public Const TBL_CR_X1 As Integer = 30 ' 調整ポイント
    Public Const TBL_CR_Y1 As Integer = 31 ' 調整ポイント
    Public Const TBL_CR_X2 As Integer = 32 ' 調整ポイント
    Public Const TBL_CR_Y2 As Integer = 33 ' 調整ポイント
    Public Const TBL_CI_X As Integer = 30 ' 利用しないデータ
    Public Const TBL_CI_Y As Integer = 31 ' 利用しないデータ

    ''' +++++++++++++' 線、実践'+++++++++++++
    ' DEFNODE(LI) 付随パラメータ
    Public Const TBL_R_FORE As Integer = 30 ' 前景RGB
    ''' <summary>
    ''' Foreground colour moves from V1_ slots 22-24 to 30-32, slots that picture, scale and curve
    ''' nodes also use for their own data.
    ''' </summary>
    Public Const TBL_G_FORE As Integer = 31 ' 前景RGB
    Public Const TBL_B_FORE As Integer = 32 ' 前景RGB

    ''' +++++++++++++' 下り階段部'+++++++++++++
    ' DEFNODE(DN) 付随パラメータ DN=37 JR=37 用
    Public Const TBL_MAP_WIDTH As Integer = 30 ' 下り階段幅

    ''' +++++++++++++' 背景部'+++++++++++++
    ' DEFNODE(PI) 付随パラメータ
    Public Const TBL_PI_FNAME As Integer = 30 ' 背景画像名
    Public Const TBL_PI_FSIZE As Integer = 31 ' 背景画像ファイルサイズ(KB)

    ''' +++++++++++++' スケール'+++++++++++++
    ' DEFNODE(SC) 付随パラメータ
    Public Const TBL_DSP_SCAL As Integer = 30 ' スケール表示大きさ
    Public Const TBL_DSP_WALL As Integer = 31 ' スケール壁表示
    Public Const TBL_DSP_NAME As Integer = 32 ' スケール名表示
    Public Const TBL_WALL_WIDTH As Integer = 33 ' スケール線の幅
    Public Const TBL_HGEN_WIDTH As Integer = 34 ' スケール幅弱（実践の補助線）
    ''' <summary>
    ''' Text attribute shares 33 with TBL_WALL_WIDTH and TBL_CR_Y2, and text size shares 34 with
    ''' TBL_HGEN_WIDTH.
    ''' </summary>
    Public Const TBL_TX_ATTR As Integer = 33 ' 属性 0 横文字 1 縦文字
    Public Const TBL_TX_TATE As Integer = 28 ' 縦方向ｾｯﾄWG用
    Public Const TBL_TX_FSIZE As Integer = 34 ' 文字大きさ
    Public Const TBL_TX_FNAME As Integer = 35 ' フォント種類
    Public Const TBL_TX_TEXT As Integer = 36 ' 文字列
    ''' <summary>
    ''' Rounded-corner values move from V1_ slots 31-34 to 37-40.
    ''' </summary>
    Public Const TBL_RND_LU As Integer = 37 ' rect 左上値
    Public Const TBL_RND_LD As Integer = 38 ' rect 左下値
    Public Const TBL_RND_RD As Integer = 39 ' rect 右下値
    Public Const TBL_RND_RU As Integer = 40 ' rect 右上値
    Public Const TBL_BEZ_X As Integer = 31 ' ベジェオフセット位置
    Public Const TBL_BEZ_Y As Integer = 32 ' ベジェオフセット位置


    '' スケールの幅
    Public Const TBL_SC_WIDTH As Integer = 31 ' スケール線の幅

    ''' <summary>
    ''' The flip flags and insert position reuse 37 to 40, the rounded-corner slots, so one node
    ''' cannot hold both sets of values.
    ''' </summary>
    Public Const TBL_V_REV As Integer = 37 ' 水平反転
    Public Const TBL_H_REV As Integer = 38 ' 垂直反転
    Public Const TBL_INSPOSX As Integer = 39 ' 挿入位置（部屋配置）
    Public Const TBL_INSPOSY As Integer = 40 ' 挿入位置（部屋配置）
    Public Const TBL_WALL_FREE As Integer = 47 ' 壁個別設定ON/OFF
    Public Const TBL_WALL_FREE_WIDTH As Integer = 48 ' 壁幅（個別設定時）

    ''' <summary>
    ''' The script flag shares 36 with TBL_TX_TEXT and is read as 0 or 1 for nodes of its own type.
    ''' </summary>
    Public Const TBL_JS_KBN As Integer = 36 ' Javascript区分
    ' 0 Javascriptを組込まない
    ' 1 Javascriptを組込む

#End Region

    'ﾊﾟｰﾂﾃｰﾌﾞﾙタイプ定数定数
    Public Const PARTS_HEADER As String = "SZ" '  0 の部分  ----------------------------------
    ''' <summary>
    ''' Each code is compared with characters 2 and 3 of a node's TBL_TYPE string, both in strDef
    ''' and in chkPartsCategory. SZ marks the paper header node, which the bounding properties
    ''' ignore.
    ''' </summary>
    Public Const PARTS_ROOM As String = "RM" '  0 の部分  ----------------------------------
    Public Const PARTS_MAP As String = "MP" '  1 の部分  ----------------------------------
    Public Const PARTS_PICT As String = "PI" '  1 の部分  ----------------------------------
    Public Const PARTS_TEXT As String = "TX" '  1 の部分  ----------------------------------
    Public Const PARTS_LINE As String = "LI" '  1 の部分  ----------------------------------
    Public Const PARTS_RECT As String = "RC" '  1 の部分  ----------------------------------
    Public Const PARTS_CIRCLE As String = "CI" '  1 の部分  ----------------------------------
    Public Const PARTS_CURVE As String = "CR" '  1 の部分  ----------------------------------
    Public Const PARTS_ZIGZAG As String = "ZG" '  1 の部分  ----------------------------------
    Public Const PARTS_RHAND As String = "HD" '  1 の部分  ----------------------------------
    Public Const PARTS_POLL As String = "PL" '  1 の部分  ----------------------------------
    Public Const PARTS_WALL As String = "WL" '  1 の部分  ----------------------------------
    Public Const PARTS_MAPDN As String = "DN" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPJR As String = "JR" '  1 の部分  ----------------------------------
    Public Const PARTS_MAPRV As String = "RV" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPRD As String = "RD" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPRH As String = "RH" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPST As String = "ST" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPTN As String = "TN" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPBR As String = "BR" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPMN As String = "MN" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPRDS As String = "RS" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPRDZ As String = "RZ" '  2 の部分  ----------------------------------
    Public Const PARTS_MAPRT As String = "RT" '  2 の部分  ----------------------------------
    Public Const PARTS_WIND As String = "WD" '  2 の部分  ----------------------------------
    Public Const PARTS_SCALE As String = "SC" '  2 の部分  ----------------------------------
    Public Const PARTS_HOI As String = "HO" '  2 の部分  ----------------------------------
    Public Const PARTS_MARK As String = "MK" '  2 の部分  ----------------------------------
    Public Const PARTS_WALLW As String = "WW" '  2 の部分  ----------------------------------
    Public Const PARTS_HEYA As String = "XY" '  2 の部分  ----------------------------------
    Public Const PARTS_TG As String = "TG" '  2 の部分  ----------------------------------
    ' 追加要望 +++++++++++++++++++++++++++++++++++++++++++
    Public Const PARTS_JS As String = "JS" '  2 の部分  ----------------------------------

    Public Const PARTS_BW As String = "BW" ' 2 width
    Public Const PARTS_RRECT As String = "RR" ' 2 width

    Public Const PARTS_DB As String = "DB" ' 2 DB接続部品

    Public Const PARTS_UNDERPICT As String = "UP" '  2 の部分  ----------------------------------
    Public Const PARTS_STLWAY As String = "SW" '  2 の部分  ----------------------------------

    Public Const PARTS_RRWND As String = "RW" '  2 の部分  ----------------------------------
    Public Const PARTS_DUMMY As String = "DM" '  2 の部分  ----------------------------------
    Public Const PARTS_TENPL As String = "TP" '  2 の部分  ----------------------------------

    'ｼｽﾃﾑの作動領域を定義する
    Public Const CBUS_TEMPLATE As Int16 = 1 '作動領域
    Public Const CBUS_ROOM As Int16 = 2 '作動領域
    Public Const CBUS_MAP As Int16 = 3 '作動領域
    Public Const CBUS_PARTS As Int16 = 4 '作動領域
    ''' <summary>
    ''' The three modes are the distinct values 0, 1 and 2.
    ''' </summary>
    Public Const MODE_INIT As Int32 = 0
    Public Const MODE_ADD As Int32 = 1
    Public Const MODE_CANCEL As Int32 = 2

#Region "用紙定数"
    'A5ブクマテンプレートのサイズ
    Public Const A5_Height As Integer = 2834
    ''' <summary>
    ''' For each template, height divided by width is close to 1.41 (4065 / 2879 for A4, for
    ''' example), so all pairs are portrait dimensions in one common unit.
    ''' </summary>
    Public Const A5_Width As Integer = 2001
    'A4ブクマテンプレートのサイズ
    Public Const A4_Height As Integer = 4065
    Public Const A4_Width As Integer = 2879
    'A3ブクマテンプレートのサイズ
    Public Const A3_Height As Integer = 5811
    Public Const A3_Width As Integer = 4110
    'B4ブクマテンプレートのサイズ
    Public Const B4_Height As Integer = 5016
    Public Const B4_Width As Integer = 3545
    'B5ブクマテンプレートのサイズ
    Public Const B5_Height As Integer = 3500
    Public Const B5_Width As Integer = 2483

#End Region

    '角パターン
    Public Const CAP_NORMAL As Integer = 1
    ''' <summary>
    ''' The cap codes run 1 to 7 without gaps.
    ''' </summary>
    Public Const CAP_ARRAWANCHOR As Integer = 2
    Public Const CAP_ROUND As Integer = 3
    Public Const CAP_TRIANGLE As Integer = 4
    Public Const CAP_DIAMONDANCHOR As Integer = 5
    Public Const CAP_ROUNDANCHOR As Integer = 6
    Public Const CAP_SQUAREANCHOR As Integer = 7

#Region "クラス"

    ''------------------' 定義ノード構造体'------------------
    Public Structure strDef
        ''' <summary>
        ''' Def is indexed (field, node), with field 0 to MAX_DEFNODE. A null field 0 marks an empty
        ''' node, and the bounding and append members below all skip such nodes.
        ''' </summary>
        Public Def(,) As Object 'DEFNODE(0 To MAX_DEFNODE, 0 To Range)

        ' パーツの先頭座標を返す
        Public ReadOnly Property startPos() As PointF
            Get
                ' Def must already be allocated, since UBound reads it directly.
                Dim loop1 As Integer

                ' Starting both axes at 100000000 lets any real coordinate replace them. If every
                ' node is empty or a header, that value is returned unchanged.
                Dim pos As New PointF(100000000, 100000000)
                For loop1 = 0 To UBound(Def, 2)
                    If Not IsNothing(Def(0, loop1)) Then
                        ' Substring(2, 2) needs at least four characters, so every non-null type
                        ' field must be that long or the call throws.
                        If CStr(Def(0, loop1)).Substring(2, 2) <> [global].PARTS_HEADER Then
                            ' Def cells are Object and are compared with Single through late
                            ' binding, so coordinate fields must hold numbers or numeric strings.
                            If (pos.X > Def(3, loop1)) Then
                                pos.X = Def(3, loop1)
                            End If
                            If (pos.X > Def(5, loop1)) Then
                                pos.X = Def(5, loop1)
                            End If

                            If (pos.Y > Def(4, loop1)) Then
                                pos.Y = Def(4, loop1)
                            End If
                            If (pos.Y > Def(6, loop1)) Then
                                pos.Y = Def(6, loop1)
                            End If
                        End If
                    End If
                Next
                ' Example: nodes with fields 3-6 of (10, 20, 50, 5) and (30, 2, 8, 40) give X =
                ' min(10, 50, 30, 8) = 8 and Y = min(20, 5, 2, 40) = 2.
                Return pos
            End Get
        End Property

        ''' <summary>
        ''' パーツの終端座標を返す
        ''' </summary>
        Public ReadOnly Property endPos() As PointF
            Get
                Dim loop1 As Integer

                ' Starting at (0, 0) means negative coordinates never raise the result, and a
                ' table with no drawable nodes yields (0, 0).
                Dim pos As New PointF(0, 0)
                For loop1 = 0 To UBound(Def, 2)
                    If Not IsNothing(Def(0, loop1)) Then
                        If CStr(Def(0, loop1)).Substring(2, 2) <> [global].PARTS_HEADER Then
                            If (pos.X < Def(3, loop1)) Then
                                pos.X = Def(3, loop1)
                            End If
                            If (pos.X < Def(5, loop1)) Then
                                pos.X = Def(5, loop1)
                            End If
                            If (pos.Y < Def(4, loop1)) Then
                                pos.Y = Def(4, loop1)
                            End If
                            If (pos.Y < Def(6, loop1)) Then
                                pos.Y = Def(6, loop1)
                            End If
                        End If
                    End If
                Next
                ' For the same two nodes as startPos, X = max(10, 50, 30, 8) = 50 and Y = max(20,
                ' 5, 2, 40) = 40.
                Return pos
            End Get
        End Property

        ''' <summary>ノード数を返す
        ''' </summary>
        Public ReadOnly Property Length() As Integer
            Get
                ' An unallocated Def reports 0, which is the same value as a table with a single
                ' node column.
                If IsNothing(Def) = True Then
                    Return 0
                End If

                ' This is the highest node index, not the column count: Def(60, 4) has five node
                ' columns and gives 4.
                Return UBound(Def, 2)
            End Get
        End Property

        ''' <summary>
        ''' デフノードを設定する
        ''' </summary>
        Public Sub setDef(ByVal pDef As Object)
            ReDim Preserve Def(MAX_DEFNODE, UBound(pDef, 2))
            ' Def takes the reference to the passed array itself, so later changes made through
            ' pDef also appear in Def.
            Def = pDef
        End Sub

        ''' <summary>
        ''' デフノードを追加する
        ''' </summary>
        Public Sub setDef(ByVal pDef As Object, ByVal pPos As Integer)
            Dim i As Integer
            Dim j As Integer
            Dim ubound_dst As Integer
            Dim ubound_src As Integer

            ' Def must already be allocated, because UBound is read on it before any ReDim.
            ubound_dst = UBound(Def, 2)
            ubound_src = UBound(pDef, 2)

            Dim pType As String = ""
            ' パーツタイプを判定
            ' すでに同じ物が設定されていればインサートにする
            ' OBJECTかをチェック
            If pDef(0, pPos).Length = 4 Then
                pType = CStr(pDef(0, pPos)).Substring(2, 2)
            End If

            '配列を拡張する
            ReDim Preserve Def(MAX_DEFNODE, ubound_dst + 1)

            ' Every field 0 to MAX_DEFNODE is copied, so pDef must have at least that many rows.
            For i = 0 To MAX_DEFNODE
                Def(i, ubound_dst) = pDef(i, pPos)
            Next

            ' 指定されたポインタ以降のパーツがない場合
            ' もしくは、違うパーツタイプであればインサートしないで置き換える
            For j = pPos + 1 To ubound_src - 1
                ' The scan stops one column before pDef's last, and null nodes are passed over
                ' rather than ending the run, so gaps inside a part are allowed.
                If Not IsNothing(pDef(0, j)) Then
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    ''' ROOM/MAP-Sheet ''''''''''''''''''''''''''''''''''''''''''''
                    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    If pType = [global].PARTS_ROOM Or pType = [global].PARTS_MAP Then
                        ' For room and map sheets, following nodes belong to the head while field
                        ' 41 (TBL_TYPE2) equals the head's code; the first mismatch ends the
                        ' append.
                        If (pType <> pDef(41, j)) Then
                            Exit For
                        End If
                    Else
                        Dim Type1 As String = ""
                        Dim Type2 As String = ""
                        ' Other parts identify their follow-on nodes by characters 0 and 1 of the
                        ' type field. For a head coded with LI in positions 2-3, nodes continue
                        ' while positions 0-1 hold LI.
                        If pDef(0, j).Length = 4 Then
                            Type1 = CStr(pDef(0, j)).Substring(0, 2)
                            Type2 = CStr(pDef(0, j)).Substring(2, 2)
                        End If
                        ' A zigzag head also accepts nodes whose characters 2-3 are HD, whatever
                        ' their first two characters; any other mismatch stops the run.
                        If pType = [global].PARTS_ZIGZAG And Type2 = [global].PARTS_RHAND Then
                        ElseIf pType <> Type1 Then
                            Exit For
                        End If
                    End If

                    ' Each accepted node repeats the same pattern: grow by one column, fill the
                    ' previous last column, and leave the new last column empty.
                    ubound_dst += 1
                    '配列を拡張する
                    ReDim Preserve Def(MAX_DEFNODE, ubound_dst + 1)

                    For i = 0 To MAX_DEFNODE
                        Def(i, ubound_dst) = pDef(i, j)
                    Next

                End If
            Next
        End Sub
    End Structure

    Public Structure strDefRgn
        Public S1 As Region
        Public S2 As Region
        Public S3 As Region
        Public S4 As Region
    End Structure

#Region "定数"

    ' class Create時の初期サイズ
    Public Structure strPaperInfo
        ''' <summary>
        ''' Filled as a whole and held in the shared PaperInfo field. Margins, maximum sizes and
        ''' grid settings sit alongside the paper type and orientation.
        ''' </summary>
        Public iType As Short '1:A4/2:A3/3:B4
        Public bOrient As Boolean '縦true/横false
        Public sSizeZumen As String
        Public iMaxWidth As Integer
        Public iMaxHeight As Integer
        Public iMaxKenX As Integer
        Public iMaxKenY As Integer
        Public iMarginTop As Integer
        Public iMarginLeft As Integer
        Public iMarginBottom As Integer
        Public iMarginRight As Integer
        Public bGridSW As Boolean 'OFF/ON
        Public fGridSpan As Single
        Public iGridGroupCnt As Short
        Public iGridGroupCntRoom As Short
        Public bPicSW As Boolean 'OFF/ON
        Public bPicPath As String
    End Structure
#End Region

#Region "フォーカス変数"
    Public Shared FocusSW As Boolean '表示位領域
    Public Shared FocusPointS As PointF
    Public Shared FocusPointE As PointF
    Public Shared FocusPosS As PointF
    Public Shared FocusPosE As PointF
    Public Shared CurCtr As Integer

#End Region

#Region "文字表示用に分類するためのTextInfo構造体"
    ''Text系
    Public Structure strTextInfo
        ''' <summary>
        ''' Style, vertical flag, alignment, vertical alignment and position are single Char codes,
        ''' and colour is a single Int32.
        ''' </summary>
        Public TargetText As String
        Public FontName As String
        Public FontSize As Single
        Public FontStyle As Char
        Public FontTate As Char
        Public FontColor As Int32
        Public TextAlign As Char
        Public TextValign As Char
        Public TextPos As Char
        Public TextRect As RectangleF
        Public TextAngle As Single
        Public DbCol As String
        Public DbFormat As String
        Public DbColChk As String
    End Structure
#End Region

#Region "URL格納用"
    'URL格納用
    Public Shared URL_License As String
    Public Shared URL_License2 As String

    Public Shared URL_Support As String
#End Region

#Region "その他"
    Public Shared WALL_WIDTH As Short
    Public Shared MAP_WIDTH As Short

    ''' <summary>
    ''' Both arrays are indexed by child slot 0 to MAX_MDIChild, so one index reaches a child object
    ''' and its hover flag together.
    ''' </summary>
    Public Shared fChild(MAX_MDIChild) As Object
    Public Shared bHover(MAX_MDIChild) As Boolean

    ''' <summary>
    ''' These are the only fields in this group with initial values; every other shared field starts
    ''' at its type's default until assigned elsewhere.
    ''' </summary>
    Public Shared DrawSW As Boolean = False
    Public Shared DrawParts As String = ""
    Public Shared STARTMODE As String = "NORMAL"
    Public Shared LICENSE_SW As Boolean = True
    Public Shared DANGOMODE As String = "CMEIJIN"

    Public Shared sWidth As Integer
    Public Shared sHeight As Integer
    Public Shared sOrent As Boolean
    Public Shared sSize As String
    Public Shared bColor As Boolean

    Public Shared sysZoom As Single
    Public Shared X1 As Single
    Public Shared Y1 As Single
    Public Shared X2 As Single
    Public Shared Y2 As Single
    Public Shared X3 As Single
    Public Shared Y3 As Single
    Public Shared iScaleWidth As Single 'スケール図面時の幅

    Public Shared RotateSW As Boolean


    ''' <summary>
    ''' strDef is a Structure, so assigning one of these to the other copies only the Def array
    ''' reference. Both then share one array until setDef's ReDim Preserve allocates a new one for
    ''' one of them.
    ''' </summary>
    Public Shared CopyDef As strDef

    Public Shared CurDef As strDef

    '//////////////////////////////////////////////////
    ' 基準パス指定
    '//////////////////////////////////////////////////
    Public Shared RootPath As String
    Public Shared ZumenPath As String
    Public Shared RoomPath As String
    Public Shared MapPath As String
    Public Shared PartsPath As String
    Public Shared TenplatePath As String
    Public Shared ImagePath As String
    Public Shared MarkPath As String
    Public Shared DbPath As String

    '//////////////////////////////////////////////////
    ' 図面基本情報
    '//////////////////////////////////////////////////
    Public Shared bWizzard As Boolean
    Public Shared bPaperInfo As Boolean
    Public Shared dbConnSring As String
    Public Shared dbCONN As String

    ''' <summary>
    ''' Declared without a size, so it stays Nothing until an array is assigned.
    ''' </summary>
    Public Shared ffs() As FontFamily
    Public Shared font As String
    Public Shared fontSize As Short
    Public Shared fontColor As Int32

    Public Shared textHpos As Short
    Public Shared textVpos As Short

    Public Shared iniRoomDist As Short
    Public Shared iniRoomSpan As String

    Public Shared roomMaxFontsize As Short
    Public Shared roomPresize As Short

    Public Shared envRoom As Collections.Hashtable
    Public Shared fontRoom As String


    Public Shared DragEntry As Boolean
    Public Shared sFilename As String
    Public Shared sFileWidthX As Single
    Public Shared sFileWidthY As Single
    Public Shared fSrant As Single
    Public Shared TGNo As Int32
    Public Shared DBName As String
    Public Shared DB As Object

    Public Shared Gzoom As Single
    Public Shared bInpRenzoku As Boolean
    Public Shared bTochi As Boolean

    Public Shared rTest As Region
    ''' <summary>
    ''' Four points, indexes 0–3. Likewise myColor has 16 entries (C0-C15) and DfltColor has 49.
    ''' </summary>
    Public Shared FocusPoint(3) As Point
    ''' <summary>
    ''' These start with a single slot at index 0, holding Nothing until set.
    ''' </summary>
    Public Shared lstFont(0) As String
    Public Shared myColor(15) As Int32
    Public Shared DfltColor(48) As Int32

    Public Shared DBColBai(0) As String
    Public Shared DBColChin(0) As String
    Public Shared DBColComp(0) As String

    Public Shared sDspName As Boolean
    Public Shared sDspScale As Boolean
    Public Shared sOffsetGrid As PointF
    Public Shared iCopyCanbus As Short

    Public Shared baseScreenColor As Color

    Public Shared sMode As String
    Public Shared sKari As Boolean
    Public Shared sKousinCount As Integer
    Public Shared sKousin As Boolean
    Public Shared sKousinDate As Date


    Public Shared sWinSW As Boolean
    Public Shared sRightSW As Boolean
    Public Shared sFocusCnt As Integer

    Public Shared sDrawProc As Boolean

    Public Shared sSetCompany As Boolean
    Public Shared paraIn() As String
    Public Shared tCsvJisyaDt As Collections.Hashtable ' 自社情報
    ''' <summary>
    ''' One slot at index 0, holding Nothing until a Hashtable is stored there.
    ''' </summary>
    Public Shared tCsvBukkenDt(0) As Collections.Hashtable ' 物件情報

    Public Shared gijibi As String
    Public Shared baseSystemId As String

    Public Shared csvInputName As String
    Public Shared csvOutputName As String

    '共通定義・連結ツールから使用する可能性あり、使用変数として定義
    Public Shared bKeepRatio As Boolean
    Public Shared bNoSaveTg As Boolean

    Public Shared LoginId As String
    Public Shared LoginPwd As String

    Public Shared StoreId As String
    Public Shared DispDialogGrid As Boolean
    Public Shared DispDialogCompany As Boolean

    Public Shared ImageType As String
    Public Shared ImageSizeX As Integer
    Public Shared ImageSizeY As Integer
    Public Shared ImageSizeC As Integer
    Public Shared ImageSizeN As String
    Public Shared ImageSelCapa As Boolean
    Public Shared ImageTrim As Boolean
    Public Shared ImageImportX As Integer
    Public Shared ImageImportY As Integer
#End Region

    ''' <summary>
    ''' Both are structures held by value, so reading them into a local gives a copy, and changes
    ''' must be written back to the shared field.
    ''' </summary>
    Public Shared TextInfo As strTextInfo
    Public Shared PaperInfo As strPaperInfo

    'パーツテーブルからパーツタイプを返す
    Public Shared Function chkPartsCategory(ByVal pType As String) As String
        ' An unlisted code, including TX, RC or the header SZ, returns the empty string.
        Dim sRtn As String = ""

        ' Select Case takes the first Case that matches, so RW and RT, which appear in the door
        ' group, yield WIND. Example: PL returns POLL and SC returns LINE.
        Select Case pType
            Case [global].PARTS_MAPRD, [global].PARTS_MAPRH, [global].PARTS_MAPJR, [global].PARTS_MAPDN, _
            [global].PARTS_MAPMN, [global].PARTS_MAPRV, [global].PARTS_MAPRT, [global].PARTS_WALLW, [global].PARTS_WIND, [global].PARTS_RRWND
                ' ドア系
                sRtn = "WIND"
            Case [global].PARTS_LINE, [global].PARTS_MAPST, [global].PARTS_MAPTN, [global].PARTS_MAPBR, _
            [global].PARTS_WALL, [global].PARTS_TG, [global].PARTS_SCALE
                ' 地中管路系
                sRtn = "LINE"
            Case [global].PARTS_POLL
                ' 電柱/ポール
                sRtn = "POLL"
            Case [global].PARTS_RRWND, [global].PARTS_MAPRT
                '２重ドア
                sRtn = "RWND"
        End Select

        ' Callers receive one of WIND, LINE, POLL or the empty string from the shown cases.
        Return sRtn
    End Function

#End Region

End Class

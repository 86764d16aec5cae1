' Loads a legacy canvas file into a MainCanbus form and reads text settings out of that form's
' part-definition table Def. openCanbus_core checks the file type, loads the part definitions,
' builds Def, derives the paper info from Def, and then sets the title, page size and color
' palette. The paper info and the sizing both depend on the finished Def. setTextInfoRoom finds
' the first text entry in the run of XY rows after a position, and setTextInfo copies that entry's
' columns into a strTextInfo.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System.Math
Imports jp.co.act.common

Partial Public Class SuperLinks
	Inherits comMDIForm
#Region " Window 共通動作 "

    ''--------------------------------------------------------------------------------
    '''<summary>
    '''  I/O 旧CANBUSファイルを開く </summary>
    '''<param name="pMode"> </param>
    '''--------------------------------------------------------------------------------
    Public Sub openCanbus_core(ByVal pObj As MainCanbus, ByVal pFileName As String, ByVal pMode As String)

        ' A negative type code rejects the file before any parts are loaded; only G_CurCbus has
        ' been changed by then.
        pObj.G_CurCbus = chkCanbusType(pFileName)
        If pObj.G_CurCbus < 0 Then
            '変換対象外のキャンバスファイル
            MsgBox("対象ファイルではありません。", vbExclamation, "SUPERLinks Ver3.52")
            Exit Sub
        End If

        '部品定義を取得
        getPartsDef(pObj, pFileName)

        ' ************************
        ' 現在の部品の定義を取得する
        ' ************************
        pObj._fileName = ""
        ' Only an empty mode keeps the source path on the object; any other mode leaves _fileName
        ' empty.
        If pMode = "" Then
            pObj._fileName = pFileName
        End If
        ' getDefPaperInfo reads the Def built here, so this step must come before it.
        pObj.Def = AddCurParts(pObj, pObj.Def, 0)


        ' ***********
        ' 図面情報設定
        ' ***********

        '標準エクセル定義ファイルサイズから技連図面の大きさを取得
        pObj.PaperInfo = getDefPaperInfo(pObj.Def, pObj.PaperInfo)

        ' ******************
        ' 画面にプロパティ設定
        ' ******************
        pObj.Text = Trim(editFileName(pFileName, True))

        ' ******************
        ' 設定情報から画面PAGE設定
        ' ******************
        Call pObj.setCanbusSize()

        ' 色パレットセット
        pObj.ChooseTbl = myColor

    End Sub

    ''--------------------------------------------------------------------------------
    '''<summary>
    '''  中
    '''  文字位置の設定 </summary>
    '''--------------------------------------------------------------------------------
    Public Function setTextInfoRoom(ByVal pObj As MainCanbus, ByVal pPos As Integer) As strTextInfo
        Dim MaxN As Integer = UBound(pObj.Def, 2)
        Dim wText As Integer = 0
        Dim LCode As String
        Dim RCode As String
        Dim iNo As Integer

        ' The scan stops at the first entry that has an R code and whose L code is not "XY".
        ' Entries with no R code are passed over. For example, with pPos=3, entry 4 as XY/LN,
        ' entry 5 as XY/TX and entry 6 as ZZ/LN, the result is 5.
        For iNo = pPos + 1 To MaxN - 1
            LCode = getDefType("L", pObj.Def, iNo)
            RCode = getDefType("R", pObj.Def, iNo)
            If IsNothing(RCode) = False Then
                If LCode <> "XY" Then
                    Exit For
                Else
                    If RCode = "TX" Then
                        ' Only the first TX entry in the run is kept.
                        If wText = 0 Then
                            wText = iNo
                        End If
                    End If
                End If
            End If
        Next

        '文字の設定内容を変更
        If wText > 0 Then
            ' If no TX entry is found, the function returns an empty strTextInfo.
            setTextInfoRoom = setTextInfo(pObj, wText)
        End If

    End Function
    ''--------------------------------------------------------------------------------
    '''<summary>
    '''  中
    '''  文字位置の設定 </summary>
    '''--------------------------------------------------------------------------------
    Public Function setTextInfo(ByVal pObj As MainCanbus, ByVal pPos As Integer) As strTextInfo
        Dim wText As strTextInfo
        Dim barStyle As String

        '設定内容を画面から保管
        wText.TargetText = NVL(pObj.Def(36, pPos), "")
        wText.FontName = NVL(pObj.Def(35, pPos), "")
        wText.FontSize = NVL(pObj.Def(34, pPos), 0)
        wText.FontTate = CStr(NVL(pObj.Def(28, pPos), "0"))
        ' The four characters of this code map, in order, to font style, horizontal alignment,
        ' vertical alignment and text position.
        barStyle = NVL(pObj.Def(33, pPos), "0000")
        wText.FontStyle = barStyle.Substring(0, 1)
        wText.TextAlign = barStyle.Substring(1, 1)
        wText.TextValign = barStyle.Substring(2, 1)
        wText.TextPos = barStyle.Substring(3, 1)

        ' DB項目追加
        wText.DbCol = pObj.Def(47, pPos)
        wText.DbFormat = pObj.Def(48, pPos)
        wText.DbColChk = pObj.Def(59, pPos)

        '設定内容を変更
        setTextInfo = wText

    End Function


#End Region

End Class

' Keeps an XML settings file in memory and writes changes back to disk. A constructor loads the
' file from a folder, using either the default file name and root tag or ones the caller gives.
' getTextNode reads the text of the first element with a given tag anywhere in the tree.
' setTextNode and setTextNode2 edit the shared document and save the whole file after each call.
Option Explicit On 
Option Strict On

Imports System.Xml

Public Class COM_INI

    ''' <summary>
    ''' Root element name that setTextNode walks down from; the three-argument constructor replaces
    ''' it.
    ''' </summary>
    Private _INITAG As String = "INI"
    Private _NAM_CONFIG As String = "config.xml"
    Private _ConfigFileName As String

    ''' <summary>
    ''' One document instance shared by every method, so all edits build up here until a Save call
    ''' writes them out.
    ''' </summary>
    Private _document As New XmlDocument
    Private _rootElement As XmlElement

    Public Sub New(ByRef pPath As String)     ' ファイル名が config.xml と決定している場合
        setNew(pPath)
    End Sub
    '
    Public Sub New(ByRef pPath As String, ByRef pName As String, ByRef pTag As String) ' ファイル名、タグが固定でないとき
        ' These must be set before setNew, which builds the file path from _NAM_CONFIG.
        _INITAG = pTag
        _NAM_CONFIG = pName
        setNew(pPath)
    End Sub
    '
    Private Sub setNew(ByRef pPath As String)

        ' 新たにドキュメントを生成
        _ConfigFileName = pPath & "/" & _NAM_CONFIG


        ' For example, pPath "C:\app" gives "C:\app/config.xml"; a missing or malformed file
        ' throws out of the constructor, because this call sits outside the Try.
        _document.Load(_ConfigFileName)

        ' 編集対象のノード取得
        _rootElement = _document.DocumentElement

        Try
        Catch ex As Exception

        End Try

    End Sub

    Public Function getTextNode(ByVal pKBN As String, ByVal pTagName As String) As String

        Dim retStr As String = ""

        Try
            Dim nodeList As XmlNodeList
            Dim elem As XmlElement

            ' GetElementsByTagName searches descendants at every depth, so the first match in
            ' document order wins whatever section pKBN names.
            nodeList = _rootElement.GetElementsByTagName(pTagName)
            If nodeList.Count > 0 Then
                elem = CType(nodeList.Item(0), XmlElement)
                retStr = elem.InnerText
                elem = Nothing
            End If
            nodeList = Nothing

            Return retStr
        Catch ex As Exception
            Return retStr
        Finally
        End Try

    End Function

    '
    Public Sub setTextNode(ByVal pKBN As String, ByVal pTagName As String, ByVal pValue As String)

        ' pKBN 配下に 要素が存在する？
        Dim node As XmlNode
        Dim nodeAdd As Boolean = False

        Dim nodeParent As XmlNode
        ' The path followed is root _INITAG, then its child element pKBN; Item returns the first
        ' child with that name.
        nodeParent = _document.Item(_INITAG).Item(pKBN)

        ' subタグの存在チェック
        Try
            ' Every direct child with the tag is updated, not only the first; nodeAdd records that
            ' one was found.
            For Each node In nodeParent
                If node.Name = pTagName Then
                    nodeAdd = True
                    node.InnerText = pValue
                End If
            Next
        Catch ex As Exception
        End Try

        ' When no child has the tag, a new element is added at the end of the section.
        If Not nodeAdd Then
            ' SubValueタグの追加
            Dim child As XmlElement
            child = _document.CreateElement(pTagName)
            child.InnerText = pValue
            nodeParent.AppendChild(child)
            child = Nothing

        End If

        ' The file is rewritten on every call.
        _document.Save(_ConfigFileName)

        node = Nothing
        nodeParent = Nothing

    End Sub
    '
    Public Function setTextNode2(ByVal pElement As XmlElement, ByVal pTagName As String) As String

        ' Works under the appSettings child of an INI root, whatever _INITAG holds.
        Dim addAppElement As XmlElement
        Dim appSettings As XmlNode
        ' "appSettings"ノードの取得
        appSettings = _document("INI")("appSettings")

        ' "add"ノードの追加
        addAppElement = _document.CreateElement("add")
        addAppElement.SetAttribute("key", "Application Description")
        addAppElement.SetAttribute("value", "MyApplicationDescription")
        appSettings.AppendChild(addAppElement)

        Dim node As XmlNode
        ' Valueの変更
        For Each node In appSettings
            ' 主キーのValue(アプリケーション名)をキーに探して値変更
            If node.Name = "add" Then
                If node.Attributes.GetNamedItem("key").Value = "Application Name" Then
                    node.Attributes.GetNamedItem("value").Value = "MyNewApplication"
                End If
            End If
        Next

        ' コメントノードの削除
        For Each node In appSettings
            ' 主キーのValue(アプリケーション名)をキーに探してコメントノード削除
            If node.Name = "add" Then
                If node.Attributes.GetNamedItem("key").Value = "Comment" Then
                    appSettings.RemoveChild(node)
                End If
            End If
        Next

        ' ドキュメントの保存
        _document.Save(_ConfigFileName)

    End Function

End Class

Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Security.Cryptography
Imports System.Drawing

Public Class COM_FUNC
    ''起動チェック
    Public Shared Function chkInstance() As Boolean
        Dim myInstance As Process
        Dim myInstanceCollection() As Process
        Dim myPname As String

        ' Counts running processes with this process's name; if more than one exists, Exit
        ' Function leaves the Boolean default False, otherwise True means this is the only
        ' instance.
        myPname = System.Diagnostics.Process.GetCurrentProcess.ProcessName
        myInstanceCollection = System.Diagnostics.Process.GetProcessesByName(myPname)
        If UBound(myInstanceCollection) > 0 Then Exit Function
        Return (True)
    End Function
    ' =====================================================================================
    '   名    称： NVL
    ' =====================================================================================
    Public Shared Function NVL(ByVal pIn, ByVal pOut)
        ' Returns pOut for Nothing, DBNull or a zero-length value, else pIn unchanged; e.g.
        ' NVL("", 0) gives 0 and NVL("A", 0) gives "A".
        If pIn Is Nothing OrElse IsDBNull(pIn) Then      ''' pIn = Null
            NVL = pOut
        ElseIf Len(pIn) <= 0 Then   ''' NVL関数
            NVL = pOut
        Else
            NVL = pIn
        End If
    End Function
    ' =====================================================================================
    '   名    称： NVL0
    ' =====================================================================================
    Public Shared Function NVL0(ByVal pIn, ByVal pOut)
        ' Like NVL but without the DBNull check, and it also maps any numeric zero to pOut:
        ' NVL0("0", "-") and NVL0(0, "-") both give "-", while NVL0(5, "-") gives 5.
        If pIn Is Nothing Then      ''' pIn = Null
            NVL0 = pOut
        ElseIf Len(pIn) <= 0 Then   ''' NVL関数
            NVL0 = pOut
        ElseIf IsNumeric(pIn) AndAlso pIn = 0 Then
            NVL0 = pOut
        Else
            NVL0 = pIn
        End If
    End Function
    ''存在チェック
    ' =====================================================================================
    '   名    称： NVLDir
    ' =====================================================================================
    Public Shared Function NVLDir(ByVal pFolder As String, ByVal pDefault As String) As String
        ' Falls back to pDefault when pFolder is not an existing directory; the default itself is
        ' not checked.
        If chkDirectory(pFolder) = True Then
            NVLDir = pFolder
        Else
            NVLDir = pDefault
        End If
    End Function
    ' =====================================================================================
    '   名    称： chkDirectory
    ' =====================================================================================
    Public Shared Function chkDirectory(ByVal pFolder As String) As Boolean
        Return System.IO.Directory.Exists(pFolder) '存在する＝True , 存在しない＝False
    End Function
    ' =====================================================================================
    '   名    称： chkFile
    ' =====================================================================================
    Public Shared Function chkFile(ByVal pFile As String) As Boolean
        Return System.IO.File.Exists(pFile)
    End Function
    ' =====================================================================================
    '   名    称： swap
    ' =====================================================================================
    Public Shared Sub swap(ByRef p1 As Integer, ByRef p2 As Integer)
        ' Exchanges the caller's two variables in place through ByRef.
        Dim iTmp As Integer
        iTmp = p2
        p2 = p1
        p1 = iTmp
    End Sub
    ' =====================================================================================
    '   名    称： swapRect
    ' =====================================================================================
    Public Shared Function swapRect(ByVal pX1 As Single, ByVal pY1 As Single, ByVal pX2 As Single, ByVal pY2 As Single) As RectangleF
        Dim iTmp As Single
        ' Orders the corners so the rectangle always has a non-negative size: for (10,5)-(2,8) X
        ' is swapped and Y kept, giving origin (2,5) and size 8 x 3.
        If pX1 > pX2 Then
            iTmp = pX2
            pX2 = pX1 : pX1 = iTmp
        End If
        If pY1 > pY2 Then
            iTmp = pY2
            pY2 = pY1 : pY1 = iTmp
        End If

        'Public Structure Rectangle を返す
        Dim p1 As New PointF(pX1, pY1)
        Dim p2 As PointF = p1
        Dim size As New SizeF(pX2 - pX1, pY2 - pY1)
        Return New RectangleF(p2, size)
    End Function
    ' =====================================================================================
    '   名    称： チェックされたコントロール
    '   機    能： True:OK , False:NG
    '             Ex.　COM_FUNC.chkQuiry(txt相談員ID, 相談日付) = False Then
    ' =====================================================================================
    Public Shared Function chkQuiry(ByVal pObj As Object, ByVal pMsg As String) As Boolean
        ''最後にカーソル位置が入る。
        If pObj.Text.Length = 0 Then
            ' pObj is late-bound, so any control with Text and Focus members works; on empty input
            ' the message names the field, and focus moves there so the user lands on the field to
            ' fix.
            MsgBox(pMsg & "を入力してください。", MsgBoxStyle.Exclamation, "入力チェック")
            pObj.Focus()
            Return False
        End If
        Return True
    End Function
    ' =====================================================================================
    '   名    称： 数字かチェック
    '   機    能： True:OK , False:NG
    '             Ex.　COM_FUNC.chkNumeric(txt相談員ID, 相談日付) = False Then
    ' =====================================================================================
    Public Shared Function chkNumeric(ByVal pObj As Object, ByVal pMsg As String) As Boolean
        ''空でなく数字でない場合；Return False
        If pObj.Text.Length > 0 Then
            ' Empty text passes here, so pair this with chkQuiry when the field is also required;
            ' IsNumeric accepts forms such as "1.5" or "-3", not only digits.
            If Not IsNumeric(pObj.Text) Then
                MsgBox(pMsg & "の入力が正しくありません。", MsgBoxStyle.Exclamation, "入力チェック")
                pObj.Focus()
                Return False
            End If
        End If
        Return True
    End Function
    ' =====================================================================================
    '   名    称： 暗号化
    ' =====================================================================================
    Public Shared Function EncryptString(ByVal str As String, ByVal key As String) As String


        '文字列をbyte型配列に変換する
        Dim strBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(str)

        'DESCryptoServiceProviderオブジェクトの作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        '共有キーを設定する
        Dim keyBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        ' The UTF-8 key bytes are fitted to the DES key length by ResizeBytesArray (padding or XOR
        ' folding), and the same bytes also become the IV, so equal text and key always yield
        ' equal output.
        des.Key = ResizeBytesArray(keyBytes, des.Key.Length)
        '初期化ベクターを設定する
        'ECBモードでは無関係
        des.IV = ResizeBytesArray(keyBytes, des.IV.Length)

        'ICryptoTransformオブジェクト（暗号化オブジェクト）の作成
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = des.CreateEncryptor()

        'MemoryStreamオブジェクトの作成
        Dim ms As New System.IO.MemoryStream()
        ' Writing through the CryptoStream encrypts into ms; FlushFinalBlock must run before
        ' ms.ToArray so the padded last block is included.
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            ms, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)
        'データを書き込む
        cs.Write(strBytes, 0, strBytes.Length)
        'Stream の読み書きでバッファにたまっているものがある場合に
        '読み込む
        cs.FlushFinalBlock()

        'byte型配列から文字列に変換し返す
        Dim encrypted As Byte() = ms.ToArray()

        'Stream を閉じる
        cs.Close()
        ms.Close()

        ' Base64 lets the binary ciphertext be stored as text; DecryptString reverses this step
        ' first.
        Return (Convert.ToBase64String(encrypted))

    End Function
    ' =====================================================================================
    '   名    称： 複号化
    ' =====================================================================================
    Public Shared Function DecryptString(ByVal str As String, ByVal key As String) As String

        'DESCryptoServiceProviderオブジェクトの作成
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        '共有キーを設定する
        Dim keyBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(key)
        ' Key and IV are derived exactly as in EncryptString, so only the same key string recovers
        ' the text; Convert.FromBase64String throws FormatException on input that is not Base64.
        des.Key = ResizeBytesArray(keyBytes, des.Key.Length)
        '初期化ベクターを設定する
        'ECBモードでは無関係
        des.IV = ResizeBytesArray(keyBytes, des.IV.Length)

        'byte型配列にする
        Dim encryptBytes As Byte() = Convert.FromBase64String(str)

        'ICryptoTransformオブジェクト（複号化オブジェクト）の作成
        Dim decryptor As ICryptoTransform = des.CreateDecryptor()


        'MemoryStreamオブジェクトの作成
        Dim ms As New System.IO.MemoryStream(encryptBytes)
        'CryptoStreamオブジェクトの作成
        Dim cs As New System.Security.Cryptography.CryptoStream( _
            ms, decryptor, System.Security.Cryptography.CryptoStreamMode.Read)
        '読み取り用StreamReaderオブジェクトを作成
        Dim sr As New System.IO.StreamReader(cs, System.Text.Encoding.UTF8)
        '内容を読み取る
        Dim decrypted As String = sr.ReadToEnd()
        ' Streams are closed in reverse order of creation: reader, crypto stream, then the memory
        ' stream.
        sr.Close()
        cs.Close()
        ms.Close()

        Return decrypted
    End Function
    ''' <summary>
    ''' Returns a new array of exactly newSize bytes; shorter input is copied to the front and the
    ''' remaining slots stay zero.
    ''' </summary>
    Private Shared Function ResizeBytesArray(ByVal bytes As Byte(), ByVal newSize As Integer) As Byte()
        Dim newBytes As Byte() = New Byte(newSize - 1) {}
        If bytes.Length <= newSize Then
            For i As Integer = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else

            ' Longer input is folded: byte i is XORed into slot i mod newSize, so a 10-byte key
            ' into 8 slots gives slot 0 = b0 Xor b8, slot 1 = b1 Xor b9, and slots 2 to 7 just
            ' copy b2 to b7.
            Dim j As Integer = 0
            Dim i As Integer = 0
            Do While i < bytes.Length
                newBytes(j) = (newBytes(j)) Xor bytes(i)
                j += 1
                If j >= newBytes.Length Then
                    j = 0
                End If
                i += 1
            Loop
        End If
        Return newBytes
    End Function
End Class

Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

Module cloverModule

    ''' <summary>
    ''' ファイルを暗号化する（テキスト用）
    ''' </summary>
    ''' <param name="fileName">暗号化するファイル名</param>
    ''' <param name="key">暗号化に使用するパスワード</param>
    Public Sub EncryptFileTXT(ByVal fileName As String, _
         ByVal key As String)

        '元になるファイルを開く
        Dim fsIn As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)
        '読み込むためのバイト型の配列を作成
        Dim bytesIn(CInt(fsIn.Length - 1)) As Byte
        'すべて読み込む
        fsIn.Read(bytesIn, 0, bytesIn.Length)
        '閉じる
        fsIn.Close()

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography. _
            DESCryptoServiceProvider()
        '共通鍵、初期化ベクタを生成する
        Dim bytesKey As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(key)
        ' Key and IV are both cut from the same UTF-8 password bytes; DES keys and IVs are 8
        ' bytes, so both calls resize to 8 and give equal arrays. A 3-byte password fills
        ' positions 0 to 2 and leaves the rest zero.
        des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
        des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

        '暗号化ファイル名
        Dim fileNameEnc As String = fileName & ".enc"
        '暗号化して書き込むためのFileStream作成
        Dim fsEnc As New System.IO.FileStream(fileNameEnc, _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)

        '暗号化オブジェクトと関連付ける
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = _
            des.CreateEncryptor()
        '暗号化するためのCryptoStream作成
        Dim cse As New System.Security.Cryptography.CryptoStream(fsEnc, _
            encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        'ファイルへ書き込む
        cse.Write(bytesIn, 0, bytesIn.Length)

        '閉じる
        cse.Close()
        ' The CryptoStream is closed first because closing it writes the final padded block into
        ' fsEnc; with the default padding, 13 input bytes become 16 and 16 become 24. The source
        ' file is left in place beside the new ".enc" file.
        fsEnc.Close()
    End Sub

    ''' <summary>
    ''' ファイルを複合化する（テキスト用）
    ''' </summary>
    ''' <param name="fileName">複合化するファイル名。.encをつけているものはそれを外したファイルを作る。</param>
    ''' <param name="key">複合化に使用するパスワード</param>
    Public Sub DecryptFileTXT(ByVal fileName As String, _
        ByVal key As String)

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography. _
            DESCryptoServiceProvider()
        '共通鍵を生成する
        Dim bytesKey As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(key)
        ' The key and IV must be derived exactly as in EncryptFileTXT, since a file only decrypts
        ' with the same password bytes.
        des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
        des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

        '暗号化されたファイルを開く
        Dim fsDec As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)

        '複合化オブジェクトと関連付ける
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = _
            des.CreateDecryptor()
        '複合化のためのCryptoStreamオブジェクト作成
        Dim cse As New System.Security.Cryptography.CryptoStream(fsDec, _
            decryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        '複合後のファイル名
        Dim fileNameDec As String
        '.encで終わっているときは、それを外したファイル名にする
        If fileName.ToLower.EndsWith(".enc") Then
            ' The suffix test ignores case and strips four characters: "notes.ENC" gives "notes",
            ' while "notes.txt" gives "notes.txt.dec". An existing file with that name is
            ' overwritten.
            fileNameDec = fileName.Substring(0, fileName.Length - 4)
        Else
            fileNameDec = fileName & ".dec"
        End If

        'SJISで書き込まれているので
        'SJISのStreamWriterを結び付ける
        Dim sw As New StreamWriter(fileNameDec, False, System.Text.Encoding.GetEncoding("sjis"))
        ' Unlike DecryptFile, the plaintext is decoded and then re-encoded as Shift-JIS, so the
        ' output is text; bytes that are not valid Shift-JIS are replaced during decoding and do
        ' not come back byte for byte.
        Dim sr As New StreamReader(cse, System.Text.Encoding.GetEncoding("sjis"))
        ' A wrong password throws in ReadToEnd; the Finally still closes both files.
        Try
            sw.Write(sr.ReadToEnd())

            sw.Flush()
            ' Closing sr also closes cse and, beneath it, fsDec, so the later Close calls act on
            ' streams that are already closed.
            sr.Close()
        Finally
            sw.Close()

            '閉じる
            fsDec.Close()
        End Try
        cse.Close()
    End Sub

    ''' <summary>
    ''' ファイルを複合化する
    ''' </summary>
    ''' <param name="fileName">複合化するファイル名。.encをつけているものはそれを外したファイルを作る。</param>
    ''' <param name="key">複合化に使用するパスワード</param>
    Public Sub DecryptFile(ByVal fileName As String, _
        ByVal key As String)

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography. _
            DESCryptoServiceProvider()
        '共通鍵を生成する
        Dim bytesKey As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(key)
        des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
        des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

        '暗号化されたファイルを開く
        Dim fsDec As New System.IO.FileStream(fileName, _
            System.IO.FileMode.Open, System.IO.FileAccess.Read)

        '複合化オブジェクトと関連付ける
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = _
            des.CreateDecryptor()
        '複合化のためのCryptoStreamオブジェクト作成
        Dim cse As New System.Security.Cryptography.CryptoStream(fsDec, _
            decryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        '複合後のファイル名
        Dim fileNameDec As String
        '.encで終わっているときは、それを外したファイル名にする
        If fileName.ToLower.EndsWith(".enc") Then
            ' Output naming follows the same rule as DecryptFileTXT.
            fileNameDec = fileName.Substring(0, fileName.Length - 4)
        Else
            fileNameDec = fileName & ".dec"
        End If
        '複合して書き込むためのFileStream作成
        Dim fs As New System.IO.FileStream(fileNameDec, _
            System.IO.FileMode.Create, System.IO.FileAccess.Write)

        '複合化されたデータを取得するためのバッファ
        Dim bytesOut(255) As Byte
        ' Each Read returns up to 256 decrypted bytes, with the padding of the last block already
        ' removed; a return of 0 marks the end. A 300-byte plaintext might arrive as 256 and then
        ' 44.
        Dim readLen As Integer
        'ファイルから読み込みながら、複合化する
        ' A wrong password or a damaged file throws in Read; the Finally still closes both files.
        Try
            Do
                'bytesOutの長さは関係ない
                '複合化されたデータが取得される
                readLen = cse.Read(bytesOut, 0, bytesOut.Length)
                If readLen > 0 Then
                    'ファイルへ書き込む
                    fs.Write(bytesOut, 0, readLen)
                End If
            Loop While readLen > 0

            '閉じる
            cse.Close()
        Finally
            fsDec.Close()
            ' Bytes are written exactly as decrypted, with no text decoding, so content that is
            ' not text is restored byte for byte.
            fs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' 文字列を暗号化し、Base64で表現可能な文字列にして返す
    ''' </summary>
    ''' <param name="str">暗号化する文字列</param>
    ''' <param name="key">暗号化に使用するパスワード</param>
    ''' <returns>Base64で表現可能な暗号化された文字列</returns>
    Public Function EncryptString(ByVal str As String, _
        ByVal key As String) As String

        '文字列をバイト型配列に変換する
        Dim bytesIn As Byte() = System.Text.Encoding.UTF8.GetBytes(str)

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography. _
            DESCryptoServiceProvider()
        '共通鍵、初期化ベクタを生成する
        Dim bytesKey As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(key)
        ' The key derivation matches the file methods, but the text is UTF-8 here, so only
        ' DecryptString with the same password reverses this result.
        des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
        des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

        '暗号化した結果を受け取るためのbyte配列
        Dim bytesEnc As Byte()
        '暗号化して書き込むためのMemoryStream作成
        Dim msEnc As New System.IO.MemoryStream()

        '暗号化オブジェクトと関連付ける
        Dim encryptor As System.Security.Cryptography.ICryptoTransform = _
            des.CreateEncryptor()
        '暗号化するためのCryptoStream作成
        Dim cse As New System.Security.Cryptography.CryptoStream(msEnc, _
            encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        '暗号化されたデータを書き込む
        cse.Write(bytesIn, 0, bytesIn.Length)
        '最後の処理
        cse.FlushFinalBlock()

        '暗号化されたデータを取得
        bytesEnc = msEnc.ToArray()

        '閉じる
        cse.Close()
        ' bytesEnc was already copied after FlushFinalBlock wrote the padded last block; reading
        ' the array before that call would miss the final block. "abc" is 3 UTF-8 bytes, padded to
        ' one 8-byte block, and returned as 12 Base64 characters.
        msEnc.Close()

        'Base64で文字列に変更して結果を返す
        Return System.Convert.ToBase64String(bytesEnc)
    End Function

    ''' <summary>
    ''' Base64で表現された文字列を複合化する
    ''' </summary>
    ''' <param name="str">複合化する文字列</param>
    ''' <param name="key">複合化に使用するパスワード</param>
    ''' <returns>複合化された文字列</returns>
    Public Function DecryptString(ByVal str As String, _
        ByVal key As String) As String

        'DESCryptoServiceProviderオブジェクトを作成
        Dim des As New System.Security.Cryptography. _
            DESCryptoServiceProvider()
        '共通鍵を生成する
        Dim bytesKey As Byte() = _
            System.Text.Encoding.UTF8.GetBytes(key)
        des.Key = ResizeBytesArray(bytesKey, des.Key.Length)
        des.IV = ResizeBytesArray(bytesKey, des.IV.Length)

        '文字列をデコード
        Dim byptes As Byte() = System.Convert.FromBase64String(str)

        '複合化されたデータを受け取るMemorySteamオブジェクトの作成
        Dim msDec As New System.IO.MemoryStream(byptes)

        '複号化するObjectの作成
        Dim decryptor As System.Security.Cryptography.ICryptoTransform = _
            des.CreateDecryptor()

        '複合化するためのCryptStreamオブジェクトの作成
        Dim csDec As New System.Security.Cryptography.CryptoStream(msDec, _
            decryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        '複合化されたデータを取り出す
        Dim srDec As New System.IO.StreamReader(csDec, _
            System.Text.Encoding.UTF8)
        ' ReadToEnd decrypts everything and decodes it as UTF-8 to match EncryptString. Malformed
        ' Base64 fails earlier in FromBase64String, and a wrong password usually throws here when
        ' the padding is checked.
        Dim result As String = srDec.ReadToEnd()

        '閉じる
        srDec.Close()
        csDec.Close()
        msDec.Close()

        Return result
    End Function

    ''' <summary>
    ''' 共通キーや初期化ベクタとして適切な長さのByte配列にする
    ''' </summary>
    ''' <param name="bytes">もとになるByte配列</param>
    ''' <param name="newSize">必要なByte配列の長さ</param>
    ''' <returns>適切な長さに変更されたByte配列</returns>
    Private Function ResizeBytesArray(ByVal bytes As Byte(), _
         ByVal newSize As Integer) As Byte()
        ' newSize is 8 for both the DES key and the IV; the new array starts zeroed, so the
        ' short-input branch only needs to copy.
        Dim newBytes(newSize - 1) As Byte

        ' A password of exactly newSize bytes also takes this branch and is copied unchanged.
        If bytes.Length <= newSize Then
            '新しい配列の長さの方が大きければ、
            '後ろに0を追加するだけ
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                newBytes(i) = bytes(i)
            Next i
        Else
            '新しい配列の長さの方が小さいとき。
            'すべてのbyteをXORしていく
            Dim iNew As Integer = 0
            Dim i As Integer
            For i = 0 To bytes.Length - 1
                ' Bytes past newSize wrap around and are XORed onto earlier positions. For a
                ' 10-byte input and newSize 8, positions 0 to 7 take bytes 0 to 7, then position 0
                ' becomes byte0 Xor byte8 and position 1 becomes byte1 Xor byte9.
                newBytes(iNew) = newBytes(iNew) Xor bytes(i)
                iNew += 1
                If iNew >= newBytes.Length Then
                    iNew = 0
                End If
            Next i
        End If
        Return newBytes
    End Function

    ''' <summary>
    ''' DeleteDirectoryメソッド（再帰して削除を行うよう拡張）
    ''' </summary>
    ''' <param name="dir">削除するディレクトリへのパス</param>
    Public Sub DeleteDirectory(ByVal dir As String)
        ' Read-only flags are cleared through the whole tree first because Delete(True) throws
        ' when it meets a read-only file. A directory that does not exist makes GetFiles in the
        ' next call throw.
        Dim di As New System.IO.DirectoryInfo(dir)
        '読み取り専用属性を削除する
        RemoveReadonlyAttribute(di)
        'ディレクトリの削除
        di.Delete(True)
    End Sub

    Public Sub RemoveReadonlyAttribute(ByVal dirInfo As System.IO.DirectoryInfo)
        '基のディレクトリが読み取り専用なら、読み取り専用を解除する
        If (dirInfo.Attributes And System.IO.FileAttributes.ReadOnly) _
        = System.IO.FileAttributes.ReadOnly Then
            ' Assigning Normal clears every attribute, not just ReadOnly, so hidden or archive
            ' flags on this directory are dropped too.
            dirInfo.Attributes = System.IO.FileAttributes.Normal
        End If
        'ディレクトリ内にあるすべてのファイルの読み取り専用属性を解除する
        Dim fi As System.IO.FileInfo
        For Each fi In dirInfo.GetFiles()
            '読み取り専用属性がある時は、読み取り専用属性を解除する
            If (fi.Attributes And System.IO.FileAttributes.ReadOnly) _
            = System.IO.FileAttributes.ReadOnly Then
                ' The same applies to files: any other flags they carry are reset along with
                ' ReadOnly.
                fi.Attributes = System.IO.FileAttributes.Normal
            End If
        Next
        'ディレクトリ内にあるすべてのサブディレクトリに対して再帰的に呼び出す
        Dim di As System.IO.DirectoryInfo
        For Each di In dirInfo.GetDirectories()
            ' Recursing into each subdirectory clears read-only files nested at any depth before
            ' the delete runs.
            RemoveReadonlyAttribute(di)
        Next
    End Sub

    ''' <summary>
    ''' 分類名がsCategories（「;」か「；」区切り）の一つと一致するか（名前の一部ではなく）
    ''' </summary>
    Public Function hasCategoryName(ByVal sCategories As String, ByVal sName As String) As Boolean
        ' Full-width semicolons are turned into ASCII ones, then the list is split and compared
        ' element by element for an exact, case-sensitive match. "旅行；食事;仕事" with "食事" is True,
        ' with "食" is False. Spaces are not trimmed, so "a; b" does not match "b".
        Return Array.IndexOf(Split(Replace(sCategories, "；", ";"), ";"), sName) >= 0
    End Function

End Module

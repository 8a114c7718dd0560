Option Strict Off
Option Explicit On
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO

Module 暗号化
    'DESによる暗号化と復号のプログラム
     '暗号化した後、復号してみる
    Public Sub ANGO_TEST()

        On Error GoTo err_

        ' Test pass that encrypts a fixed file and then decrypts it. moto_fname and moto_kaku go
        ' to DecryptFile by value, so only p_match comes back.
        Dim moto_fname As String = ""
        Dim moto_kaku As String = ""
        Dim p_match As Boolean

        'テスト用プログラム 
        '暗号化
        '"sInputFilename"のファイルを"sOutputFilename"というファイル名で暗号化して
        '保存する
        EncryptFile_a("c:\Tmp\test.txt", "c:\tmp\Encrypted.txt", sSecretKey)

        '復号化
        DecryptFile("c:\tmp\Encrypted.txt", "c:\tmp\Decrypted.txt", sSecretKey, True, p_match, moto_fname, moto_kaku, 0)

        Exit Sub
err_:
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' Builds a header line "key,name,extension" followed by every input line, read in the system
    ''' default encoding, then encrypts that text as UTF-8 with DES. sKey appears only in the
    ''' header; the key and IV both come from the ASCII bytes of sKey_or, which DES needs as 8
    ''' bytes. For example, "memo.txt" with sKey "k" starts with "k,memo,.txt".
    ''' </summary>
    Sub EncryptFile_a(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)
        On Error GoTo err_
        Dim btEncrypted() As Byte

        Dim fileCS As System.Security.Cryptography.CryptoStream
        Dim ot_fs As FileStream = New System.IO.FileStream(sOutputFilename, IO.FileMode.Create, IO.FileAccess.Write)
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        'ファイル名と拡張子を取り出してima_fname,ima_katakuに入れる
        Dim ima_fname As String = Path.GetFileNameWithoutExtension(sInputFilename)
        Dim ima_kataku As String = Path.GetExtension(sInputFilename)
        Dim ima_ec_da As String = ""

        Dim text1 As String

        ima_ec_da = sKey & "," & ima_fname & "," & ima_kataku & Environment.NewLine

        Dim sr As StreamReader = New StreamReader(sInputFilename, System.Text.Encoding.Default)

        ' ReadLine drops line endings and each line is written back with Environment.NewLine, so
        ' the text always ends with a newline and mixed endings become uniform.
        Do While sr.Peek() >= 0
            text1 = sr.ReadLine()
            ima_ec_da = ima_ec_da & text1 & Environment.NewLine
        Loop
        sr.Close()


        des.Key = System.Text.Encoding.ASCII.GetBytes(sKey_or)
        des.IV = System.Text.Encoding.ASCII.GetBytes(sKey_or)

        fileCS = New CryptoStream(ot_fs, des.CreateEncryptor(), CryptoStreamMode.Write)

        btEncrypted = System.Text.Encoding.UTF8.GetBytes(ima_ec_da)

        fileCS.Write(btEncrypted, 0, btEncrypted.Length)

        'すべて閉じる
        fileCS.Close()
        ' ot_fs is closed after fileCS, whose Close writes the final padded block; closing in the
        ' reverse order would lose that block.
        ot_fs.Close()
        Exit Sub
' Resume Next lets ot_fs close even when fileCS was never created.
err_:
        On Error Resume Next
        fileCS.Close()
        ot_fs.Close()
    End Sub

    ''' <summary>
    ''' Encrypts the string strx the same way as EncryptFile_a, but with a fixed header naming
    ''' Easy_Code_an and .txt, so DecryptFile restores it under that name.
    ''' </summary>
    Sub EncryptFile_b(ByVal sOutputFilename As String, ByVal sKey As String, ByVal strx As String)
        On Error GoTo err_
        Dim btEncrypted() As Byte

        Dim fileCS As System.Security.Cryptography.CryptoStream
        Dim ot_fs As FileStream = New System.IO.FileStream(sOutputFilename, IO.FileMode.Create, IO.FileAccess.Write)
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()

        des.Key = System.Text.Encoding.ASCII.GetBytes(sKey_or)
        des.IV = System.Text.Encoding.ASCII.GetBytes(sKey_or)

        fileCS = New CryptoStream(ot_fs, des.CreateEncryptor(), CryptoStreamMode.Write)

        strx = sKey & ",Easy_Code_an,.txt" & Environment.NewLine & strx
        btEncrypted = System.Text.Encoding.UTF8.GetBytes(strx)

        fileCS.Write(btEncrypted, 0, btEncrypted.Length)

        'すべて閉じる
        fileCS.Close()
        ot_fs.Close()
        Exit Sub
err_:
        On Error Resume Next
        fileCS.Close()
        ot_fs.Close()
    End Sub


    ''' <summary>
    ''' Decrypts with the sKey_or key and IV and reads the text as UTF-8 into EC_da. The header's
    ''' field 0 must equal sSecretKey, not sKey, for p_match to be set, and later lines go to
    ''' EC_da_out. With text_f and a match, it writes them as Shift_JIS, named from header fields 1
    ''' and 2, and records the path in dec_fpath(kaisu) for ThreadMethod.
    ''' </summary>
    Sub DecryptFile(ByVal sInputFilename As String, _
                    ByVal sOutputFilename As String, _
                    ByVal sKey As String, _
                    ByVal text_f As Boolean, _
                    ByRef p_match As Boolean, _
                    ByVal moto_fname As String, _
                    ByVal moto_kaku As String, _
                    ByVal kaisu As Integer)

        On Error GoTo err_

        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()
        Dim fileCS As System.Security.Cryptography.CryptoStream

        ''''''''''''''''''''''''''''''''''2006/8/16追加↓

        'OUTデータクリア
        '暗号化データをクリア
        EC_da = ""
        ' Both buffers are cleared first so no earlier run's text survives into this one.
        EC_da_out = ""

        '設定

        des.Key = System.Text.Encoding.ASCII.GetBytes(sKey_or)
        des.IV = System.Text.Encoding.ASCII.GetBytes(sKey_or)

        Dim in_fs As System.IO.FileStream = _
         New System.IO.FileStream(sInputFilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)

        Dim decryptor As ICryptoTransform = des.CreateDecryptor()
        '複合化を行うオブジェクトの作成
        fileCS = New CryptoStream(in_fs, decryptor, CryptoStreamMode.Read)


        Dim sr As StreamReader = New StreamReader(fileCS)

        '複号化したファイルをすべて読み込む
        EC_da = sr.ReadToEnd()

        Dim sw As StreamWriter
        '1行ごとの処理

        Dim vals As StringReader = New StringReader(EC_da)
        Dim head_read As Boolean
        Dim str_s() As String
        Dim str_1 As String
        Dim out_patu As String

        '1行ずつる
        While vals.Peek() > -1
            If head_read = True Then '2行目が登録された
                EC_da_out = EC_da_out & vals.ReadLine & Environment.NewLine
            Else
                '初回
                head_read = True

                '引数区切りで登録
                str_1 = vals.ReadLine()
                ' A header with fewer than three fields raises an index error, which the err_ path
                ' reports as p_match False.
                str_s = str_1.Split(",")
                moto_fname = Path.GetFileName(str_s(1))
                moto_kaku = Path.GetFileName(str_s(2))

                '登録されているのがシークレットキーかをチェック
                If str_s(0) = sSecretKey Then
                    p_match = True
                Else
                    ' A wrong key stops reading, so EC_da_out stays empty and no file is written.
                    p_match = False
                    Exit While  '誤りのキーなので中止
                End If

            End If

        End While
        vals.Close()

       
        If text_f = True And p_match = True Then

            If ini_file.geti("cb_nsame") = "True" Then
                ' Only the folder of sOutputFilename is used. For example, "D:\o\x.bin" with
                ' header "k,memo,.txt" gives "D:\o\memo.txt" when cb_nsame is "True", and
                ' "D:\o\memo_fu.txt" otherwise.
                out_patu = Path.GetDirectoryName(sOutputFilename) & "\" & moto_fname & moto_kaku
            Else
                out_patu = Path.GetDirectoryName(sOutputFilename) & "\" & moto_fname & "_fu" & moto_kaku
            End If

            sw = New StreamWriter(out_patu, false, Encoding.GetEncoding("shift_jis"))
            dec_fpath(kaisu) = out_patu

            '書き込み
            sw.Write(EC_da_out)

            sw.Flush()
            'ファイルを閉じる
            sw.Close()
        End If

        in_fs.Close()

        Exit Sub
err_:
        On Error Resume Next
        ' Any error, including a failed decryption, reports p_match False and empties both
        ' buffers. in_fs is checked because the error may come before it was created.
        p_match = False
        If in_fs IsNot Nothing Then
            in_fs.Close()
        End If
        EC_da = ""
        EC_da_out = ""
        ''''''''''''''''''''''''''''''''''2006/8/16追加↑

    End Sub

    ''' <summary>
    ''' Encrypts the file's raw bytes with no header line. Unlike the other routines, the key and IV
    ''' come from sKey itself rather than sKey_or.
    ''' </summary>
    Sub EncryptFile(ByVal sInputFilename As String, ByVal sOutputFilename As String, ByVal sKey As String)

        On Error GoTo err_

        Dim fileCS As CryptoStream
        Dim encryptor As ICryptoTransform
        Dim btFile() As Byte

        Dim in_fs As System.IO.FileStream = New System.IO.FileStream(sInputFilename, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dim ot_fs As System.IO.FileStream = New System.IO.FileStream(sOutputFilename, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim des As New System.Security.Cryptography.DESCryptoServiceProvider()


        des.Key = System.Text.Encoding.ASCII.GetBytes(sKey)
        des.IV = System.Text.Encoding.ASCII.GetBytes(sKey)

        encryptor = des.CreateEncryptor()


        fileCS = New CryptoStream(ot_fs, encryptor, CryptoStreamMode.Write)

        ' The upper bound Length - 1 makes the array exactly the file size. An empty file gives a
        ' zero-length array, so only a padding block is written.
        ReDim btFile(CInt(in_fs.Length - 1))
        in_fs.Read(btFile, 0, btFile.Length)

        fileCS.Write(btFile, 0, btFile.Length)

        fileCS.Close()
        ot_fs.Close()

        in_fs.Close()


        Exit Sub

err_:
        On Error Resume Next
        fileCS.Close()
        ot_fs.Close()
        in_fs.Close()

    End Sub




End Module

Namespace App.Licensing
    ''' <summary>
    ''' Checks a license held on a hardware key. ReadHaspData reads identity fields from the key
    ''' through a native library, and ReadCodeFile reads a license file whose fields are stored as
    ''' text in a scrambled byte layout. VerifyLicense compares the two records with each other and
    ''' with the application's registered ID and version, then keeps the granted options, user name,
    ''' expiry date and license form in shared state. InitializeApp comes first: it records the
    ''' application info, builds the license file path and resets the option tables.
    ''' RegisterAppOption adds option display names, and the query methods only read what a
    ''' successful VerifyLicense stored.
    ''' </summary>
    Friend Class HaspLicense
#Region "プライベートメンバー関数 CODEファイル 関連"
        ''' <summary>
        ''' The CodeFormat value that ReadCodeFile110 accepts, and the CodeFormat stamped on records
        ''' converted by ReadCodeFile100, so callers see one format.
        ''' </summary>
        Private Const CodeFormat110 As Short = 110
        ''' <summary>
        ''' The only HaspFormat value either file reader accepts; a file that parses fully but
        ''' carries any other value is rejected.
        ''' </summary>
        Private Const HaspFormat300 As Short = 300
        ''' <summary>
        ''' Intermediate record for format 100 files; ReadCodeFile100 parses into it and then copies
        ''' the fields into a HaspCodeDataStructure, which has no LicenseForm here.
        ''' </summary>
        Friend Structure HaspCodeData100Structure
            ' プロトコルバージョン（100固定）
            Friend CodeFormat As Short
            ' セキュリティチップのバージョン
            Friend HaspFormat As Short
            ' 使用を許諾する HASPプロテクト の ID情報
            Friend UserID As String
            ' 使用を許諾する HASPプロテクト の ユーザー名称
            Friend UserName As String
            ' ライセンスを付与するアプリケーションのID番号
            Friend AppID As Integer
            ' ライセンスを付与するアプリケーションのバージョン番号
            Friend AppVer As Short
            ' 付与オプション・機能の ID番号（配列）
            Friend OptionIDs() As Integer
            ' ソフトウェアライセンスの有効期限
            Friend ExpirationDate As Date
            ' ソフトウェアの最終起動リビジョン
            Friend LastRunRev As Short
        End Structure
        ''' <summary>
        ''' Raw byte slices for each field of a format 100 file; each array is sized from the length
        ''' header that precedes the payload, then filled from the descrambled payload in
        ''' declaration order.
        ''' </summary>
        Friend Structure CodeFileByte100Structure
            '   1.プロトコルバージョン
            '   セキュリティチップのバージョン
            '   使用を許諾する HASPプロテクト の ID情報
            '   使用を許諾する HASPプロテクト の ユーザー名称（省略可能）
            '   4.ライセンスを付与するアプリケーションのID番号
            '   ライセンスを付与するアプリケーションのバージョン番号
            '   付与オプション・機能の ID番号（配列）
            '   7.ソフトウェアライセンスの有効期限
            '   ソフトウェアの最終起動リビジョン
            Friend HaspFormatByte() As Byte
            Friend UserIDByte() As Byte
            Friend UserNameByte() As Byte
            Friend AppIDByte() As Byte
            Friend AppVerByte() As Byte
            ''' <summary>
            ''' One entry per granted option, with index 0 left unused so option n sits at index n.
            ''' </summary>
            Friend OptionIDs() As CodeFileOptionsByteStructure
            Friend ExpirationDateByte() As Byte
            Friend LastRunRevByte() As Byte
        End Structure
        ''' <summary>
        ''' Common parsed license record for both file formats and for the key data. OptionIDs uses
        ''' indexes 1 to n, and index 0 stays 0.
        ''' </summary>
        Friend Structure HaspCodeDataStructure
            ' プロトコルバージョン
            Friend CodeFormat As Short
            ' セキュリティチップのバージョン
            Friend HaspFormat As Short
            ' 使用を許諾する HASPプロテクト の ID情報
            Friend UserID As String
            ' 使用を許諾する HASPプロテクト の ユーザー名称
            Friend UserName As String
            ' ライセンスを付与するアプリケーションのID番号
            Friend AppID As Integer
            ' ライセンスを付与するアプリケーションのバージョン番号
            Friend AppVer As Short
            ' 付与オプション・機能の ID番号（配列）
            Friend OptionIDs() As Integer
            ' ソフトウェアライセンスの有効期限
            Friend ExpirationDate As Date
            ' ソフトウェアの最終起動リビジョン
            Friend LastRunRev As Short
            ' ライセンスの形態
            Friend LicenseForm As Integer   ' 0:無効 1:ユーザ有効 2:全員有効
        End Structure
        ''' <summary>
        ''' Same as the format 100 byte layout plus a trailing LicenseForm slice, filled last from
        ''' the payload.
        ''' </summary>
        Friend Structure CodeFileByteStructure
            '   1.プロトコルバージョン
            '   セキュリティチップのバージョン
            '   使用を許諾する HASPプロテクト の ID情報
            '   使用を許諾する HASPプロテクト の ユーザー名称（省略可能）
            '   4.ライセンスを付与するアプリケーションのID番号
            '   ライセンスを付与するアプリケーションのバージョン番号
            '   付与オプション・機能の ID番号（配列）
            '   7.ソフトウェアライセンスの有効期限
            '   ソフトウェアの最終起動リビジョン
            '   ライセンスの形態
            Friend HaspFormatByte() As Byte
            Friend UserIDByte() As Byte
            Friend UserNameByte() As Byte
            Friend AppIDByte() As Byte
            Friend AppVerByte() As Byte
            Friend OptionIDs() As CodeFileOptionsByteStructure
            Friend ExpirationDateByte() As Byte
            Friend LastRunRevByte() As Byte
            Friend LicenseFormByte() As Byte
        End Structure
        ''' <summary>
        ''' Wraps one option's byte slice so that options of different lengths can be held in one
        ''' array.
        ''' </summary>
        Friend Structure CodeFileOptionsByteStructure
            Friend OptionIDsByte() As Byte
        End Structure
        ''' <summary>
        ''' Application identity set by InitializeApp; Name is used as the caption of every message
        ''' box, and Version is compared against the license file's AppVer.
        ''' </summary>
        Friend Structure HaspCodeApplicationInfo
            Friend ID As Long
            Friend Name As String
            Friend Version As Integer
            Friend Revision As Integer
            Friend OptionExist As Boolean
            Friend AppPath As String
        End Structure
        ''' <summary>
        ''' Maps an option ID to the display name used by IsOptionLicensed when it reports a missing
        ''' option.
        ''' </summary>
        Friend Structure appOptionStructure
            Friend appOptionID As Long
            Friend appOptionName As String
        End Structure

        ''' <summary>
        ''' Native entry points for the key. The callers treat a returned status of 0 as success and
        ''' any other value as an error code.
        ''' </summary>
        Private Declare Function HaspLogin Lib "Genuine.dll" Alias "HaspLogin" (ByVal programNumber As Short) As Short
        Private Declare Function HaspLogout Lib "Genuine.dll" Alias "HaspLogout" () As Short
        Private Declare Function HaspRead Lib "Genuine.dll" Alias "HaspRead" (ByRef buffer As Byte) As Short
        Private Declare Sub SetHaspType Lib "Genuine.dll" Alias "SetHaspType" (ByVal haspType As Short)
#End Region
#Region "プライベートメンバー"
        ' 有効なCODEファイルのHaspユーザID
        Private Shared HaspIDStruct As HaspCodeDataStructure    ' CODEファイル → Hasp
        ''' <summary>
        ''' Filled by ReadHaspData from the key (format, user ID, user name and app ID only).
        ''' HaspIDStruct above is replaced by ReadCodeFile only when a license file parses
        ''' successfully.
        ''' </summary>
        Private Shared CodeFileIDStruct As HaspCodeDataStructure    ' Hasp → CODEファイル・比較
        ' ライセンスファイル情報
        Private Shared CodeFileName As String
        ''' <summary>
        ''' Registered options, grown one at a time by RegisterAppOption; index 0 is a placeholder,
        ''' so real entries start at 1.
        ''' </summary>
        Private Shared appOptions() As appOptionStructure
        ' 有効なライセンスオプション
        Private Shared validOptionCount As Integer ' ≧0
        ''' <summary>
        ''' Granted option IDs at indexes 1 to validOptionCount, copied from the license file by
        ''' VerifyLicense; index 0 is unused.
        ''' </summary>
        Private Shared validOptions() As Long

        ''' <summary>
        ''' Shared results of the last successful VerifyLicense; before that they keep the defaults
        ''' (Nothing, the default Date, 0).
        ''' </summary>
        Private Shared SoftLicenseAppInfo As HaspCodeApplicationInfo
        Private Shared userName As String
        Private Shared expirationDate_ As DateTime
        Private Shared LicenseForm_ As Integer   ' 0:無効 1:ユーザ有効 2:全員有効
#End Region
#Region "プライベートサブルーチン"
        ''' <summary>
        ''' Returns False for an empty name, a missing file, or a failed read of the leading Int16.
        ''' Otherwise it dispatches on that format number, and the chosen reader opens and reads the
        ''' file again from the start. HaspIDStruct is assigned only on success, so a partly filled
        ''' record from a failed reader never replaces the previous one.
        ''' </summary>
        Private Shared Function ReadCodeFile(ByVal fileName As String) As Boolean
            Dim codeFormat As Short
            Dim result As Boolean = False
            Dim codeData As New HaspCodeDataStructure
            result = False
            If fileName <> "" AndAlso My.Computer.FileSystem.FileExists(fileName) Then
                Dim hasError As Boolean = False
                ' The stream is opened outside the Try, so an error while opening propagates out
                ' of this method instead of setting hasError.
                Dim fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim br As New IO.BinaryReader(fs)
                Try
                    codeFormat = br.ReadInt16()
                Catch ex As Exception
                    hasError = True
                Finally
                    br.Close()
                    fs.Close()
                End Try
                If Not hasError Then
                    Select Case codeFormat
                        Case 100
                            If Not ReadCodeFile100(fileName, codeData) Then
                                Return result
                            End If
                        Case 110
                            If Not ReadCodeFile110(fileName, codeData) Then
                                Return result
                            End If
                    End Select
                    result = True
                End If
            End If
            If result Then
                HaspIDStruct = codeData
            End If
            Return result
        End Function

        ''' <summary>
        ''' Logs in to the key, reads a 112-byte block and decodes four fixed fields into
        ''' CodeFileIDStruct. A nonzero login or read status is returned through errorCode with a
        ''' False result. An exception leaves errorCode unchanged and shows its message unless
        ''' silent is set.
        ''' </summary>
        Private Shared Function ReadHaspData(Optional ByVal silent As Boolean = False, Optional ByRef errorCode As Short = 0) As Boolean
            Dim result As Boolean = False
            Try
                SetHaspType(1 + 10)
                Dim loginStatus As Short = HaspLogin(-32767)
                Dim haspData() As Byte
                If loginStatus = 0 Then
                    ' New Byte(111) allocates indexes 0 to 111, 112 bytes, which covers the
                    ' highest offset read below (AppID at bytes 60 to 63).
                    haspData = New Byte(111) {}
                Else
                    errorCode = loginStatus
                    ' A failed login returns before HaspLogout, so logout is reached only after a
                    ' successful login.
                    Return result
                End If
                ' The buffer is passed by reference to its first element, and the decoded fields
                ' are then taken from fixed offsets in it.
                Dim readStatus As Short = HaspRead(haspData(0))
                If readStatus = 0 Then
                    ' Layout: bytes 0 to 1 hold the format as Int16, bytes 2 to 9 the user ID
                    ' text, bytes 10 to 59 the user name text, and bytes 60 to 63 the app ID as
                    ' Int32. Text uses the system default code page and is trimmed so that padding
                    ' does not affect the comparisons in VerifyLicense.
                    CodeFileIDStruct.HaspFormat = BitConverter.ToInt16(haspData, 0)
                    CodeFileIDStruct.UserID = Trim(Text.Encoding.Default.GetString(haspData, 2, 8))
                    CodeFileIDStruct.UserName = Trim(Text.Encoding.Default.GetString(haspData, 10, 50))
                    CodeFileIDStruct.AppID = BitConverter.ToInt32(haspData, 60)
                    result = True
                Else
                    errorCode = readStatus
                End If
                ' Logout runs whether the read succeeded or not, but an exception thrown between
                ' login and here skips it.
                HaspLogout()
            Catch ex As Exception
                If Not silent Then
                    MessageBox.Show(ex.Message.ToString(), SoftLicenseAppInfo.Name, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End If
                result = False
            End Try
            Return result
        End Function
#Region "プライベートサブルーチン CODEファイル HASPプロテクト CODEファイル バージョン1．0"
        ''' <summary>
        ''' Parses a format 100 file into codeRecord. The file holds an Int16 format, then one Int16
        ''' length header per field (with an option count followed by one header per option), then a
        ''' scrambled payload. Each header value n gives a field of n + 1 bytes, because New Byte(n)
        ''' has indexes 0 to n. Every field is text that is converted to its type. Success also
        ''' requires HaspFormat to equal HaspFormat300.
        ''' </summary>
        Private Shared Function ReadCodeFile100(ByVal fileName As String, ByRef codeRecord As HaspCodeDataStructure) As Boolean
            Dim result As Boolean = False
            Dim codeFormatVersion As Integer = 100
            Dim codeData As New HaspCodeData100Structure
            Dim codeBytes As New CodeFileByte100Structure
            Dim hasError As Boolean
            Dim length As Short = 0
            Dim rawData() As Byte = Nothing
            Dim decoded() As Byte = Nothing
            hasError = False
            Dim readIndex, writeIndex, optionIndex As Integer
            Dim fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(fs)
            Try
                codeData.CodeFormat = br.ReadInt16()
                length = br.ReadInt16()
                codeBytes.HaspFormatByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.UserIDByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.UserNameByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.AppIDByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.AppVerByte = New Byte(length) {}
                length = br.ReadInt16()
                ' The option header is the option count: n gives indexes 0 to n, and the loop
                ' reads one length header for each index from 1 to n.
                codeBytes.OptionIDs = New CodeFileOptionsByteStructure(length) {}
                For writeIndex = 1 To codeBytes.OptionIDs.Length - 1
                    length = br.ReadInt16()
                    codeBytes.OptionIDs(writeIndex).OptionIDsByte = New Byte(length) {}
                Next
                length = br.ReadInt16()
                codeBytes.ExpirationDateByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.LastRunRevByte = New Byte(length) {}
                ' The array is sized to the remaining byte count plus 2 and then replaced by
                ' ReadBytes, which stops at the end of the stream. For example, 10 remaining bytes
                ' ask for 11, so ReadBytes returns exactly those 10.
                ReDim rawData(CInt(fs.Length - fs.Position + 1))
                rawData = br.ReadBytes(rawData.Length - 1)
            Catch ex As Exception
                hasError = True
            Finally
                br.Close()
                fs.Close()
            End Try
            If Not hasError AndAlso codeData.CodeFormat = codeFormatVersion Then
                ' Descrambling keeps every second byte, starting at the second to last and walking
                ' backward. For example, with 6 raw bytes (indexes 0 to 5), the bound is CInt(5 /
                ' 2 - 1) = 2, and decoded becomes raw(4), raw(2), raw(0).
                ReDim decoded(CInt((rawData.Length - 1) / 2 - 1))
                writeIndex = 0
                For readIndex = UBound(rawData) - 1 To 0 Step -2
                    decoded(writeIndex) = rawData(readIndex)
                    writeIndex += 1
                Next
                Try
                    ' Fields are consumed from decoded in the same order as their headers. A
                    ' payload shorter than the header sizes raises an index error, which is caught
                    ' and turns into a False result.
                    readIndex = 0
                    For writeIndex = 0 To UBound(codeBytes.HaspFormatByte)
                        codeBytes.HaspFormatByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.UserIDByte)
                        codeBytes.UserIDByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.UserNameByte)
                        codeBytes.UserNameByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.AppIDByte)
                        codeBytes.AppIDByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.AppVerByte)
                        codeBytes.AppVerByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For optionIndex = 1 To UBound(codeBytes.OptionIDs)
                        For writeIndex = 0 To UBound(codeBytes.OptionIDs(optionIndex).OptionIDsByte)
                            codeBytes.OptionIDs(optionIndex).OptionIDsByte(writeIndex) = decoded(readIndex)
                            readIndex += 1
                        Next
                    Next
                    For writeIndex = 0 To UBound(codeBytes.ExpirationDateByte)
                        codeBytes.ExpirationDateByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.LastRunRevByte)
                        codeBytes.LastRunRevByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                Catch ex As Exception
                    hasError = True
                End Try
                If Not hasError Then
                    Try
                        ' Each slice is decoded with the default code page and converted with
                        ' CShort, CInt or CDate; any text that does not parse sets hasError. Only
                        ' HaspFormat, UserID and UserName are trimmed.
                        codeData.HaspFormat = CShort(Trim(Text.Encoding.Default.GetString(codeBytes.HaspFormatByte)))
                        codeData.UserID = Trim(Text.Encoding.Default.GetString(codeBytes.UserIDByte))
                        codeData.UserName = Trim(Text.Encoding.Default.GetString(codeBytes.UserNameByte))
                        codeData.AppID = CInt(Text.Encoding.Default.GetString(codeBytes.AppIDByte))
                        codeData.AppVer = CShort(Text.Encoding.Default.GetString(codeBytes.AppVerByte))
                        ' Index 0 of OptionIDs stays 0, so it keeps the 1-based numbering of the
                        ' headers.
                        codeData.OptionIDs = New Integer(UBound(codeBytes.OptionIDs)) {}
                        For writeIndex = 1 To UBound(codeBytes.OptionIDs)
                            codeData.OptionIDs(writeIndex) = CInt(Text.Encoding.Default.GetString(codeBytes.OptionIDs(writeIndex).OptionIDsByte))
                        Next
                        codeData.ExpirationDate = CDate(Text.Encoding.Default.GetString(codeBytes.ExpirationDateByte))
                        codeData.LastRunRev = CShort(Text.Encoding.Default.GetString(codeBytes.LastRunRevByte))
                    Catch ex As Exception
                        hasError = True
                    End Try
                    If Not hasError AndAlso codeData.HaspFormat = HaspFormat300 Then
                        ' A converted format 100 record is tagged as format 110 with LicenseForm
                        ' 0, so IsTrialLicense and IsNetworkLicense both return False for these
                        ' files.
                        codeRecord.CodeFormat = CodeFormat110
                        codeRecord.HaspFormat = codeData.HaspFormat
                        codeRecord.UserID = codeData.UserID
                        codeRecord.UserName = codeData.UserName
                        codeRecord.AppID = codeData.AppID
                        codeRecord.AppVer = codeData.AppVer
                        codeRecord.OptionIDs = codeData.OptionIDs
                        codeRecord.ExpirationDate = codeData.ExpirationDate
                        codeRecord.LastRunRev = codeData.LastRunRev
                        codeRecord.LicenseForm = 0
                        result = True
                    End If
                End If
            End If
            Return result
        End Function
#End Region
#Region "プライベートサブルーチン CODEファイル HASPプロテクト CODEファイル バージョン1．1"
        ''' <summary>
        ''' Same layout and descrambling as ReadCodeFile100, with one more header and a trailing
        ''' LicenseForm field. Parsed values go straight into codeRecord, so a failure can leave it
        ''' partly filled; ReadCodeFile discards it in that case. The leading format must equal
        ''' CodeFormat110 and HaspFormat must equal HaspFormat300.
        ''' </summary>
        Private Shared Function ReadCodeFile110(ByVal fileName As String, ByRef codeRecord As HaspCodeDataStructure) As Boolean
            Dim result As Boolean = False
            Dim codeBytes As New CodeFileByteStructure
            Dim hasError As Boolean
            Dim length As Short = 0
            Dim rawData() As Byte = Nothing
            Dim decoded() As Byte = Nothing
            hasError = False
            Dim readIndex, writeIndex, optionIndex As Integer
            Dim fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            Dim br As New IO.BinaryReader(fs)
            Try
                codeRecord.CodeFormat = br.ReadInt16()
                length = br.ReadInt16()
                codeBytes.HaspFormatByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.UserIDByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.UserNameByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.AppIDByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.AppVerByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.OptionIDs = New CodeFileOptionsByteStructure(length) {}
                For writeIndex = 1 To codeBytes.OptionIDs.Length - 1
                    length = br.ReadInt16()
                    codeBytes.OptionIDs(writeIndex).OptionIDsByte = New Byte(length) {}
                Next
                length = br.ReadInt16()
                codeBytes.ExpirationDateByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.LastRunRevByte = New Byte(length) {}
                length = br.ReadInt16()
                codeBytes.LicenseFormByte = New Byte(length) {}
                ' Reads the whole rest of the file, as in the format 100 reader: the requested
                ' count is one more than what remains.
                ReDim rawData(CInt(fs.Length - fs.Position + 1))
                rawData = br.ReadBytes(rawData.Length - 1)
            Catch ex As Exception
                hasError = True
            Finally
                br.Close()
                fs.Close()
            End Try
            If Not hasError AndAlso codeRecord.CodeFormat = CodeFormat110 Then
                ' Same every-second-byte backward descrambling as in ReadCodeFile100.
                ReDim decoded(CInt((rawData.Length - 1) / 2 - 1))
                writeIndex = 0
                For readIndex = UBound(rawData) - 1 To 0 Step -2
                    decoded(writeIndex) = rawData(readIndex)
                    writeIndex += 1
                Next
                Try
                    readIndex = 0
                    For writeIndex = 0 To UBound(codeBytes.HaspFormatByte)
                        codeBytes.HaspFormatByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.UserIDByte)
                        codeBytes.UserIDByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.UserNameByte)
                        codeBytes.UserNameByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.AppIDByte)
                        codeBytes.AppIDByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.AppVerByte)
                        codeBytes.AppVerByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For optionIndex = 1 To UBound(codeBytes.OptionIDs)
                        For writeIndex = 0 To UBound(codeBytes.OptionIDs(optionIndex).OptionIDsByte)
                            codeBytes.OptionIDs(optionIndex).OptionIDsByte(writeIndex) = decoded(readIndex)
                            readIndex += 1
                        Next
                    Next
                    For writeIndex = 0 To UBound(codeBytes.ExpirationDateByte)
                        codeBytes.ExpirationDateByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.LastRunRevByte)
                        codeBytes.LastRunRevByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                    For writeIndex = 0 To UBound(codeBytes.LicenseFormByte)
                        codeBytes.LicenseFormByte(writeIndex) = decoded(readIndex)
                        readIndex += 1
                    Next
                Catch ex As Exception
                    hasError = True
                End Try
                If Not hasError Then
                    Try
                        codeRecord.HaspFormat = CShort(Trim(Text.Encoding.Default.GetString(codeBytes.HaspFormatByte)))
                        codeRecord.UserID = Trim(Text.Encoding.Default.GetString(codeBytes.UserIDByte))
                        codeRecord.UserName = Trim(Text.Encoding.Default.GetString(codeBytes.UserNameByte))
                        codeRecord.AppID = CInt(Text.Encoding.Default.GetString(codeBytes.AppIDByte))
                        codeRecord.AppVer = CShort(Text.Encoding.Default.GetString(codeBytes.AppVerByte))
                        codeRecord.OptionIDs = New Integer(UBound(codeBytes.OptionIDs)) {}
                        For writeIndex = 1 To UBound(codeBytes.OptionIDs)
                            codeRecord.OptionIDs(writeIndex) = CInt(Text.Encoding.Default.GetString(codeBytes.OptionIDs(writeIndex).OptionIDsByte))
                        Next
                        codeRecord.ExpirationDate = CDate(Text.Encoding.Default.GetString(codeBytes.ExpirationDateByte))
                        codeRecord.LastRunRev = CShort(Text.Encoding.Default.GetString(codeBytes.LastRunRevByte))
                        ' LicenseForm is parsed as Short and widened into the Integer field; the
                        ' values tested later are 2 in IsTrialLicense and 4 in IsNetworkLicense.
                        codeRecord.LicenseForm = CShort(Text.Encoding.Default.GetString(codeBytes.LicenseFormByte))
                    Catch ex As Exception
                        hasError = True
                    End Try
                    If Not hasError AndAlso codeRecord.HaspFormat = HaspFormat300 Then
                        result = True
                    End If
                End If
            End If
            Return result
        End Function
#End Region
#End Region
#Region "内部関数"
        ''' <summary>
        ''' Records the application identity and must run before RegisterAppOption, which needs
        ''' appOptions to exist, and before VerifyLicense, which needs CodeFileName. Name becomes
        ''' appName &amp; " Ver." plus the version, for example major 3 and minor 5 give "Ver.3.05"
        ''' and Version 305. Always returns True.
        ''' </summary>
        Friend Shared Function InitializeApp(ByVal appID As Long, ByVal appName As String, ByVal majorVersion As Integer, ByVal minorVersion As Integer, ByVal revision As Integer, ByVal optionExist As Boolean, ByVal appPath As String) As Boolean
            Dim result As Boolean = True
            SoftLicenseAppInfo.ID = appID
            SoftLicenseAppInfo.Name = appName & " Ver." & Format(majorVersion, "") & "." & Format(minorVersion, "00")
            SoftLicenseAppInfo.Version = majorVersion * 100 + minorVersion
            SoftLicenseAppInfo.Revision = revision
            SoftLicenseAppInfo.OptionExist = optionExist
            SoftLicenseAppInfo.AppPath = appPath
            CodeFileName = appPath
            ' A trailing backslash is added only when missing, so "Dir" and "Dir\" both lead to
            ' "Dir\1234.code" for appID 1234.
            If Right(CodeFileName, 1) <> "\" Then
                CodeFileName = CodeFileName & "\"
            End If
            CodeFileName = CodeFileName & CStr(appID) & ".code"
            ' Resets the option tables to just the unused index 0, so a repeated call drops
            ' options registered and granted earlier.
            validOptionCount = 0
            ReDim validOptions(validOptionCount)
            ReDim appOptions(0)
            Return result
        End Function

        ''' <summary>
        ''' Adds a display name for an option ID and returns False, without changes, if that ID is
        ''' already registered. Entries are used only for message text in IsOptionLicensed; they do
        ''' not grant anything.
        ''' </summary>
        Friend Shared Function RegisterAppOption(ByVal optionID As Long, ByVal optionName As String) As Boolean
            Dim result As Boolean = False
            For i As Integer = 1 To appOptions.Length - 1
                If appOptions(i).appOptionID = optionID Then
                    Return result
                End If
            Next
            ' ReDim Preserve to the current Length raises the upper bound by one, so the new entry
            ' lands at the old Length.
            ReDim Preserve appOptions(appOptions.Length)
            appOptions(appOptions.Length - 1).appOptionID = optionID
            appOptions(appOptions.Length - 1).appOptionName = optionName
            result = True
            Return result
        End Function

        ''' <summary>
        ''' Reads the key first, because its user ID picks the license file, then reads and matches
        ''' the license file. Each failure shows a message unless silent is set and returns False.
        ''' On success it stores the granted options, the user name, the expiry date and the license
        ''' form for the query methods, and saves the current revision to the settings store.
        ''' </summary>
        Friend Shared Function VerifyLicense(Optional ByVal silent As Boolean = False) As Boolean
            Dim result As Boolean = False
            Dim isMatched As Boolean
            Dim haspError As Short = 0
            result = False
            If Not ReadHaspData(silent, haspError) Then
                If Not silent Then
                    ' An error code of 0 here means the key read failed without a status, for
                    ' example through an exception, so the message omits the code.
                    If haspError = 0 Then
                        MsgBox("『" & SoftLicenseAppInfo.Name & "』を起動するための適切な HASPプロテクト が見つかりません！！！", MsgBoxStyle.Exclamation, SoftLicenseAppInfo.Name)
                    Else
                        MsgBox("HASPエラー: " & CStr(haspError) & vbCrLf & vbCrLf & "『" & SoftLicenseAppInfo.Name & "』を起動するための適切な HASPプロテクト が見つかりません！！！", MsgBoxStyle.Exclamation, SoftLicenseAppInfo.Name)
                    End If
                End If
            Else
                ' A per-user file "<appID>.code.<userID>" is preferred when it exists.
                ' CodeFileName itself is overwritten, so the suffix stays in place for later
                ' calls.
                If Dir(CodeFileName & "." & Trim(CodeFileIDStruct.UserID), FileAttribute.Normal) <> "" Then
                    CodeFileName = CodeFileName & "." & Trim(CodeFileIDStruct.UserID)
                End If
                If Not ReadCodeFile(CodeFileName) Then
                    If Not silent Then
                        MsgBox("『" & SoftLicenseAppInfo.Name & "』を起動するための適切な CODEファイル が見つかりません！！！", MsgBoxStyle.Exclamation, SoftLicenseAppInfo.Name)
                    End If
                Else
                    ' The last run revision is loaded from the per-user settings under key "LR",
                    ' with "0" when absent; on success it is replaced below by the current
                    ' revision.
                    HaspIDStruct.LastRunRev = CShort(GetSetting("ソフトウェアセンター", SoftLicenseAppInfo.Name, "LR", "0"))
                    isMatched = False
                    ' All must hold: the file and key agree on user ID and user name (trimmed),
                    ' both AppIDs equal the app's ID, and the file's AppVer equals Version (for
                    ' example 305 for Ver.3.05).
                    If Trim(HaspIDStruct.UserID) = Trim(CodeFileIDStruct.UserID) AndAlso Trim(HaspIDStruct.UserName) = Trim(CodeFileIDStruct.UserName) AndAlso HaspIDStruct.AppID = CodeFileIDStruct.AppID AndAlso SoftLicenseAppInfo.ID = HaspIDStruct.AppID AndAlso SoftLicenseAppInfo.ID = CodeFileIDStruct.AppID AndAlso SoftLicenseAppInfo.Version = HaspIDStruct.AppVer Then
                        isMatched = True
                    End If
                    If Not isMatched Then
                        If Not silent Then
                            MsgBox("『" & SoftLicenseAppInfo.Name & "』を起動するための適切な CODEファイル または HASPプロテクト が見つかりません！！！", MsgBoxStyle.Exclamation, SoftLicenseAppInfo.Name)
                        End If
                    Else
                        HaspIDStruct.LastRunRev = CShort(SoftLicenseAppInfo.Revision)
                        SaveSetting("ソフトウェアセンター", SoftLicenseAppInfo.Name, "LR", CStr(HaspIDStruct.LastRunRev))
                        ' Because index 0 is unused, UBound gives the option count; for a file
                        ' with options 7 and 9, the count is 2 and validOptions holds them at
                        ' indexes 1 and 2.
                        validOptionCount = UBound(HaspIDStruct.OptionIDs)
                        ReDim validOptions(validOptionCount)
                        Dim i As Integer
                        For i = 1 To validOptionCount
                            validOptions(i) = HaspIDStruct.OptionIDs(i)
                        Next
                        userName = Trim(HaspIDStruct.UserName)
                        expirationDate_ = HaspIDStruct.ExpirationDate
                        LicenseForm_ = HaspIDStruct.LicenseForm
                        result = True
                    End If
                End If
            End If
            Return result
        End Function

        ''' <summary>
        ''' Returns True whatever silent is; it performs no key or file check.
        ''' </summary>
        Friend Shared Function IsLicenseBypassed(Optional ByVal silent As Boolean = False) As Boolean
            Dim result As Boolean = True
            Return result
        End Function

        ''' <summary>
        ''' Searches the granted options from the last one down to index 1. If nothing matches, VB
        ''' leaves the loop counter at 0, so i &gt; 0 means found. With validOptions {_, 7, 9},
        ''' asking for 7 stops at i = 1 (True), while asking for 5 ends at i = 0 (False). When
        ''' validOptionCount is 0, the loop does not run, i stays 0 and the result is False.
        ''' </summary>
        Friend Shared Function IsOptionLicensed(ByVal optionID As Integer, Optional ByVal showMessage As Boolean = False) As Boolean
            Dim isLicensed As Boolean
            Dim i As Integer
            For i = validOptionCount To 1 Step -1
                If validOptions(i) = optionID Then
                    Exit For
                End If
            Next
            isLicensed = i > 0
            ' The message uses the registered name when RegisterAppOption knew the ID, and a
            ' generic sentence otherwise; the result is the same either way.
            If showMessage And Not isLicensed Then
                Dim optionName As String = ""
                For i = 1 To appOptions.Length - 1
                    If appOptions(i).appOptionID = optionID Then
                        optionName = appOptions(i).appOptionName
                        Exit For
                    End If
                Next
                If optionName = "" Then
                    MessageBox.Show("取得しているライセンスでは、このオプションはご利用できません！！！", SoftLicenseAppInfo.Name, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show("取得しているライセンスでは 『 " & optionName & " 』 をご利用できません！！！", SoftLicenseAppInfo.Name, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
            Return isLicensed
        End Function

        ''' <summary>
        ''' Returns the trimmed user name from the license file, or Nothing until a VerifyLicense
        ''' call succeeds.
        ''' </summary>
        Friend Shared Function GetLicensedUserName() As String
            Dim name As String = userName
            Return name
        End Function

        ''' <summary>
        ''' Returns the license file's expiry date as stored by VerifyLicense; this class does not
        ''' compare it with the current date, and it stays the default Date until success.
        ''' </summary>
        Friend Shared Function GetExpirationDate() As DateTime
            Return expirationDate_
        End Function
#End Region
#Region "内部関数 HASPプロテクト 関連 CODEファイル バージョン1．1"
        ''' <summary>
        ''' True only when the stored LicenseForm is 2; format 100 files and unverified state give
        ''' 0.
        ''' </summary>
        Friend Shared Function IsTrialLicense() As Boolean
            Dim result As Boolean
            If LicenseForm_ = 2 Then
                result = True
            Else
                result = False
            End If
            Return result
        End Function

        ''' <summary>
        ''' True only when the stored LicenseForm is 4, which can come only from a format 110 file.
        ''' </summary>
        Friend Shared Function IsNetworkLicense() As Boolean
            Dim result As Boolean
            If LicenseForm_ = 4 Then
                result = True
            Else
                result = False
            End If
            Return result
        End Function
#End Region
    End Class
End Namespace

' Holds the application-wide state that the forms share: the open job document Bo2data, folder
' names, print options, input-check flags and a most-recent-files list, along with helpers that
' act on that state. SaveBo2Data and LoadBo2data move the job document to and from UTF-8 XML
' files, using the file dialogs where needed. A successful save pushes the path into
' HistoryPathName, and the three registry routines keep that list in step with a key under the
' current user's registry hive. The remaining routines read the ARF, LVL and HDG data files, work
' out scale ranges and step sizes, fit a quadratic by least squares, split CSV and clipboard text,
' and format strings.
Imports BO2main
Namespace Global.BochoApp
Module AppGlobals
    '共通変数定義

    Public UserName As String = ""
    Public FormPosX As Long = 0
    Public FormPosY As Long = 0
    Public DataFolderName As String
    Public TableFolderName As String
    Public TableFolderGalteVia As String
    Public TableFolderHDG As String
    Public TableFolderLVL As String
    Public TableFolderARF As String
    Public TableFolderXls As String
    Public TempFolder As String
    Public MetaFileName As String
    Public BitmapFileName As String

    Public SourceExecuteFlag As Boolean = False

    Public modCommon As BO2main.ClassBO2Data.ClsIniSettei
    ''' <summary>
    ''' The job document currently open. LoadBo2data replaces it with a new instance, and
    ''' SaveBo2Data serializes it and writes its path fields back after a successful write.
    ''' </summary>
    Public Bo2data As BO2main.ClassBO2Data.ClsBo2Data
    Public Bo2solve As BO2main.ClassBO2Calc.ClsBo2AnaData
    Public ActivePI As Integer
    Public ActivePJ As Integer
    ''' <summary>
    ''' Filled by ClipBoardGetText, which replaces it on every call. It is an empty grid with
    ''' RowCount 0 when the clipboard holds no text.
    ''' </summary>
    Public ClipBoardText As TextGrid
    Public JobDataChangeFlag As Boolean

    Public 厳密解法FrmFlag As Boolean = False
    Public 厳密解法Frm As BO2main.frm横越流式

    '印刷コントロール対応　20130807
    Public PrnKomoku(20) As Integer
    Public PrnKomokuName(20) As String
    Public PrnKomokuMax As Integer
    Public OutputPageNo As Integer
    Public OutputNoDate As Integer
    Public OutputA4TateOnly As Integer
    Public OutputMaxTime As Integer = 0
    Public PrintMaxTime As Long

    '履歴制御関連
    Public StartPosInFileMenu As Integer = 0
    ''' <summary>
    ''' Slot 0 holds the entry count as text, and slots 1 to 10 hold file paths with the most recent
    ''' first. SetHistoryPathNameToReg never lets the count exceed 10, which matches the array's
    ''' upper bound.
    ''' </summary>
    Public HistoryPathName() As String = {"", "", "", "", "", "", "", "", "", "", ""}

    '項目ごとの処理用 20180821 
    Public PrnCalculationBasisFlag As Boolean
    Public PrnCalculationKanbenFlag As Boolean
    Public PrnCalculationKozuiBakiFlag As Boolean
    Public PrnCalculationKozuiArrivalFlag As Boolean
    Public PrnCalculationEturyuSekiFlag As Boolean
    Public PrnCalculationOrificeSizeFlag As Boolean

    '必要データ入力判定用 20180821 
    Public PondFlag As Boolean
    Public HoryuFlag As Boolean
    Public Pond2SouSikiFlag As Boolean
    Public HydoroDataFlag As Boolean = False
    Public ActualRainFallDataFlag As Boolean = False

    ''' <summary>
    ''' Starts at -1, which lies outside any zero-based index.
    ''' </summary>
    Public BottomOrificeIndex As Integer = -1

    '要求仕様書項目20:ユーザー設定の色
    Public ReadOnlyColor As Color = Color.FromArgb(235, 235, 235)
    Public HeaderBackColor As Color = Color.FromArgb(0, 235, 235)
    Public BOCHO2_ImportFlag As Boolean = False
    Public KasenHoryuKeisanFlag As Integer

    ''' <summary>
    ''' SaveFlag=True with an existing file name saves silently to the stored path. Otherwise a Save
    ''' As dialog is shown, pre-filled with the stored path or with a default new-file name in
    ''' DataFolderName.
    ''' </summary>
    Public Sub SaveBo2Data(ByVal SaveFlag As Boolean)
        Dim ret As Long
        Dim FilePath As String = Bo2data.DataFilePath
        Dim PathName As String = Bo2data.DataPathName
        Dim FileName As String = Bo2data.DataFileName
        Dim sfd As New SaveFileDialog()
        If PathName = "" Then
            PathName = DataFolderName
        End If
        If FilePath = "" Then
            FileName = "新しいファイル.Bo2"
            FilePath = PathName & "\" & FileName
        End If
        sfd.FileName = FilePath
        sfd.InitialDirectory = PathName
        ' The test uses the document's stored DataFileName, not the local FileName, so a document
        ' that has never been saved always goes through the dialog even when SaveFlag is True.
        If SaveFlag And Bo2data.DataFileName <> "" Then
            ' 1 is the numeric value of DialogResult.OK, so the direct path and the dialog path
            ' meet at the same check below.
            ret = 1
        Else
            sfd.Filter = "Super BOCHO-2ファイル(*.BO2)|*.BO2|すべてのファイル(*.*)|*.*"
            sfd.FilterIndex = 1
            sfd.Title = "保存先のファイルを選択してください"
            sfd.RestoreDirectory = True
            sfd.OverwritePrompt = True
            sfd.CheckPathExists = True
            ret = sfd.ShowDialog()
        End If
        If ret = 1 Then
            Try
                Dim SaveFileName As String = sfd.FileName
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(BO2main.ClassBO2Data.ClsBo2Data))
                ' An OK-only box, so it informs the user but cannot cancel the write.
                MsgBox("ファイル名＝" & SaveFileName & vbCrLf & vbCrLf & "を書き込みます", MsgBoxStyle.OkOnly)
                If System.IO.File.Exists(SaveFileName) Then
                    ' The existing file goes to the recycle bin instead of being overwritten,
                    ' which keeps the previous copy recoverable.
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(SaveFileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                End If
                ' Stamped before serializing so that the save date is stored in the file itself.
                Bo2data.DateOfDataSave = DateTime.Today
                ' UTF8Encoding(False) writes no byte-order mark, and LoadBo2data reads with the
                ' same encoding.
                Using sw As New System.IO.StreamWriter(SaveFileName, False, New System.Text.UTF8Encoding(False))
                    serializer.Serialize(sw, Bo2data)
                    sw.Close()
                End Using
                ' The path fields are updated only after Serialize returns. If an exception
                ' occurs, the document keeps its old path and the history list is left untouched.
                Bo2data.DataFilePath = sfd.FileName
                Bo2data.DataPathName = System.IO.Path.GetDirectoryName(sfd.FileName)
                Bo2data.DataFileName = System.IO.Path.GetFileName(sfd.FileName)
                SetHistoryPathNameToReg(sfd.FileName)
            Catch ex As Exception
                MsgBox("書き込み中にエラーが発生しました" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 on success, -1 when no file was chosen or the dialog was cancelled, and -2 when
    ''' reading or deserializing failed. LoadFlag=True with an existing FilePath loads directly; in
    ''' every other case the open dialog is shown.
    ''' </summary>
    Public Function LoadBo2data(ByVal LoadFlag As Boolean, ByVal FilePath As String) As Integer
        Dim ret As Integer
        Dim dlgRet As Long
        Dim PathName As String = ""
        Dim ofd As New OpenFileDialog()
        ret = 0
        ' Without a direct load request, the dialog is pre-filled with the newest history entry.
        ' The Try covers a count in slot 0 that is not numeric.
        If Not (LoadFlag And FilePath <> "") Then
            Try
                If CInt(HistoryPathName(0)) > 0 Then
                    FilePath = HistoryPathName(1)
                Else
                    FilePath = ""
                End If
            Catch ex As Exception
                FilePath = ""
            End Try
        End If
        Try
            PathName = System.IO.Path.GetDirectoryName(FilePath)
            System.IO.Path.GetFileName(FilePath)
        Catch ex As Exception
            PathName = ""
        End Try
        ofd.FileName = FilePath
        ofd.InitialDirectory = PathName
        If FilePath <> "" Then
            ' CLng(True) is -1 in VB, so dlgRet is -1 exactly when the file exists and 0 when it
            ' does not.
            dlgRet = CLng(System.IO.File.Exists(FilePath))
            If dlgRet <> -1 Then
                MsgBox("指定したファイルは存在しません", MsgBoxStyle.OkOnly)
            End If
        Else
            dlgRet = 0
        End If
        ' Example: LoadFlag=True, FilePath exists, dlgRet=-1, which leads to dlgRet=1 and a load
        ' with no dialog. If the file is missing, the message above is followed by the dialog.
        If LoadFlag And FilePath <> "" And dlgRet = -1 Then
            dlgRet = 1
        Else
            ofd.Filter = "Super BOCHO-2ファイル(*.BO2)|*.BO2|すべてのファイル(*.*)|*.*"
            ofd.FilterIndex = 1
            ofd.Title = "開くファイルを選択してください"
            ofd.RestoreDirectory = True
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True
            dlgRet = ofd.ShowDialog()
            FilePath = ofd.FileName
        End If
        If dlgRet = 1 Then
            ' In the direct branch, ofd.FileName was set to FilePath earlier, so both branches
            ' read the path that is later stored on the document.
            Dim OpenFileName As String = ofd.FileName
            Try
                Using sr As New System.IO.StreamReader(OpenFileName, New System.Text.UTF8Encoding(False))
                    ' Bo2data is reassigned only if Deserialize returns. When it throws, the
                    ' previously open document stays in place and the function returns -2.
                    Bo2data = CType(New System.Xml.Serialization.XmlSerializer(GetType(BO2main.ClassBO2Data.ClsBo2Data)).Deserialize(sr), BO2main.ClassBO2Data.ClsBo2Data)
                    sr.Close()
                    Bo2data.DataFilePath = FilePath
                    Bo2data.DataPathName = System.IO.Path.GetDirectoryName(FilePath)
                    Bo2data.DataFileName = System.IO.Path.GetFileName(FilePath)
                End Using
            Catch ex As Exception
                MsgBox("読み込み中にエラーが発生しました" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly)
                ret = -2
            End Try
        Else
            ret = -1
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Moves PathName to slot 1 and shifts the older entries down one place, then writes slots 0 to
    ''' count to the registry. Slot 0 must already hold a numeric count, as loaded by
    ''' GetHistoryPathNameToReg.
    ''' </summary>
    Public Sub SetHistoryPathNameToReg(ByVal PathName As String)
        Dim i, found As Integer
        Dim cnt As Integer = CInt(HistoryPathName(0))
        Dim last As Integer = 0
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("JalveVan\SuperBOCHO2\HistoryPathName")
        found = 0
        For i = 1 To cnt
            If HistoryPathName(i) = PathName Then
                found = i
                Exit For
            End If
        Next
        ' Example with [A,B,C] and count 3: saving B finds it at 2, shifts A to slot 2 and gives
        ' [B,A,C] with count 3. Saving a new D shifts every entry, giving [D,A,B,C] with count 4.
        If found = 0 Then
            last = cnt + 1
        Else
            last = found
        End If
        For i = last - 1 To 1 Step -1
            ' With a full list of 10, a new path gives last=11. Slot 10 is then not copied into,
            ' so the oldest entry is dropped.
            If i + 1 <= 10 Then
                HistoryPathName(i + 1) = HistoryPathName(i)
            End If
        Next
        HistoryPathName(1) = PathName
        If found = 0 Then
            cnt = cnt + 1
        End If
        If cnt > 10 Then
            cnt = 10
        End If
        HistoryPathName(0) = Format(cnt, "")
        For i = 0 To cnt
            ' Values are named HistoryPathName_0 to HistoryPathName_n, where the _0 value holds
            ' the count.
            regkey.SetValue("HistoryPathName_" & Format(i, ""), HistoryPathName(i))
        Next
        regkey.Close()
    End Sub

    Public Sub GetHistoryPathNameToReg()
        Dim i As Integer
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("JalveVan\SuperBOCHO2\HistoryPathName")
        i = 0
        ' A missing count value defaults to "0", so on first use the loop below does not run and
        ' the list stays empty.
        HistoryPathName(0) = CStr(regkey.GetValue("HistoryPathName_" & Format(i, ""), "0"))
        For i = 1 To CInt(HistoryPathName(0))
            HistoryPathName(i) = CStr(regkey.GetValue("HistoryPathName_" & Format(i, "")))
        Next
        regkey.Close()
    End Sub

    Public Sub RemoveHistoryPathNameFromReg()
        Dim i As Integer
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("JalveVan\SuperBOCHO2\HistoryPathName")
        i = 0
        ' The count is re-read from the registry, not from memory, so the values deleted are
        ' exactly those stored. DeleteValue with False ignores any value that is already missing.
        ' The in-memory paths in slots 1 and above are not cleared.
        HistoryPathName(0) = CStr(regkey.GetValue("HistoryPathName_" & Format(i, ""), "0"))
        For i = 0 To CInt(HistoryPathName(0))
            regkey.DeleteValue("HistoryPathName_" & Format(i, ""), False)
        Next
        regkey.Close()
    End Sub

    ''' <summary>
    ''' Returns the number of .ARF files directly inside path, with their full paths in filename. An
    ''' empty folder gives an empty array, whose UBound is -1, so the count is 0.
    ''' </summary>
    Public Function GetJisekiKouuName(ByVal path As String, ByRef filename() As String) As Integer
        filename = System.IO.Directory.GetFiles(path, "*.ARF", System.IO.SearchOption.TopDirectoryOnly)
        Dim cnt As Integer = UBound(filename, 1) + 1
        Return cnt
    End Function

    Public Sub ReadJisekiFile_V7(ByVal FilePath As String, ByRef JisekiKouu As BO2main.ClassBO2Data.ClsJisekiKouu)
        Dim DataCount As Integer, ReadCount As Integer, LineNo As Integer
        Dim LineText As String = ""
        ' Eleven slots, 0 to 10. A line with more than eleven comma-separated fields makes
        ' CutCSVline index past the end and throw.
        Dim Items(10) As String
        Dim TimeMM As Integer
        Using sr As New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding("Shift_JIS"))
            LineText = sr.ReadLine()
            LineNo = 1
            TimeMM = 0
            Do While LineText IsNot Nothing
                CutCSVline(LineText, Items)
                Select Case LineNo
                    Case 1
                        JisekiKouu.StartDate = Items(0)
                        JisekiKouu.StartTime = Items(2)
                        JisekiKouu.StepTime = 10
                        JisekiKouu.ContinueTime = 24
                    Case 2
                        DataCount = CInt(Val(Items(0)))
                        ReadCount = 0
                        TimeMM = 0
                    Case Is > 2
                        If ReadCount < DataCount Then
                            ReadCount = ReadCount + 1
                            Dim rain As New BO2main.ClassBO2Data.ClsJisekiKouu.ClsRainFall()
                            rain.Rain = Val(Items(0))
                            rain.TimeMM = TimeMM
                            JisekiKouu.RainFall.Add(rain)
                            TimeMM = TimeMM + 10
                        Else
                            JisekiKouu.UpdateTime = Items(0)
                        End If
                End Select
                LineText = sr.ReadLine()
                LineNo = LineNo + 1
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Deserializes an XML rainfall file. JisekiKouu is assigned only if deserialization succeeds,
    ''' so on an error the caller's object is left as it was and only a message is shown.
    ''' </summary>
    Public Sub ReadJisekiFile_ARF(ByVal FilePath As String, ByRef JisekiKouu As BO2main.ClassBO2Data.ClsJisekiKouu)
        Dim ReadFileName As String = FilePath
        MsgBox("ファイル名＝" & ReadFileName & vbCrLf & "を読み込みます", MsgBoxStyle.OkOnly)
        Try
            Using sr As New System.IO.StreamReader(ReadFileName, New System.Text.UTF8Encoding(False))
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(BO2main.ClassBO2Data.ClsJisekiKouu))
                JisekiKouu = CType(serializer.Deserialize(sr), BO2main.ClassBO2Data.ClsJisekiKouu)
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox("読み込み中にエラーが発生しました" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Function GetKasenSuiiName(ByVal path As String, ByRef filename() As String) As Integer
        filename = System.IO.Directory.GetFiles(path, "*.LVL", System.IO.SearchOption.TopDirectoryOnly)
        Dim cnt As Integer = UBound(filename, 1) + 1
        Return cnt
    End Function

    ''' <summary>
    ''' Same pattern as ReadJisekiFile_ARF for the LVL type: the ByRef target changes only after a
    ''' successful Deserialize.
    ''' </summary>
    Public Sub ReadKasenSuiiFile_LVL(ByVal FilePath As String, ByRef KasenSuii As BO2main.ClassBO2Data.ClsKasenSuii)
        Dim ReadFileName As String = FilePath
        MsgBox("ファイル名＝" & ReadFileName & vbCrLf & "を読み込みます", MsgBoxStyle.OkOnly)
        Try
            Using sr As New System.IO.StreamReader(ReadFileName, New System.Text.UTF8Encoding(False))
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(BO2main.ClassBO2Data.ClsKasenSuii))
                KasenSuii = CType(serializer.Deserialize(sr), BO2main.ClassBO2Data.ClsKasenSuii)
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox("読み込み中にエラーが発生しました" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Public Function GetHdgFileName(ByVal path As String, ByRef filename() As String) As Integer
        filename = System.IO.Directory.GetFiles(path, "*.HDG", System.IO.SearchOption.TopDirectoryOnly)
        Dim cnt As Integer = UBound(filename, 1) + 1
        Return cnt
    End Function

    ''' <summary>
    ''' Same pattern for HDG files: on a read error the caller's HdgData keeps its previous value.
    ''' </summary>
    Public Sub ReadHdgFile(ByVal FilePath As String, ByRef HdgData As BO2main.ClassBO2Data.ClsHdgData)
        Dim ReadFileName As String = FilePath
        MsgBox("ファイル名＝" & ReadFileName & vbCrLf & "を読み込みます", MsgBoxStyle.OkOnly)
        Try
            Using sr As New System.IO.StreamReader(ReadFileName, New System.Text.UTF8Encoding(False))
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(BO2main.ClassBO2Data.ClsHdgData))
                HdgData = CType(serializer.Deserialize(sr), BO2main.ClassBO2Data.ClsHdgData)
                sr.Close()
            End Using
        Catch ex As Exception
            MsgBox("読み込み中にエラーが発生しました" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    'ハイドロファイルのデータを池の流入ハイドログラフにする（属性 1 の池）
    Public Sub SetHdgDataToPond(ByVal HdgData As BO2main.ClassBO2Data.ClsHdgData, ByVal Pond As BO2main.ClassBO2Data.ClsBo2Data.ClsPondOneData)
        Pond.HdgStepTime = HdgData.StepTime
        Pond.HdgContinueTime = HdgData.ContinueTime
        ' A new list is built from the values, so later edits to the pond's series and to the file
        ' data do not affect each other.
        Pond.HdgData = New List(Of Double)(HdgData.HdgData)
    End Sub

    ''' <summary>
    ''' Splits on every comma, trims each field and removes all double quotes. A comma inside quotes
    ''' still splits. Returns the number of fields, and every slot of RetText is cleared first.
    ''' </summary>
    Public Function CutCSVline(ByVal inLine As String, ByRef RetText() As String) As Integer
        Dim cnt As Integer
        Dim idx As Integer = 0
        Dim Line As String = inLine
        Dim i As Integer
        Dim ch As String = ""
        Dim item As String = ""
        For i = 0 To UBound(RetText, 1)
            RetText(i) = ""
        Next
        ' The trailing comma makes the loop emit the last field. Example: "a, b" becomes "a, b,"
        ' and yields "a" and "b" with a count of 2.
        Line = Line & ","
        For i = 1 To Len(Line)
            ch = Mid(Line, i, 1)
            If ch = "," Then
                item = Trim(item)
                item = item.Replace("""", "")
                RetText(idx) = item
                idx = idx + 1
                item = ""
            Else
                item = item & ch
            End If
        Next
        cnt = idx
        Return cnt
    End Function

    ''' <summary>
    ''' Chooses a major pitch Mpit, a step Spit, a start value Mbase and a number format from the
    ''' data range. It then steps Mmin and Mmax by Spit from Mbase until they bracket Dmin and Dmax.
    ''' </summary>
    Public Sub GetMemoriInfo(ByVal Dmin As Double, ByVal Dmax As Double, ByRef Mmin As Double, ByRef Mmax As Double, ByRef Mpit As Double, ByRef Spit As Double, ByRef Mfrm As String)
        Dim Mbase As Double
        Dim Drange As Double = Dmax - Dmin
        If Drange >= 100000 Then
            Mpit = 50000
            Spit = 5000
            Mbase = 100000
            Mfrm = "#0"
        ElseIf Drange >= 50000 Then
            Mpit = 10000
            Spit = 1000
            Mbase = 50000
            Mfrm = "#0"
        ElseIf Drange >= 10000 Then
            Mpit = 5000
            Spit = 500
            Mbase = 10000
            Mfrm = "#0"
        ElseIf Drange >= 5000 Then
            Mpit = 1000
            Spit = 100
            Mbase = 5000
            Mfrm = "#0"
        ElseIf Drange >= 1000 Then
            Mpit = 500
            Spit = 50
            Mbase = 1000
            Mfrm = "#0"
        ElseIf Drange >= 500 Then
            Mpit = 100
            Spit = 10
            Mbase = 500
            Mfrm = "#0"
        ElseIf Drange >= 250 Then
            Mpit = 50
            Spit = 10
            Mbase = 500
            Mfrm = "#0"
        ElseIf Drange >= 100 Then
            Mpit = 20
            Spit = 5
            Mbase = 100
            Mfrm = "#0"
        ElseIf Drange >= 50 Then
            Mpit = 10
            Spit = 1
            Mbase = 10
            Mfrm = "#0"
        ElseIf Drange >= 40 Then
            Mpit = 10
            Spit = 1
            Mbase = 10
            Mfrm = "#0"
        ElseIf Drange >= 30 Then
            Mpit = 10
            Spit = 1
            Mbase = 10
            Mfrm = "#0"
        ElseIf Drange >= 20 Then
            Mpit = 5
            Spit = 1
            Mbase = 5
            Mfrm = "#0"
        ElseIf Drange >= 15 Then
            Mpit = 5
            Spit = 1
            Mbase = 1
            Mfrm = "#0"
        ElseIf Drange >= 10 Then
            Mpit = 1
            Spit = 0.2
            Mbase = 1
            Mfrm = "#0"
        ElseIf Drange >= 5 Then
            Mpit = 1
            Spit = 0.1
            Mbase = 1
            Mfrm = "#0"
        ElseIf Drange >= 1 Then
            Mpit = 1
            Spit = 0.1
            Mbase = 1
            Mfrm = "#0"
        ElseIf Drange >= 0.5 Then
            Mpit = 0.1
            Spit = 0.01
            Mbase = 0.5
            Mfrm = "#0.0"
        ElseIf Drange >= 0.1 Then
            Mpit = 0.02
            Spit = 0.004
            Mbase = 0.1
            Mfrm = "#0.00"
        ElseIf Drange >= 0.05 Then
            Mpit = 0.01
            Spit = 0.005
            Mbase = 0.05
            Mfrm = "#0.00"
        Else
            Mpit = 0.001
            Spit = 0.0005
            Mbase = 0.001
            Mfrm = "#0.000"
        End If
        ' Example: Dmin=12.3 and Dmax=47.8 give a range of 35.5, so Spit=1 and Mbase=10. Mmin
        ' climbs 10, 11, 12 and stops because 12.3 is not above 13. Mmax climbs from 10 to 48, the
        ' first value not below 47.8.
        Mmin = Mbase
        ' A minimum of exactly 0 pins the scale to start at 0 instead of stepping.
        If Dmin <> 0 Then
            If Dmin > Mmin Then
                Do While Dmin > Mmin + Spit
                    Mmin = Mmin + Spit
                Loop
            ElseIf Dmin < Mmin Then
                Do While Dmin < Mmin
                    Mmin = Mmin - Spit
                Loop
            End If
        Else
            Mmin = 0
        End If
        Mmax = Mbase
        If Dmax < Mmax Then
            Do While Dmax < Mmax - Spit
                Mmax = Mmax - Spit
            Loop
        ElseIf Dmax > Mmax Then
            Do While Dmax > Mmax
                Mmax = Mmax + Spit
            Loop
        End If
        ' Rounding to three decimals removes the drift that builds up from repeated addition of
        ' fractional steps such as 0.1.
        Mmin = Val(Format(Mmin, "#0.000"))
        Mmax = Val(Format(Mmax, "#0.000"))
    End Sub

    ''' <summary>
    ''' Works on hours. Ranges up to 720 use fixed pairs. Beyond 720, the major pitch is whole days
    ''' at roughly a tenth of Tmax, and the step is a quarter of it.
    ''' </summary>
    Public Sub GetMemoriInfoHr(ByVal Tmax As Integer, ByRef Mpit As Integer, ByRef Spit As Integer)
        Select Case Tmax
            Case Is <= 24
                Mpit = 4
                Spit = 1
            Case Is <= 48
                Mpit = 6
                Spit = 2
            Case Is <= 72
                Mpit = 6
                Spit = 2
            Case Is <= 96
                Mpit = 12
                Spit = 3
            Case Is <= 120
                Mpit = 12
                Spit = 3
            Case Is <= 240
                Mpit = 24
                Spit = 6
            Case Is <= 360
                Mpit = 24
                Spit = 12
            Case Is <= 480
                Mpit = 48
                Spit = 12
            Case Is <= 600
                Mpit = 48
                Spit = 12
            Case Is <= 720
                Mpit = 72
                Spit = 18
            Case Else
                ' Example: Tmax=1200 gives Int(1200/10/24)=5, so Mpit=120 and Spit=30. Tmax=721
                ' gives Int(3.004)=3, so Mpit=72 and Spit=18.
                Mpit = CInt(Int(Tmax / 10 / 24) * 24)
                Spit = CInt(Mpit / 4)
        End Select
    End Sub

    ''' <summary>
    ''' Tests whether Fval is a multiple of Mpit after scaling both by 10000 and rounding to Long,
    ''' which avoids floating remainders. Example: 0.3 and 0.1 become 3000 and 1000, whose remainder
    ''' is 0, so the result is True.
    ''' </summary>
    Public Function ChkMod0(ByVal Fval As Double, ByVal Mpit As Double) As Boolean
        Dim ret As Boolean = False
        Dim lVal As Long = CLng(Fval * 10000)
        Dim lPit As Long = CLng(Mpit * 10000)
        ' A pitch below 0.00005 rounds to 0, and the Long Mod then raises a division-by-zero
        ' exception.
        If lVal Mod lPit = 0 Then
            ret = True
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Straight-line interpolation, or extrapolation outside the interval, through (D1,Y1) and
    ''' (D2,Y2). Example: points (0,10) and (10,20) at Dp=4 give 14. Equal D1 and D2 give an
    ''' infinite or NaN Double, not an exception.
    ''' </summary>
    Public Function FuncY(ByVal Y1 As Double, ByVal Y2 As Double, ByVal D1 As Double, ByVal D2 As Double, ByVal Dp As Double) As Double
        Dim ret As Double = (Y2 - Y1) / (D2 - D1) * (Dp - D1) + Y1
        Return ret
    End Function

    ''' <summary>
    ''' Splits the name after its sixth character and returns the two parts on separate lines with a
    ''' blank line between them, each part prefixed by five full-width spaces. Example: "ABCDEFGHI"
    ''' becomes "ABCDEF" and "GHI".
    ''' </summary>
    Public Function MakeShoetName(ByVal sName As String) As String
        Dim s1 As String = ""
        Dim s2 As String = ""
        If Len(sName) > 6 Then
            s1 = StrLeft(sName, 6)
            s2 = Mid(sName, 7)
        Else
            s1 = sName
            s2 = ""
        End If
        s1 = "　　　　　" & s1
        s2 = "　　　　　" & s2
        Return s1 & vbCrLf & vbCrLf & s2
    End Function

    ''' <summary>
    ''' Splits on CRLF, trims each line and joins the pieces with no separator, so a name laid out
    ''' by MakeShoetName comes back as one string.
    ''' </summary>
    Public Function ReMakeShoetName(ByVal sName As String) As String
        Dim i As Integer
        Dim Lines() As String
        Dim ret As String = ""
        Lines = Split(sName, vbCrLf)
        For i = 0 To Lines.Count() - 1
            ret = ret & Trim(Lines(i))
        Next
        Return ret
    End Function

    Public Function MakePondLabelName(ByVal j As Integer) As String
        Dim label As String = ""
        label = "検討Case "
        ' Only 1 to 5 get a circled number. Any other j returns the prefix with nothing appended.
        Select Case j
            Case 1
                label = label & "①"
            Case 2
                label = label & "②"
            Case 3
                label = label & "③"
            Case 4
                label = label & "④"
            Case 5
                label = label & "⑤"
        End Select
        Return label
    End Function

    ''' <summary>
    ''' Fits y = rA·x² + rB·x + rC by least squares over the first s points. It builds the 3×3
    ''' normal equations with the right-hand side in column 3, solves them with Gauss, and reports
    ''' R2 as the spread of the fitted values divided by the spread of the data.
    ''' </summary>
    Public Sub Sai(ByRef Ax() As Double, ByRef Ay() As Double, ByVal s As Integer, ByRef rA As Double, ByRef rB As Double, ByRef rC As Double, ByRef R2 As Double)
        Dim i, j, k As Integer
        Dim Sol(3) As Double
        Dim Mat(3, 4) As Double
        For i = 0 To 2
            For j = 0 To 3
                Mat(i, j) = 0
            Next
        Next
        Dim Ym, Yc, Sy, Sr As Double
        For i = 0 To 2
            For j = 0 To 2
                For k = 0 To s - 1
                    ' Mat(i,j) is the sum of x^(i+j). Because 0^0 evaluates to 1, Mat(0,0) equals
                    ' s even when some x are zero.
                    Mat(i, j) = Mat(i, j) + Power(Ax(k), i + j)
                Next
            Next
        Next
        For i = 0 To 2
            For k = 0 To s - 1
                Mat(i, 3) = Mat(i, 3) + Power(Ax(k), i) * Ay(k)
            Next
        Next
        ' Sol(0), Sol(1) and Sol(2) are the coefficients of x⁰, x¹ and x², which is why they map
        ' to rC, rB and rA in that order.
        Gauss(Mat, Sol, 3)
        rC = Sol(0)
        rB = Sol(1)
        rA = Sol(2)
        Ym = 0
        Yc = 0
        For i = 0 To s - 1
            Ym += Ay(i)
            Yc = Yc + rA * Ax(i) ^ 2 + rB * Ax(i) + rC
        Next
        Ym /= s
        Yc /= s
        Sy = 0
        Sr = 0
        For i = 0 To s - 1
            Sy += (Ay(i) - Ym) ^ 2
            Sr += (rA * Ax(i) ^ 2 + rB * Ax(i) + rC - Yc) ^ 2
        Next
        ' If every Ay is equal, Sy is 0 and the Double division yields NaN or infinity.
        R2 = Sr / Sy
    End Sub

    ''' <summary>
    ''' Solves an N×N system whose right-hand side is in column N of Mat. Mat is overwritten in
    ''' place and the solution goes into Ans(0) to Ans(N-1).
    ''' </summary>
    Private Sub Gauss(ByRef Mat(,) As Double, ByRef Ans() As Double, ByVal N As Integer)
        Dim i, j, k, r, pr As Integer
        Dim Xs(N) As Double
        Dim Pivot, Factor, MaxVal As Double
        Dim Tmp(1, N + 1) As Double
        ' Rows are reordered by the largest absolute value in each column on the matrix as given,
        ' before any elimination is done.
        For i = 0 To N - 1
            MaxVal = 0
            pr = i
            For r = i To N - 1
                If Math.Abs(Mat(r, i)) > MaxVal Then
                    MaxVal = Math.Abs(Mat(r, i))
                    pr = r
                End If
            Next
            If pr <> i Then
                For j = 0 To N
                    Tmp(0, j) = Mat(i, j)
                    Mat(i, j) = Mat(pr, j)
                    Mat(pr, j) = Tmp(0, j)
                Next
            End If
        Next
        ' Forward elimination: each pivot row is divided by its pivot so that the diagonal becomes
        ' 1, and the rows below have that column subtracted out. A zero pivot produces infinities
        ' or NaN.
        For k = 0 To N - 1
            Pivot = Mat(k, k)
            Mat(k, k) = 1
            For j = k + 1 To N
                Mat(k, j) = Mat(k, j) / Pivot
            Next
            For i = k + 1 To N - 1
                Factor = Mat(i, k)
                For j = k + 1 To N
                    Mat(i, j) = Mat(i, j) - Factor * Mat(k, j)
                Next
                Mat(i, k) = 0
            Next
        Next
        ' Back substitution. Because the diagonal is 1, each unknown is the right-hand side minus
        ' the already-solved unknowns to its right.
        For i = N - 1 To 0 Step -1
            Xs(i) = Mat(i, N)
            For j = N - 1 To i + 1 Step -1
                Xs(i) = Xs(i) - Mat(i, j) * Xs(j)
            Next
        Next
        For i = 0 To N - 1
            Ans(i) = Xs(i)
        Next
    End Sub

    Private Function Power(ByVal x As Double, ByVal n As Double) As Double
        Dim ret As Double = x ^ n
        Return ret
    End Function

    ''' <summary>
    ''' Parses tab-separated clipboard text into ClipBoardText. Rows are split on CRLF and cells on
    ''' tabs, and the column count comes from the first row.
    ''' </summary>
    Public Sub ClipBoardGetText()
        Dim txt As String = ""
        ClipBoardText = New TextGrid()
        If Clipboard.ContainsData(DataFormats.Text) Then
            txt = Clipboard.GetText()
            ' One trailing CRLF is removed so that it does not produce an empty last row.
            If Right(txt, 2) = vbCrLf Then
                txt = Left(txt, Len(txt) - 2)
            End If
            Dim Lines() As String = Split(txt, vbCrLf)
            Dim Cols() As String = Split(Lines(0), vbTab)
            Dim RowC As Integer = Lines.Count()
            Dim ColC As Integer = Cols.Count()
            ClipBoardText = New TextGrid(RowC, ColC)
            Dim i, j As Integer
            For i = 0 To RowC - 1
                txt = Lines(i)
                Dim Cells() As String = Split(txt, vbTab)
                For j = 0 To ColC - 1
                    ' Rows shorter than the first row leave their extra cells as "", and cells
                    ' beyond the first row's width are dropped.
                    If j <= Cells.Count() - 1 Then
                        ClipBoardText.Str(i, j) = Cells(j)
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies when toFile is missing, or, if DateFlag is set, when toFile was last written earlier
    ''' than fromFile. Equal times do not copy, and with DateFlag False an existing toFile is never
    ''' replaced.
    ''' </summary>
    Public Sub CopyFileIfNew(ByVal fromFile As String, ByVal toFile As String, Optional ByVal DateFlag As Boolean = True)
        Dim CopyFlag As Boolean = False
        If Not System.IO.File.Exists(toFile) Then
            CopyFlag = True
        ElseIf DateFlag Then
            Dim fromDate As DateTime = System.IO.File.GetLastWriteTime(fromFile)
            If DateTime.Compare(System.IO.File.GetLastWriteTime(toFile), fromDate) = -1 Then
                CopyFlag = True
            End If
        End If
        If CopyFlag Then
            ' The current toFile is renamed to toFile.bak first, replacing any older .bak. This
            ' keeps one backup and lets File.Copy run without an overwrite flag.
            Dim bakFile As String = toFile & ".bak"
            If System.IO.File.Exists(bakFile) Then
                System.IO.File.Delete(bakFile)
            End If
            If System.IO.File.Exists(toFile) Then
                FileIO.FileSystem.RenameFile(toFile, System.IO.Path.GetFileName(bakFile))
            End If
            System.IO.File.Copy(fromFile, toFile)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first iLength characters, or the whole string when it is shorter.
    ''' </summary>
    Public Function StrLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        Dim ret As String
        If iLength <= stTarget.Length Then
            ret = Left(stTarget, iLength)
        Else
            ret = stTarget
        End If
        Return ret
    End Function

    ''' <summary>
    ''' iStart is 1-based. A start past the end gives "", and a start below 1 makes Substring throw.
    ''' </summary>
    Public Function StrMid1(ByVal stTarget As String, ByVal iStart As Integer) As String
        Dim ret As String
        If iStart <= stTarget.Length Then
            ret = stTarget.Substring(iStart - 1)
        Else
            ret = String.Empty
        End If
        Return ret
    End Function

    ''' <summary>
    ''' 1-based, like StrMid1. A length that runs past the end is cut to the rest of the string.
    ''' </summary>
    Public Function StrMid2(ByVal stTarget As String, ByVal iStart As Integer, ByVal iLength As Integer) As String
        Dim ret As String
        If iStart <= stTarget.Length Then
            If iStart + iLength - 1 <= stTarget.Length Then
                ret = stTarget.Substring(iStart - 1, iLength)
            Else
                ret = stTarget.Substring(iStart - 1)
            End If
        Else
            ret = String.Empty
        End If
        Return ret
    End Function

    Public Function StrRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        Dim ret As String
        If iLength <= stTarget.Length Then
            ret = Right(stTarget, iLength)
        Else
            ret = stTarget
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Right-aligns the formatted value in a field NumDigit characters wide. Example: 3.5 with
    ''' "#0.00" gives six spaces followed by "3.50". Longer text keeps only its rightmost NumDigit
    ''' characters.
    ''' </summary>
    Public Function StrFormat(ByVal Value As Double, ByVal Form As String, Optional ByVal NumDigit As Integer = 10) As Object
        Dim ret As Object
        Dim s As String = Format(Value, Form)
        ret = StrRight(Space(NumDigit) & s, NumDigit)
        Return ret
    End Function

    ''' <summary>
    ''' Zero gives "0" and magnitudes up to 0.009 use exponent form. Other values are rounded to
    ''' five decimals, with trailing zeros and any bare point removed. Example: 2.5 gives "2.50000"
    ''' and then "2.5", and 3 gives "3.00000" and then "3".
    ''' </summary>
    Public Function StrFormat(ByVal Value As Double) As String
        Dim ret As String
        Dim s As String = ""
        If Value = 0 Then
            ret = "0"
        ElseIf Math.Abs(Value) <= 0.009 Then
            ret = Format(Value, "E4")
        Else
            s = Format(Value, "#0.00000")
            Do While StrRight(s, 1) = "0"
                s = StrLeft(s, Len(s) - 1)
            Loop
            If StrRight(s, 1) = "." Then
                s = StrLeft(s, Len(s) - 1)
            End If
            ret = s
        End If
        Return ret
    End Function

    Public Sub Swap(ByRef Data1 As Double, ByRef Data2 As Double)
        Dim tmp As Double = Data1
        Data1 = Data2
        Data2 = tmp
    End Sub

    ''' <summary>
    ''' A simple grid of strings with its row and column counts, used to hold parsed clipboard text.
    ''' </summary>
    Public Class TextGrid
        Public RowCount As Integer
        Public ColCount As Integer
        Public Str(,) As String

        ''' <summary>
        ''' Leaves Str as Nothing, so callers should check RowCount before indexing.
        ''' </summary>
        Public Sub New()
            RowCount = 0
            ColCount = 0
        End Sub

        Public Sub New(ByVal RowC As Integer, ByVal ColC As Integer)
            RowCount = RowC
            ColCount = ColC
            Dim i, j As Integer
            ' The bounds RowCount and ColCount are inclusive, which adds one spare row and one
            ' spare column. Only cells 0 to RowC-1 by 0 to ColC-1 are set to "", and the spare
            ' ones stay Nothing.
            Dim work(RowCount, ColCount) As String
            For i = 0 To RowC - 1
                For j = 0 To ColC - 1
                    work(i, j) = ""
                Next
            Next
            Str = work
        End Sub
    End Class

End Module
End Namespace

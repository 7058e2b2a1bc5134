Module EOL_bas

    Friend Const LF As String = vbLf
    Friend Const CR As String = vbCr
    Friend Const CRLF As String = CR & LF

    ''' <summary>
    ''' The per-file answers yes and no are reset to unknown when a file finishes, so the next
    ''' binary file asks again. yesToAll and noToAll stay set.
    ''' </summary>
    Friend processBinary As pbr
    Friend ContinueShowingWarningDialog As Boolean

    Friend userCanceled As Boolean

    Private Enum inTypes
        Unknown = 1
        UNIX = 2
        MAC = 3
        PC = 4
    End Enum

    Friend Enum outTypes
        UNIX = 2
        MAC = 3
        PC = 4
    End Enum

    Friend Enum pbr
        unknown = 0
        yes = 1
        yesToAll = 2
        no = 3
        noToAll = 4
    End Enum

    '%% main starting point %%
    Friend Sub myMain()
        ' Creates the forms, optionally shows the startup warning and waits for it, then shows
        ' the main form. The wait loop pumps messages with DoEvents and ends only when
        ' ContinueShowingWarningDialog is set to False.
        Dim myfrmProgress As frmProgress
        Dim myfrmAskProcBinary As frmAskProcBinary
        Dim Wdlg As frmWarningDialog

        Try
            ' Changes to the root of the drive the program runs from, for example "C:\". For a
            ' UNC path ChDrive gets "\", throws, and the catch falls back to the root of the
            ' current drive.
            ChDrive(Left(My.Application.Info.DirectoryPath, 1))
            ChDir(Left(My.Application.Info.DirectoryPath, 3))
        Catch ex As Exception
            ChDir("\")
        End Try
        myfrmProgress = New frmProgress
        myfrmAskProcBinary = New frmAskProcBinary
        If frmMain.ShowStartupWarningToolStripMenuItem.Checked Then
            Wdlg = New frmWarningDialog
            Wdlg.Visible = True
            Wdlg.BringToFront()
            ContinueShowingWarningDialog = True
            Do While ContinueShowingWarningDialog = True
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Loop
            Wdlg.Close()
            frmMain.BringToFront()
        End If
        frmMain.Show()
    End Sub

    '%% procedure to change end-of-line chars for a given file
    Friend Sub changeEOL(ByRef fileName As String, _
      ByVal outType As outTypes, _
      ByRef errorNum As Integer, _
      ByRef errorText As String, _
      ByRef systemErrDesc As String)

        ' Converts one file by copying it line by line into a temp file, then replacing the
        ' original. On success errorNum is never assigned, so the caller must clear it first.
        ' On "no" for a binary file the sub returns with no error and the original unchanged.
        Dim InputRecord As String
        Dim lineCount As Integer
        Dim whichType As inTypes
        Dim outEOL As String
        Dim fIn As System.IO.StreamReader
        Dim fOutStream As System.IO.StreamWriter
        Dim bakFile As String
        Dim result As Integer

        Dim fTemp As String = "deleteMe.tmp"

        fOutStream = Nothing
        fIn = Nothing
        Try
            ' GetTempFileName creates an empty file on disk, which is why Finally removes a
            ' temp file left behind by an early exit.
            fTemp = System.IO.Path.GetTempFileName
            'Setup outEOL to be written to file
            Select Case outType
                Case outTypes.UNIX
                    outEOL = vbLf

                Case outTypes.PC
                    outEOL = vbCrLf

                Case outTypes.MAC
                    outEOL = vbCr

                Case Else
                    errorNum = 1
                    errorText = "Internal Error: Invalid end-of-line mode."
                    Exit Sub
            End Select
            lineCount = 0
            frmProgress.lblLineData.Text = CStr(lineCount)
            whichType = inTypes.Unknown

            If System.IO.File.Exists(fileName) Then
                'Collect a sample from the file's head
                Dim fLen As Int64 = My.Computer.FileSystem.GetFileInfo(fileName).Length
                ' The sample is capped at 20000 characters. The array bound is fLen, so it
                ' holds fLen+1 chars, and unread slots stay Chr(0).
                If fLen > 20000 Then fLen = 20000
                Dim inFileHead(CInt(fLen)) As Char

                Try
                    fIn = New System.IO.StreamReader(fileName)
                    fIn.Read(inFileHead, 0, inFileHead.Length)
                    fIn.Close()
                    fIn = Nothing
                Catch ex As Exception
                    errorNum = 6
                    errorText = "Cannot open/read input file '" & fileName & "':"
                    systemErrDesc = ex.Message
                    Exit Sub
                End Try

                Dim sampleString = New String(inFileHead) 'convert input to proper format for comparison
                Dim CRloc As Integer = sampleString.IndexOf(CR)
                Dim LFloc As Integer = sampleString.IndexOf(LF)

                'perform actions to check for input file type
                If CRloc >= 0 And LFloc = CRloc + 1 Then
                    whichType = inTypes.PC 'Found a CRLF
                ElseIf (LFloc = -1) And (CRloc >= 0) Then
                    whichType = inTypes.MAC 'Only Found a CR
                ElseIf (LFloc >= 0) And CRloc = -1 Then
                    whichType = inTypes.UNIX 'Only Found a LF
                Else
                    whichType = inTypes.Unknown 'No CR or LF found in sample
                End If
            End If
            'THE NEXT CODE OUTPUTS THE input file type selection on the screen
            With frmProgress.lblFromType
                Select Case whichType
                    Case inTypes.UNIX
                        .Text = "From File Type: Unix (LF)"
                    Case inTypes.MAC
                        .Text = "From File Type: Mac (CR)"
                    Case inTypes.PC
                        .Text = "From File Type: Windows (CRLF)"
                    Case inTypes.Unknown
                        .Text = "From File Type: Unknown"
                    Case Else
                        MsgBox("Internal error while showing the input file type.", , frmMain.Text)
                End Select
            End With
            'this code performs the actual processing
            Try
                ' Latin-1 maps each byte to one character and back, so bytes of any code page
                ' or a binary file pass unchanged. A byte order mark selects its own encoding,
                ' which Peek detects before the writer below takes it.
                fIn = New System.IO.StreamReader(fileName, System.Text.Encoding.GetEncoding(28591), True)
                fIn.Peek()
            Catch ex As Exception
                errorNum = 2
                errorText = "Cannot open input file '" & fileName & "':"
                systemErrDesc = ex.Message
                Exit Sub
            End Try

            Try
                ' The output keeps the input's encoding.
                fOutStream = New System.IO.StreamWriter(fTemp, False, fIn.CurrentEncoding)
            Catch ex As Exception
                errorNum = 3
                errorText = "Cannot open a temporary work file: '" & fTemp & "'."
                systemErrDesc = ex.Message
                Exit Sub
            End Try

            'loop reading & writing input until EOF

            Do
                Try
                    ' ReadLine ends a line at CR, LF or CRLF, so any input style is
                    ' normalized. The line comes back without its ending.
                    InputRecord = fIn.ReadLine()
                Catch ex As Exception
                    fOutStream.Close()
                    fOutStream = Nothing
                    errorNum = 5
                    errorText = "Cannot read input file '" & fileName & "':"
                    systemErrDesc = ex.Message
                    Exit Sub
                End Try
                If InputRecord Is Nothing Then Exit Do 'normal exit at EOF

                'check for binary characters in the record
                If isBinary(InputRecord) Then
                    ' The dialog is shown at most once per file. After "yes" the answer holds
                    ' for the rest of this file's lines.
                    If processBinary = pbr.unknown Then
                        askProcessBinary(fileName)
                        'askProcBinary is called and the answer is realized by the "processBinary" variable
                    End If
                    'handle the user's answer here
                    If processBinary = pbr.no Or processBinary = pbr.noToAll Then
                        'clean up and return
                        If processBinary = pbr.no Then processBinary = pbr.unknown
                        fOutStream.Close()
                        fOutStream = Nothing
                        Try
                            Kill(fTemp)
                            Exit Sub
                        Catch exx As Exception
                            'display error message
                            errorNum = 7
                            errorText = "Cannot delete temporary file '" & fTemp & "'."
                            systemErrDesc = exx.Message
                            Exit Sub
                        End Try

                    End If
                End If

                'Check if Cancel was selected inside frmAskProcBinary
                If userCanceled = True Then
                    fOutStream.Close()
                    fOutStream = Nothing
                    'clean up temp file
                    Try
                        Kill(fTemp)
                    Catch exx As Exception
                        errorNum = 7
                        errorText = "Cannot delete temporary file '" & fTemp & "'."
                        systemErrDesc = exx.Message
                        Exit Sub
                    End Try
                    If processBinary = pbr.no Then processBinary = pbr.unknown
                    Exit Sub
                End If

                Try
                    ' Every line, including the last, gets outEOL, so a file without a final
                    ' line ending gains one.
                    fOutStream.Write(InputRecord & outEOL)
                Catch ex As Exception
                    errorNum = 9
                    errorText = "Cannot write to temporary file '" & fTemp & "'."
                    systemErrDesc = ex.Message
                    Exit Sub
                End Try
                lineCount += 1 'line written, increment count

                ' The label is updated and messages are pumped every 1000 lines, so a cancel
                ' click is processed without slowing the loop.
                If lineCount Mod 1000 = 0 Then
                    frmProgress.lblLineData.Text = CStr(lineCount)
                    Application.DoEvents()
                End If
            Loop
            frmProgress.lblLineData.Text = CStr(lineCount)
            Application.DoEvents()
            fOutStream.Close() 'normal processing done, close the i/o files
            fOutStream = Nothing
            ' The input must be closed before the original is moved or deleted below.
            fIn.Close()
            fIn = Nothing

            ' Catches a cancel that arrived during the last DoEvents, after the loop's own
            ' check.
            If userCanceled = True Then
                Try
                    Kill(fTemp)
                Catch exx As Exception
                    errorNum = 7
                    errorText = "Cannot delete temporary file '" & fTemp & _
                     "'." & vbLf & "File '" & fileName & "' is unchanged."
                    systemErrDesc = exx.Message
                    Exit Sub
                End Try
                result = MsgBox("The current file is canceled." & vbLf & "Continue with other files?", vbQuestion + vbYesNo, frmMain.Text)
                ' Answering No leaves userCanceled set.
                If result = MsgBoxResult.Yes Then
                    userCanceled = False
                End If
                Exit Sub
            End If

            'Perform here the Backup and Overwrite if this was not a group processing cancelled by the user
            'and the output file is different from the input, or does not exist.

            'see if user wants to make backups
            If frmMain.chkMakeBackupCopies.Checked Then
                bakFile = makeBackupName(fileName)
            Else
                bakFile = Nothing
            End If
            If bakFile IsNot Nothing Then
                'delete any old backup file with the same name
                If IO.File.Exists(bakFile) Then Kill(bakFile)
                'Make backup file
                Try
                    System.IO.File.Move(fileName, bakFile)
                Catch ex As Exception
                    errorNum = 10
                    errorText = "Cannot make backup file """ & _
                    bakFile & """" & vbLf & "File not converted:"
                    systemErrDesc = ex.Message
                    Exit Sub
                End Try
            End If

            'Delete existing output file by that name, if exists
            Try
                ' After a backup the original has already been moved, so this only runs
                ' without backups.
                If System.IO.File.Exists(fileName) Then Kill(fileName)
            Catch ex As Exception
                errorNum = 11
                errorText = "Cannot delete file " & vbLf & """" & _
                  fileName & """:"
                systemErrDesc = ex.Message
                Exit Sub
            End Try

            'Move temp file to output file name
            Try
                System.IO.File.Move(fTemp, fileName)
            Catch ex As Exception
                errorNum = 8
                errorText = "Cannot move temporary file " & vbLf & """" & _
                fTemp & """ to " & vbLf & """" & fileName & """:"
                systemErrDesc = ex.Message
                Exit Sub
            End Try

            'Return to calling program
            Exit Sub

        Catch ex As Exception
            errorNum = 4
            errorText = "Error while processing """ & fileName & """:"
            systemErrDesc = ex.Message
        Finally
            If processBinary = pbr.yes Then
                processBinary = pbr.unknown
            End If
            If fOutStream IsNot Nothing Then
                fOutStream.Close()
            End If
            If fIn IsNot Nothing Then
                fIn.Close()
            End If
            'Don't keep a temp file, unless it could not be deleted (7) or holds the only
            'converted copy that error 8 names
            If IO.File.Exists(fTemp) Then
                If My.Computer.FileSystem.GetFileInfo(fTemp).Length = 0 Or (errorNum <> 7 And errorNum <> 8) Then
                    Kill(fTemp)
                End If
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns fileName &amp; ".BAK" plus a two-digit number ("0#" gives 01 to 99). It uses the
    ''' first unused one, or BAK99 if all are taken, for example "a.txt.BAK03" when BAK01 and
    ''' BAK02 exist.
    ''' </summary>
    Private Function makeBackupName(ByVal fileName As String) As String
        Dim BakVersion As Integer 'current value of version
        Dim bakName As String

        BakVersion = 0
        Do
            BakVersion += 1
            bakName = fileName & ".BAK" & BakVersion.ToString("0#")
        Loop While (System.IO.File.Exists(bakName) = True) And (BakVersion <> 99)
        Return bakName
    End Function

    Friend Function MyRev() As String
        With My.Application.Info.Version
            ' Major 2, Minor 5 gives "2.5". Build and revision are dropped.
            Return .Major.ToString & "." & .Minor.ToString
        End With
    End Function

    ''' <summary>
    ''' Shows the binary-file question and polls until processBinary leaves unknown. Nothing
    ''' else ends the loop, so the dialog must always set an answer.
    ''' </summary>
    Friend Sub askProcessBinary(ByRef fileName As String)
        'display Binary Dialog and disable other forms 
        'Inform user of existing binary file and ask for action to be taken
        frmAskProcBinary.lblBinaryFileName.Text = Right(fileName, 70)
        frmProgress.Enabled = False
        frmAskProcBinary.Visible = True
        frmAskProcBinary.BringToFront()
        Do While processBinary = pbr.unknown
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        'Once user answers, reenable the forms, keeping the focus on the Progress form
        frmAskProcBinary.Visible = False
        frmProgress.Enabled = True
        frmProgress.BringToFront()
    End Sub

    ''' <summary>
    ''' Codes 8 to 13 (backspace, tab, LF, VT, FF, CR) are allowed. Codes 0 to 7, 14 to 31 and
    ''' 128 or above mark the line as binary, so non-ASCII text also triggers the question. An
    ''' empty string returns False.
    ''' </summary>
    Friend Function isBinary(ByRef s As String) As Boolean

        'See Reason@ http://support.microsoft.com/figures/en-us/187551_6.gif

        Dim iChar As Integer
        For i = 1 To s.Length
            'Get ascii value of each character in the string
            iChar = Asc(Mid(s, i, 1))
            If iChar <= 7 OrElse iChar >= 128 OrElse (iChar >= 14 And iChar <= 31) Then
                'iChar is binary, return True
                Return True
            End If
        Next
        'All characters in string are ok.
        Return False
    End Function

    ''' <summary>
    ''' Returns the first character, or the character after a "   (" marker if present. For
    ''' example, "Data   (D:)" gives "D". An empty s throws on Substring.
    ''' </summary>
    Friend Function extractDriveLetter(ByVal s As String) As String
        Dim d As String
        Dim w As Integer
        d = s.Substring(0, 1)
        w = s.IndexOf("   (")
        If w > -1 Then d = s.Substring(w + 4, 1)
        Return d
    End Function

End Module

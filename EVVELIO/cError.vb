''' <summary>
''' Appends error and info entries to daily, size-capped log files under the user's application data
''' folder, and deletes week-old logs from an application folder. LogErrors and LogInfo derive the
''' same file name from the lowercased executable name and today's date, create any missing folders
''' and file, then append lines only while the file is under a byte limit. LogErrors alone keeps
''' state between calls: the two private fields remember the last error logged, so an identical
''' error repeated straight away from the same application path is not written again. Every method
''' turns failing statements into skips, so none of them raises an error to its caller.
''' </summary>
Public Class cError

    ''' <summary>
    ''' Error number, description, module and procedure joined with no separator, stored after each
    ''' non-repeated LogErrors call.
    ''' </summary>
    Private smErrorMsgPrevious As String
    Private smAppPathPrevious As String

    Sub LogErrors(ByRef sAppPath As String, ByRef sAppExeName As String, _
                  ByRef lngErrNumber As Integer, ByRef strErrDescription As String, _
                  ByRef strErrModule As String, ByRef strErrProcedure As String, _
                  Optional ByRef sMajor As String = "", _
                  Optional ByRef sMinor As String = "", _
                  Optional ByRef sRevision As String = "", _
                  Optional ByRef prefixDirectory As String = "")
        ' With Resume Next, a failing statement such as a locked file write is skipped and the
        ' following statement runs, so an entry can be partly written.
        On Error GoTo ErrorHandler
        Dim lngFileSize As Long
        Dim intCtr As Integer
        Dim sDay As String
        Dim sMonth As String
        Dim sYear As String
        Dim sErr As String
        Dim sLogFile As String
        Dim sLogPath As String
        Dim sLogFileFull As String

        ' Only the immediately preceding error is compared; error A, then B, then A again writes
        ' all three entries.
        If String.Concat(CStr(lngErrNumber), strErrDescription, strErrModule, strErrProcedure) =
           smErrorMsgPrevious And smAppPathPrevious = sAppPath Then
            'do nothing, we are in a loop
        Else
            sLogPath = String.Concat(My.Application.Info.DirectoryPath, "\Logs\")
            ' With a prefix such as "Foo" the folder is app data\Foo\Logs\; without one, Logs sits
            ' directly under app data.
            If prefixDirectory = "" Then
                sLogPath = String.Concat(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "\Logs\")
            Else
                sLogPath = String.Concat(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "\", prefixDirectory, "\Logs\")
            End If


            ' The trailing backslash leaves an empty last element, so "C:\A\Logs\" splits into
            ' {"C:", "A", "Logs", ""}; the loop checks and creates "C:", "C:\A" and "C:\A\Logs" in
            ' turn, ending with "C:\A\Logs\".
            Dim dirs As String() = Split(sLogPath, "\")
            Dim path As String = dirs(0) ' This is the drive letter
            For intCtr = 1 To UBound(dirs)
                If Not My.Computer.FileSystem.DirectoryExists(path) Then
                    My.Computer.FileSystem.CreateDirectory(path)
                End If
                path = path & "\" & dirs(intCtr)
            Next

            sLogPath = path
            sErr = LCase(sAppExeName)
            sLogFile = ".log"


            ' The integer date parts become strings; month and day are padded to two digits, so
            ' month 3, day 7 gives "0307" followed by the four-digit year.
            sMonth = System.DateTime.Today.Month
            sDay = System.DateTime.Today.Day
            sYear = System.DateTime.Today.Year
            If Len(sMonth) = 1 Then sMonth = "0" & sMonth
            If Len(sDay) = 1 Then sDay = "0" & sDay
            sLogFile = sErr & "-" & sMonth & sDay & sYear & sLogFile
            sLogFileFull = sLogPath & sLogFile

            ' An empty file is created first so GetFileInfo has a file whose length can be read.
            If Not My.Computer.FileSystem.FileExists(sLogFileFull) Then
                My.Computer.FileSystem.WriteAllText(sLogFileFull, String.Empty, False)
            End If

            lngFileSize = My.Computer.FileSystem.GetFileInfo(sLogFileFull).Length
            ' Once an entry pushes the file above 1024000 bytes, the marker is written once and
            ' later calls write nothing to that day's file.
            If lngFileSize < 1024000 Then
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "+++++++++++++++++++++++++++++++++++++++++" & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Event Description: " & strErrDescription & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Event Number: " & lngErrNumber & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Module Name: " & sErr & "." & strErrModule & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Procedure Name: " & strErrProcedure & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Version Number: " & sMajor & "." & sMinor & "." & sRevision & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "Date: " & Now & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, vbNewLine, True)

                lngFileSize = My.Computer.FileSystem.GetFileInfo(sLogFileFull).Length
                If lngFileSize > 1024000 Then
                    My.Computer.FileSystem.WriteAllText(sLogFileFull, "+++++++++++++++++++++++++++++++++++++++++" & vbNewLine, True)
                    My.Computer.FileSystem.WriteAllText(sLogFileFull, "LOG FILE SIZE LIMITATION REACHED" & vbNewLine, True)
                    My.Computer.FileSystem.WriteAllText(sLogFileFull, "+++++++++++++++++++++++++++++++++++++++++" & vbNewLine, True)
                End If
            End If
            ' Recorded even when the file was full and nothing was written, so a repeat of that
            ' error is still suppressed.
            smErrorMsgPrevious = String.Concat(CStr(lngErrNumber), strErrDescription, strErrModule, strErrProcedure)
            smAppPathPrevious = sAppPath
        End If
        Exit Sub

ErrorHandler:
        Resume Next
    End Sub


    ''' <summary>
    ''' Builds the same dated file name as LogErrors, but allows 2048000 bytes and writes a two-line
    ''' entry with no separator line.
    ''' </summary>
    Sub LogInfo(ByRef sAppPath As String, ByRef sAppExeName As String, ByRef sInfo As String, Optional ByRef prefixDirectory As String = "")
        On Error GoTo ErrorHandler
        Dim lngFileSize As Long
        Dim sDay As String
        Dim sMonth As String
        Dim sYear As String
        Dim sErr As String
        Dim sLogFile As String
        Dim sLogPath As String
        Dim sLogFileFull As String

        sLogPath = String.Concat(My.Application.Info.DirectoryPath, "\Logs\")

        If prefixDirectory = "" Then
            ' Without a prefix, info goes to a fixed company-named folder, not the folder
            ' LogErrors uses; with the same prefix and executable name, both methods share one
            ' file.
            sLogPath = String.Concat(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "\BELNOREL Technology Group\Logs\")
        Else
            sLogPath = String.Concat(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "\", prefixDirectory, "\Logs\")
        End If

        ' Only the final folder is checked; CreateDirectory creates any missing parent folders
        ' along with it.
        If Not My.Computer.FileSystem.DirectoryExists(sLogPath) Then
            My.Computer.FileSystem.CreateDirectory(sLogPath)
        End If


        sErr = LCase(sAppExeName)
        sLogFile = ".log"

        sMonth = System.DateTime.Today.Month
        sDay = System.DateTime.Today.Day
        sYear = System.DateTime.Today.Year
        If Len(sMonth) = 1 Then sMonth = "0" & sMonth
        If Len(sDay) = 1 Then sDay = "0" & sDay
        sLogFile = sErr & "-" & sMonth & sDay & sYear & sLogFile
        sLogFileFull = sLogPath & sLogFile


        If Not My.Computer.FileSystem.FileExists(sLogFileFull) Then
            My.Computer.FileSystem.WriteAllText(sLogFileFull, String.Empty, False)
        End If


        lngFileSize = My.Computer.FileSystem.GetFileInfo(sLogFileFull).Length
        If lngFileSize < 2048000 Then
            My.Computer.FileSystem.WriteAllText(sLogFileFull, "Info: " & sInfo & vbNewLine, True)
            My.Computer.FileSystem.WriteAllText(sLogFileFull, "Date: " & Now & vbNewLine, True)
            lngFileSize = My.Computer.FileSystem.GetFileInfo(sLogFileFull).Length
            If lngFileSize > 2048000 Then
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "+++++++++++++++++++++++++++++++++++++++++" & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "LOG FILE SIZE LIMITATION REACHED" & vbNewLine, True)
                My.Computer.FileSystem.WriteAllText(sLogFileFull, "+++++++++++++++++++++++++++++++++++++++++" & vbNewLine, True)
            End If
        End If
        Exit Sub

ErrorHandler:
        Resume Next
    End Sub

    ''' <summary>
    ''' Looks in sAppPath\Logs\, not the application data folders the two logging methods write to.
    ''' </summary>
    Sub PurgeLogs(ByRef sAppPath As String, ByRef sAppExeName As String)
        On Error GoTo ErrorHandler
        Dim sLog As String
        Dim sLogPath As String
        Dim oFileInfo As System.IO.FileInfo
        Dim oDirInfo As System.IO.DirectoryInfo
        Dim oFiles() As System.IO.FileInfo

        sLogPath = sAppPath & "\Logs\"
        sLog = LCase(sAppExeName)
        If My.Computer.FileSystem.DirectoryExists(sLogPath) Then
            'delete old log files as necessary
            oDirInfo = My.Computer.FileSystem.GetDirectoryInfo(sLogPath)
            ' Matches any .log file whose name begins with the lowercased executable name.
            oFiles = oDirInfo.GetFiles(sLog & "*.log")
            For Each oFileInfo In oFiles
                ' A file is deleted when its creation time is more than seven days before the
                ' current moment, not before midnight.
                If oFileInfo.CreationTime < DateAdd(Microsoft.VisualBasic.DateInterval.Day, -7, Now) Then
                    oFileInfo.Delete()
                End If
            Next oFileInfo
        End If
        Exit Sub

ErrorHandler:
        Resume Next
    End Sub
End Class

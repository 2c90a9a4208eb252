' Copies a local folder tree, file by file, to another local folder, an FTP server or an SFTP
' server, and holds the per-file routines that move or sync single files. Each folder routine
' fills the shared _fileList with CollectFiles, takes the last segment of the source path as the
' folder name at the destination, creates the destination folders, and then passes each
' target/source pair to a per-file routine. The per-file routines write status text and progress
' tokens into the shared mithajt array. The local sync routines also append each written path to
' kiment. The sync routines compare modification times with a tolerance of under five seconds, and
' the two-way variant lets the user decide when the target is newer.
Imports Microsoft.VisualBasic.FileIO
Imports System
Imports Jscape.Sftp
Imports Jscape.Ssh
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies mit into hova as the folder hova, Elvalaszto, mymag, keeping the layout below mit.
    ''' For each file, mappa is called on the target path before SyncFilePairReversed receives it,
    ''' with the target first and the source second, the same order the other per-file routines use.
    ''' </summary>
    Private Sub mappamasolRegebbinel(ByVal mit As String, ByVal hova As String)
        mithajt(4) += "PVA0"
        _fileList.Clear()
        CollectFiles(mit)
        ' The file count goes into mithajt(3) before any file is handled, so the progress total is
        ' known up front.
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim mymag As String = mit
        ' Each pass cuts off everything up to and including the first Elvalaszto, because InStr
        ' counts from 1 and Substring from 0. With a backslash separator, C:\x\dir becomes x\dir
        ' and then dir. If mit ends in a separator, mymag ends up empty.
        Do While InStr(mymag, Elvalaszto) <> 0
            mymag = mymag.Substring(InStr(mymag, Elvalaszto))
        Loop
        If My.Computer.FileSystem.DirectoryExists(hova & Elvalaszto & mymag) = False Then
            MkDir(hova & Elvalaszto & mymag)
        End If
        ' _fileList is read with indexes from 1 to Count. An empty list skips the loop, but the
        ' destination folder has already been made.
        For sd1 As Integer = 1 To _fileList.Count
            ForrasFajl = _fileList(sd1)
            ' Substring(Len(mit)) keeps the leading separator of the relative part, so none is
            ' added after mymag. For example, mit C:\x\dir, file C:\x\dir\2\a.jpg and hova D:\b
            ' give D:\b\dir\2\a.jpg.
            CelFajl = hova & Elvalaszto & mymag & _fileList(sd1).ToString.Substring(Len(mit))
            mappa(CelFajl)
            SyncFilePairReversed(CelFajl, ForrasFajl)
        Next
    End Sub
    ''' <summary>
    ''' FTP variant of the folder copy: the remote root is almappa, and paths below it are joined
    ''' with "/".
    ''' </summary>
    Private Sub mappamasolf(ByVal mit As String)
        mithajt(4) += "PVA0"
        _fileList.Clear()
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim mymag As String = mit
        Do While InStr(mymag, Elvalaszto) <> 0
            mymag = mymag.Substring(InStr(mymag, Elvalaszto))
        Loop
        ' An upload makes no folder, so almappa/mymag and every subfolder of mit are made first.
        mappasitf(almappa & "/" & mymag)
        For Each almappa1 As String In My.Computer.FileSystem.GetDirectories(mit, FileIO.SearchOption.SearchAllSubDirectories)
            ' Len(mit) + 1 strips mit and its separator, and SearchAllSubDirectories reaches
            ' nested folders at every depth. Local separators in the relative part are passed on
            ' unchanged here.
            mappasitf(almappa & "/" & mymag & "/" & almappa1.Substring(Len(mit) + 1))
        Next
        For sd1 As Integer = 1 To _fileList.Count
            ForrasFajl = _fileList(sd1)
            ' The +1 drops the leading backslash, so the path is mymag plus the part below mit,
            ' e.g. dir/2\a.jpg.
            CelFajl = mymag & "/" & _fileList(sd1).ToString.Substring(Len(mit) + 1)
            UploadFileFtp(CelFajl, ForrasFajl)
            ' hiba is checked after each upload, and the first error ends the run. Files not yet
            ' sent stay unsent, and those already uploaded are left in place.
            If hiba = True Then
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' SFTP variant of the folder copy: the given session is used for every folder creation and
    ''' every upload.
    ''' </summary>
    Private Sub smappamasolf(ByVal mit As String, ByRef sftp As Sftp)
        mithajt(4) += "PVA0"
        _fileList.Clear()
        CollectFiles(mit)
        mithajt(3) = "PM|" & _fileList.Count
        mithajt(6) = "UPD"
        Dim mymag As String = mit
        Do While InStr(mymag, Elvalaszto) <> 0
            mymag = mymag.Substring(InStr(mymag, Elvalaszto))
        Loop
        ' The remote folder almappa/mymag and its subfolders are made before any upload, since
        ' every file is written beneath them.
        smappasit(almappa & "/" & mymag, sftp)
        For Each almappa1 As String In My.Computer.FileSystem.GetDirectories(mit, FileIO.SearchOption.SearchAllSubDirectories)
            ' Unlike the FTP variant, local separators are replaced with "/" so that nested remote
            ' folder paths are well formed.
            smappasit(almappa & "/" & mymag & "/" & almappa1.Substring(Len(mit) + 1).Replace(Elvalaszto, "/"), sftp)
        Next
        For sd1 As Integer = 1 To _fileList.Count
            ForrasFajl = _fileList(sd1)
            ' CelFajl holds only the part below mit, because UploadFileSftp adds almappa and
            ' mymag. For example, C:\x\dir\2\a.jpg becomes 2/a.jpg and is written to
            ' almappa/dir/2/a.jpg.
            CelFajl = _fileList(sd1).ToString.Substring(Len(mit) + 1).Replace(Elvalaszto, "/")
            UploadFileSftp(CelFajl, ForrasFajl, mymag, sftp)
            If hiba = True Then
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Uploads one file over FTP. A source that no longer exists is skipped silently, with no
    ''' status line and no progress token.
    ''' </summary>
    Private Sub UploadFileFtp(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) = True Then
            ' Paths longer than 90 characters keep only their last 90, so the file name stays
            ' visible in the status text.
            If Len(sourcePath) > 90 Then
                ' The percentage is rounded with Math.Round, which rounds halves to even: 3 of 8
                ' gives 37.5, which becomes 38.
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            ' TextBox3 and TextBox4 fill the userinfo part of the URL and TextBox2 the host,
            ' followed by almappa and the relative target built by mappamasolf.
            feltolt(sourcePath, "ftp://" & TextBox3.Text & ":" & TextBox4.Text & "@" & TextBox2.Text & almappa & "/" & targetPath)
            ' PVAL is appended while the bar is below its maximum, and PVA0 once it has reached
            ' it. mithajt(6) is set to UPD in both cases.
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) += "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) += "PVA0"
                mithajt(6) = "UPD"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uploads one file through the given SFTP session to almappa/subFolder/targetPath. The status
    ''' and progress handling matches UploadFileFtp.
    ''' </summary>
    Private Sub UploadFileSftp(ByVal targetPath As String, ByVal sourcePath As String, ByVal subFolder As String, ByRef sftp As Sftp)
        If My.Computer.FileSystem.FileExists(sourcePath) = True Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            sftp.Upload(sourcePath, almappa & "/" & subFolder & "/" & targetPath)
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) += "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) += "PVA0"
                mithajt(6) = "UPD"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Syncs one local file pair, copying in the direction chosen by comparing timestamps when the
    ''' target already exists. A missing target is simply copied to.
    ''' </summary>
    Private Sub SyncFileTwoWay(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) = True Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) = True Then
                ' Both times are compared through their ToString text. This assumes the text is
                ' the date, a space, and then hours:minutes:seconds.
                _sourceTimeText = FileDateTime(sourcePath).ToString
                _targetTimeText = FileDateTime(targetPath).ToString
                _sourceTimePart = ""
                _targetTimePart = ""
                ' Collects the characters before the first space, which is the date part, and then
                ' drops that space.
                Do While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                Loop
                _sourceTimeText = _sourceTimeText.Substring(1)
                Do While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                Loop
                _targetTimeText = _targetTimeText.Substring(1)
                ' Seconds are compared only when both date texts are equal. Different dates go
                ' straight to the older/newer test below.
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    ' The hour text is converted to a number implicitly. For example, 10:15:30
                    ' gives 10*3600 + 15*60 + 30 = 36930.
                    _sourceSeconds = _sourceTimePart * 3600
                    _targetSeconds = _targetTimePart * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds += _sourceTimePart * 60 + _sourceTimeText
                    _targetSeconds += _targetTimePart * 60 + _targetTimeText
                    ' Differences from -4 to 4 seconds count as the same file, so a target at
                    ' 36933 against a source at 36930 is skipped. A difference of exactly 5 is not
                    ' skipped. The jump skips copying but still posts progress.
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        GoTo hatra
                    End If
                End If
                ' When the target is newer, Form5 asks the user unless mindigUjabbnal is set. In that
                ' case the eredmeny from the last answer is reused.
                If FileDateTime(sourcePath) < FileDateTime(targetPath) Then
                    If mindigUjabbnal = False Then
                        Form5.Label2.Text = "(" & sourcePath & ")"
                        Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = True
                        Form5.ShowDialog()
                    End If
                    ' 1 overwrites the target with the source, 2 copies the target back over the
                    ' source, and 3 leaves the routine. Any other value copies nothing but still
                    ' posts progress.
                    Select Case eredmeny
                        Case 1
                            FileCopy(sourcePath, targetPath)
                            ' kiment collects every overwritten path, each one followed by "|".
                            kiment = kiment & targetPath & "|"
                        Case 2
                            FileCopy(targetPath, sourcePath)
                            kiment = kiment & sourcePath & "|"
                        Case 3
                            ' Leaving here also skips the progress token for this file.
                            Exit Sub
                    End Select
                Else
                    ' A source that is newer than the target, or equally old, always overwrites
                    ' the target without asking.
                    FileCopy(sourcePath, targetPath)
                    kiment = kiment & targetPath & "|"
                End If
            Else
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"
            End If
' Both the skipped and the copied paths arrive here to advance the progress.
hatra:
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) += "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) += "PVA0"
                mithajt(6) = "UPD"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like SyncFileTwoWay, but once the times differ by five seconds or more, the source
    ''' always overwrites the target, even when the target is newer. No prompt is shown.
    ''' </summary>
    Private Sub SyncFileOneWay(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) = True Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) = True Then
                _sourceTimeText = FileDateTime(sourcePath).ToString
                _targetTimeText = FileDateTime(targetPath).ToString
                _sourceTimePart = ""
                _targetTimePart = ""
                Do While _sourceTimeText.Substring(0, 1) <> " "
                    _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                    _sourceTimeText = _sourceTimeText.Substring(1)
                Loop
                _sourceTimeText = _sourceTimeText.Substring(1)
                Do While _targetTimeText.Substring(0, 1) <> " "
                    _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                    _targetTimeText = _targetTimeText.Substring(1)
                Loop
                _targetTimeText = _targetTimeText.Substring(1)
                If _sourceTimePart = _targetTimePart Then
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds = _sourceTimePart * 3600
                    _targetSeconds = _targetTimePart * 3600
                    _sourceTimePart = ""
                    _targetTimePart = ""
                    Do While _sourceTimeText.Substring(0, 1) <> ":"
                        _sourceTimePart = _sourceTimePart & _sourceTimeText.Substring(0, 1)
                        _sourceTimeText = _sourceTimeText.Substring(1)
                    Loop
                    _sourceTimeText = _sourceTimeText.Substring(1)
                    Do While _targetTimeText.Substring(0, 1) <> ":"
                        _targetTimePart = _targetTimePart & _targetTimeText.Substring(0, 1)
                        _targetTimeText = _targetTimeText.Substring(1)
                    Loop
                    _targetTimeText = _targetTimeText.Substring(1)
                    _sourceSeconds += _sourceTimePart * 60 + _sourceTimeText
                    _targetSeconds += _targetTimePart * 60 + _targetTimeText
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        GoTo hatra
                    End If
                End If
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"
            Else
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"
            End If
hatra:
            ' Only mithajt(4) is updated here, and mithajt(6) is left as it was.
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) += "PVAL"
            Else
                mithajt(4) += "PVA0"
            End If
        End If
    End Sub
End Class

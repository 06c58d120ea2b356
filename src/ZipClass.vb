' Packs a directory tree into a zip archive with SharpZipLib and unpacks one back to disk. ZipData
' gathers every file path recursively through GetSubDirectories and strips the source root so
' entry names stay relative. It skips a fixed list of file names and writes each remaining file
' whole, with its CRC. UnZipDataFound scans an archive for known folder or file names. UnzipData
' writes entries under a target folder, skipping those that IsWithinDirectory finds resolve
' outside it. The output stream and the CRC object are shared fields that each ZipData call
' reuses.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Checksum

Public Class ZipClass
    ''' <summary>
    ''' Shared by every ZipData call: the archive writer is replaced on each call, and the checksum
    ''' object is reset before each file.
    ''' </summary>
    Private Shared strmZipOutputStream As ZipOutputStream
    Private Shared objCrc32 As New Crc32

    ''' <summary>
    ''' Appends each file path under myDirectory to FilesArray, then recurses depth-first into
    ''' subdirectories. The array always keeps one empty slot at its end: each path fills the last
    ''' slot and ReDim Preserve grows the array by one. Starting from a one-slot array with two
    ''' files gives length 3 with a trailing Nothing.
    ''' </summary>
    Public Shared Sub GetSubDirectories(ByRef FilesArray As String(), ByVal myDirectory As String)
        Dim i As Integer
        Dim aFiles As String()
        Dim Files As String

        'get all the files from the current directory and add them to the filesarray
        aFiles = Directory.GetFiles(myDirectory)
        For i = 0 To aFiles.Length - 1
            Files = aFiles(i)
            FilesArray(FilesArray.Length - 1) = Files
            ReDim Preserve FilesArray(FilesArray.Length)
        Next

        'get all the directories in the current directory
        Dim subDirectoryArray() As String = Directory.GetDirectories(myDirectory)
        Dim subDirectory As String

        For Each subDirectory In subDirectoryArray

            'recurse through call on each subdirectory
            GetSubDirectories(FilesArray, subDirectory)

        Next

    End Sub

    ''' <summary>
    ''' Writes every file under sSourceDir, except the listed names, to a new archive at sFileName,
    ''' overwriting any existing file there. Entry names are paths relative to sSourceDir, so
    ''' C:\src\img\a.png becomes img\a.png and folders survive extraction.
    ''' </summary>
    Public Shared Sub ZipData(ByVal sSourceDir As String, ByVal sFileName As String)
        Dim aTemp As String
        Dim sDirectory As String = sSourceDir
        Dim aFiles(0) As String

        Dim fileEntry As FileStream = Nothing
        Dim Buffer() As Byte
        Dim theEntry As ZipEntry

        Dim sFile As String

        strmZipOutputStream = New ZipOutputStream(File.Create(sFileName))
        Try
            ' Deflate level on SharpZipLib's 0 to 9 scale, trading speed against size.
            strmZipOutputStream.SetLevel(6)

            'get available files
            GetSubDirectories(aFiles, sSourceDir)

            'add to zip
            For Each aTemp In aFiles

                ' Skips the trailing empty slot that GetSubDirectories always leaves.
                If Not aTemp Is Nothing Then
                    sFile = aTemp.Replace(sSourceDir + Path.DirectorySeparatorChar, "")

                    'avoid some files
                    If Not ((sFile = "AxInterop.ShockwaveFlashObjects.dll") Or _
                        (sFile = "Boot.UI.dll") Or _
                        (sFile = "ColorPicker.ico") Or _
                        (sFile = "Eraser.ico") Or _
                        (sFile = "Example1.doc") Or _
                        (sFile = "~$ample1") Or _
                        (sFile = "fsButton.pdb") Or _
                        (sFile = "fsButton.dll") Or _
                        (sFile = "Gios.Word.dll") Or _
                        (sFile = "ICSharpCode.SharpZipLib.dll") Or _
                        (sFile = "Interop.ShockwaveFlashObjects.dll") Or _
                        (sFile = "NETXP.Components.Extenders.xml") Or _
                        (sFile = "NETXP.Components.Extenders.dll") Or _
                        (sFile = "NETXP.Controls.Bars.xml") Or _
                        (sFile = "NETXP.Controls.Bars.dll") Or _
                        (sFile = "NETXP.Library.xml") Or _
                        (sFile = "NETXP.Library.dll") Or _
                        (sFile = "NETXP.Win32.dll") Or _
                        (sFile = "QuestionBank.exe") Or _
                        (sFile = "QuestionBank.pdb") Or _
                        (sFile = "QuestionBank.xml") Or _
                        (sFile = "QuestionBank.vshost.exe") Or _
                        (sFile = "renlelia.bmp") Or _
                        (sFile = "SPB.dll")) Then

                        'open the file
                        fileEntry = File.OpenRead(aTemp)

                        'load file to buffer
                        ReDim Buffer(CInt(fileEntry.Length - 1))
                        ' The whole file is held in memory. ReDim Buffer(Length - 1) gives exactly
                        ' Length bytes, and an empty file gives an empty array.
                        fileEntry.Read(Buffer, 0, Buffer.Length)

                        'the File Entry name 
                        'wihout this you will loose your heirarchy
                        'and when you unzip all the files will be in 1 directory
                        theEntry = New ZipEntry(sFile)
                        ' Every entry is stamped with the current time, not with the file's own
                        ' timestamp.
                        theEntry.DateTime = Date.Now
                        theEntry.Size = fileEntry.Length

                        'close up the file
                        fileEntry.Close()

                        'have to get a crc value to store in the zip
                        objCrc32.Reset()
                        ' The Reset just before this makes the CRC cover only this file's bytes.
                        ' Crc and Size are set before PutNextEntry so the entry header carries
                        ' them.
                        objCrc32.Update(Buffer)
                        theEntry.Crc = objCrc32.Value

                        'put this new file into the zip
                        strmZipOutputStream.PutNextEntry(theEntry)
                        strmZipOutputStream.Write(Buffer, 0, Buffer.Length)
                    End If
                End If
            Next

            ' Finish writes the archive's central directory. The Close in Finally then releases
            ' the file even if a read failed.
            strmZipOutputStream.Finish()
        Finally
            If fileEntry IsNot Nothing Then fileEntry.Close()
            strmZipOutputStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text after the last backslash, trimmed: for C:\a\b.txt, InStrRev gives 5 and Mid
    ''' from 6 yields b.txt. A path with no backslash is returned unchanged and untrimmed, and only
    ''' a backslash counts as a separator.
    ''' </summary>
    Public Shared Function GetFileNameFromFullPath(ByVal sPath As String) As String

        Dim startPlace As Integer = InStrRev(sPath, "\")

        If startPlace > 0 Then
            Return Trim(Mid(sPath, startPlace + 1, Len(sPath)))
        Else
            Return sPath
        End If

    End Function

    ''' <summary>
    ''' Reports whether the archive holds an entry whose directory is exactly ClipArt, Equation or
    ''' Info, or whose file name is one of the listed data files, and stops at the first match. Only
    ''' the direct parent counts: ClipArt\x.png matches, but Data\ClipArt\x.png gives directory
    ''' Data\ClipArt and does not.
    ''' </summary>
    Public Shared Function UnZipDataFound(ByVal sFileName As String) As Boolean
        Dim founded As Boolean = False
        Dim zipStream As New ZipInputStream(File.OpenRead(sFileName))
        Dim theEntry As ZipEntry

        theEntry = zipStream.GetNextEntry()
        While Not IsNothing(theEntry)
            Dim sDirPath As String = Path.GetDirectoryName(theEntry.Name)
            Dim sFilePath As String = Path.GetFileName(theEntry.Name)

            If sDirPath = "ClipArt" Or _
                sDirPath = "Equation" Or _
                sDirPath = "Info" Then
                founded = True
                Exit While
            ElseIf sFilePath = "AcademicYear.xml" Or _
                    sFilePath = "ExamTypes.xml" Or _
                    sFilePath = "Information.xml" Or _
                    sFilePath = "Information.rits" Or _
                    sFilePath = "login info.txt" Or _
                    sFilePath = "PrevPapers.xml" Or _
                    sFilePath = "QuestionTypes.xml" Or _
                    sFilePath = "Sections.xml" Or _
                    sFilePath = "Setups.xml" Or _
                    sFilePath = "Users.xml" Then
                founded = True
                Exit While
            End If

            theEntry = zipStream.GetNextEntry()
        End While

        zipStream.Close()

        Return founded
    End Function

    ''' <summary>
    ''' Extracts each entry under sDirName. Paths are built by plain concatenation, so sDirName is
    ''' expected to end with a backslash. Entries that resolve outside that folder are skipped, and
    ''' directory entries only create folders.
    ''' </summary>
    Public Shared Sub UnzipData(ByVal sFileName As String, ByVal sDirName As String)

        Dim zipStream As New ZipInputStream(File.OpenRead(sFileName))
        Dim streamWriter As FileStream = Nothing
        Try
            Dim theEntry As ZipEntry
            Dim sDirectory As String = sDirName
            ' An empty sDirName resolves to the current directory, which then serves as the base
            ' for the containment check.
            Dim baseDirectory As String = Path.GetFullPath(If(sDirName = String.Empty, "." & "\", sDirName))
            theEntry = zipStream.GetNextEntry()

            While Not IsNothing(theEntry)

                Dim directoryName As String = Path.GetDirectoryName(theEntry.Name)
                Dim fileName As String = Path.GetFileName(theEntry.Name)

                Dim entryDirectory As String = sDirName
                ' With sDirName C:\out\ and entry Info\a.xml, this gives C:\out\Info\ with file
                ' name a.xml.
                If directoryName <> String.Empty Then entryDirectory = sDirName & directoryName & "\"

                If IsWithinDirectory(baseDirectory, entryDirectory & fileName) Then
                    'create the directory
                    sDirectory = entryDirectory
                    Directory.CreateDirectory(sDirectory)

                    ' Directory-only entries have an empty file name and stop after
                    ' CreateDirectory.
                    If fileName <> String.Empty Then
                        streamWriter = File.Create(sDirectory & fileName)

                        Dim size As Integer = 2048
                        ' An upper bound of 2048 gives a 2049-byte buffer. Read returns bytes of
                        ' the current entry only, and a return of 0 marks its end and ends the
                        ' copy loop.
                        Dim data(2048) As Byte
                        While True
                            size = zipStream.Read(data, 0, data.Length)
                            If size > 0 Then
                                streamWriter.Write(data, 0, size)
                            Else
                                Exit While
                            End If
                        End While

                        streamWriter.Close()
                    End If
                End If

                theEntry = zipStream.GetNextEntry()
            End While

        Finally
            ' Covers a write that threw before the inner Close; closing an already closed
            ' FileStream again has no effect.
            If streamWriter IsNot Nothing Then streamWriter.Close()
            zipStream.Close()
        End Try

    End Sub

    ''' <summary>
    ''' True when targetPath resolves to a path strictly below baseDirectory by case-insensitive
    ''' prefix. With base C:\out, C:\out\Info\a.xml passes. C:\out itself fails the length test, and
    ''' ..\x resolving to C:\x fails the prefix test.
    ''' </summary>
    Private Shared Function IsWithinDirectory(ByVal baseDirectory As String, ByVal targetPath As String) As Boolean
        Dim fullTarget As String = Path.GetFullPath(targetPath)
        Return fullTarget.StartsWith(baseDirectory, StringComparison.OrdinalIgnoreCase) AndAlso _
            fullTarget.Length > baseDirectory.Length
    End Function

End Class

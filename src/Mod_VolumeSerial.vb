' Reads a drive's volume serial number, either through the Win32 API or through WMI, and turns
' such a string into numeric keys and back again. The key functions come in two pairs:
' GetVolumeByProductKey undoes GetProductKeyByVolume, and GetVolumeBySerialKey undoes
' GetSerialKeyByVolume. Each encoder writes every character as its character code minus an offset
' that depends on its position, in decimal. Each decoder reads the key back two digits at a time
' and adds the same offset, so the decoders assume every encoded value has exactly two digits.
Option Strict On
Imports System.Management
Imports System.Runtime.InteropServices

Module Mod_VolumeSerial

    Private Declare Function GetVolumeSerialNumber Lib "kernel32.dll" Alias "GetVolumeInformationA" ( _
                                    ByVal lpRootPathName As String, _
                                    ByVal lpVolumeNameBuffer _
                                        As String, _
                                    ByVal nVolumeNameSize _
                                        As Long, _
                                    ByVal _
                                        lpVolumeSerialNumber As Long, _
                                    ByVal _
                                        lpMaximumComponentLength As Long, _
                                    ByVal lpFileSystemFlags _
                                        As Long, _
                                    ByVal _
                                    lpFileSystemNameBuffer As String, _
                                    ByVal _
                                        nFileSystemNameSize As Long) As Long

    ''' <summary>
    ''' Returns the hex text of VolumeSerial when the API call returns nonzero, and the fixed text
    ''' 0000-0000 when it returns zero.
    ''' </summary>
    Public Function VolumeSerialNumber(ByVal RootPath As String) As String
        Dim VolumeSerial As Long
        Dim VolumeNameBuffer As String
        Dim FileSystemNameBuffer As String
        Dim VolumeNameSize As Long
        Dim FileSystemNameSize As Long

        Dim MaxComponentLength As Long
        Dim FileSystemFlags As Long
        VolumeNameBuffer = ""
        FileSystemNameBuffer = ""

        If GetVolumeSerialNumber(RootPath, VolumeNameBuffer, VolumeNameSize _
            , VolumeSerial, MaxComponentLength, FileSystemFlags, FileSystemNameBuffer, FileSystemNameSize _
            ) <> 0 Then
            ' Hex turns the serial into uppercase hexadecimal text before Format is applied to
            ' that text.
            VolumeSerialNumber = Format(Hex(VolumeSerial), "00000000")
        Else
            VolumeSerialNumber = "0000-0000"
        End If
    End Function
    ''' <summary>
    ''' Reads the VolumeSerialNumber property of the WMI Win32_LogicalDisk object for one drive
    ''' letter and returns it as text. It returns Nothing when the argument is rejected below or
    ''' when no property has that name.
    ''' </summary>
    Public Function GetVolumeSerial(ByVal DriveLetter As String) As String
        Dim strList As String
        strList = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
        ' IndexOf matches substrings, so an empty string (found at 0) or a run like AB passes this
        ' test and is rejected only by the length check. Lowercase letters are not found and end
        ' the function here.
        If strList.IndexOf(DriveLetter) = -1 Then
            Exit Function
        End If
        If DriveLetter.Length = 1 Then
            Dim oMF As New ManagementObject("Win32_LogicalDisk.DeviceID=""" & DriveLetter & ":""")
            Dim oEnum As PropertyDataCollection.PropertyDataEnumerator
            oEnum = oMF.Properties.GetEnumerator()
            Dim oPD As PropertyData
            ' Walks the disk object's properties by name and returns at the first match.
            While oEnum.MoveNext()
                oPD = oEnum.Current
                If oPD.Name = "VolumeSerialNumber" Then
                    Return oPD.Value.ToString
                End If
            End While
        End If
    End Function

    ''' <summary>
    ''' Encodes the character at index i of an n-character string as its code minus (n - i), in
    ''' decimal, and joins the results. For AB: 65 - 2 = 63 and 66 - 1 = 65, giving 6365. For eight
    ''' characters of digits and A–F, the values run from 48 - 8 = 40 to 70 - 1 = 69, so all of them
    ''' have two digits.
    ''' </summary>
    Public Function GetProductKeyByVolume(ByVal Volume As String) As String
        Dim intAsc As Integer
        Dim strChar As String
        Dim strSerial As String = ""
        Dim intInc As Integer
        Dim i As Integer

        ' The offset starts at the string length and drops by one per character, so the last
        ' character is shifted by 1.
        intInc = Volume.Length

        For i = 0 To Volume.Length - 1
            'Current letter of Volume
            strChar = Volume.Substring(i, 1)

            'ASCII Value of the letter
            intAsc = Asc(strChar)

            'Set the Serial Number
            strSerial = strSerial & CStr(intAsc - intInc)

            intInc = intInc - 1
        Next
        Return strSerial
    End Function
    ''' <summary>
    ''' Reverses GetProductKeyByVolume: each two-digit pair plus an offset that starts at half the
    ''' key length and drops by one gives back one character. For 6365: 63 + 2 = 65 (A) and 65 + 1 =
    ''' 66 (B), giving AB.
    ''' </summary>
    Public Function GetVolumeByProductKey(ByVal ProductKey As String) As String
        Dim strChar As String
        Dim intAsc As Integer
        Dim strVolume As String = ""
        Dim intInc As Integer
        Dim i As Integer

        ' Half the key length equals the number of encoded characters only when every pair has two
        ' digits. With an odd length, the last Substring(i, 2) runs past the end and throws.
        intInc = CInt(ProductKey.Length / 2)

        For i = 0 To ProductKey.Length - 1 Step 2

            ' CInt throws on a pair that is not numeric text.
            intAsc = CInt(ProductKey.Substring(i, 2))

            intAsc = intAsc + intInc

            strChar = Chr(intAsc)

            strVolume = strVolume & strChar

            intInc = intInc - 1

        Next
        Return strVolume
    End Function
    ''' <summary>
    ''' Uses the same scheme as GetProductKeyByVolume with doubled offsets: the character at index i
    ''' loses 2(n - i). For AB: 65 - 4 = 61 and 66 - 2 = 64, giving 6164. Eight characters of digits
    ''' and A–F stay between 48 - 16 = 32 and 70 - 2 = 68.
    ''' </summary>
    Public Function GetSerialKeyByVolume(ByVal Volume As String) As String
        Dim intAsc As Integer
        Dim strChar As String
        Dim strSerial As String = ""
        Dim intInc As Integer
        Dim i As Integer

        intInc = Volume.Length * 2

        For i = 0 To Volume.Length - 1
            'Current letter of Volume
            strChar = Volume.Substring(i, 1)

            'ASCII Value of the letter
            intAsc = Asc(strChar)

            'Set the Serial Number
            strSerial = strSerial & CStr(intAsc - intInc)

            intInc = intInc - 2
        Next
        Return strSerial
    End Function

    ''' <summary>
    ''' Reverses GetSerialKeyByVolume. Starting the offset at the full key length works because a
    ''' key made of two-digit pairs is 2n long, which matches the first encoding offset: 61 + 4 = 65
    ''' (A) and 64 + 2 = 66 (B).
    ''' </summary>
    Public Function GetVolumeBySerialKey(ByVal SerialKey As String) As String
        Dim strChar As String
        Dim intAsc As Integer
        Dim strVolume As String = ""
        Dim intInc As Integer
        Dim i As Integer

        intInc = SerialKey.Length

        ' As with product keys, an odd-length key makes the last two-character Substring throw.
        For i = 0 To SerialKey.Length - 1 Step 2

            intAsc = CInt(SerialKey.Substring(i, 2))

            intAsc = intAsc + intInc

            strChar = Chr(intAsc)

            strVolume = strVolume & strChar

            intInc = intInc - 2

        Next
        Return strVolume
    End Function
End Module

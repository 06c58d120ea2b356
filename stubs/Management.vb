' Stand-in for WMI's ManagementObject (System.Management), which Mono doesn't serve: only the
' "Win32_LogicalDisk.DeviceID=..." object that Mod_VolumeSerial reads, and only its
' VolumeSerialNumber property. The volume is a device, so the serial is computed from this
' machine's id (/etc/machine-id), as eight hex digits like the serial Windows reports.
Imports System.IO

Namespace Global.System.Management

    Public Class PropertyData
        Friend Sub New(ByVal name As String, ByVal value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly m_Items As New List(Of PropertyData)

        Friend Sub Add(ByVal item As PropertyData)
            m_Items.Add(item)
        End Sub

        Public Function GetEnumerator() As PropertyDataEnumerator
            Return New PropertyDataEnumerator(m_Items)
        End Function

        Public Class PropertyDataEnumerator
            Private ReadOnly m_Items As List(Of PropertyData)
            Private m_Index As Integer = -1

            Friend Sub New(ByVal items As List(Of PropertyData))
                m_Items = items
            End Sub

            Public Function MoveNext() As Boolean
                m_Index += 1
                Return m_Index < m_Items.Count
            End Function

            Public ReadOnly Property Current As PropertyData
                Get
                    Return m_Items(m_Index)
                End Get
            End Property
        End Class
    End Class

    Public Class ManagementObject
        Public ReadOnly Property Properties As New PropertyDataCollection

        Public Sub New(ByVal path As String)
            ' Any other path leaves Properties empty, with no error, unlike WMI, which throws
            ' ManagementException for an object it can't find.
            If path.StartsWith("Win32_LogicalDisk.DeviceID=", StringComparison.OrdinalIgnoreCase) Then
                Properties.Add(New PropertyData("DeviceID", path.Split("="c)(1).Trim(""""c)))
                Properties.Add(New PropertyData("VolumeSerialNumber", MachineSerial()))
            End If
        End Sub

        Private Shared Function MachineSerial() As String
            For Each idFile As String In {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If File.Exists(idFile) Then
                    Dim id As String = File.ReadAllText(idFile).Trim()
                    If id.Length >= 8 Then Return id.Substring(0, 8).ToUpperInvariant()
                End If
            Next
            ' WMI reports its failures as ManagementException, while this stub throws IOException
            ' instead.
            Throw New IOException("The volume serial number can't be read: this machine has no machine id.")
        End Function
    End Class
End Namespace

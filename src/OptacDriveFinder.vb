' Locates, through WMI, the disk whose model matches a configured value, then follows its
' partitions to the logical disk to learn the drive letter. Found does the search and caches the
' letter; GetToolDriveLetter only returns it, so Found must run first, and a failed search leaves
' the letter empty.
Imports System.Collections.Generic
Imports System.Management


Public Class OptacDriveFinder
    Implements IDriveFinder

    Private _toolDriveLetter As String

    Public Function GetToolDriveLetter() As String Implements IDriveFinder.GetToolDriveLetter
        Return _toolDriveLetter
    End Function

    Public Function Found() As Boolean Implements IDriveFinder.Found
        Dim mapOfDrives As New Dictionary(Of String, String)

        ' Reset so a failed search cannot leave a letter from an earlier call behind.
        _toolDriveLetter = ""

        Dim searchMgmtObject As New ManagementObjectSearcher

        searchMgmtObject.Scope = New System.Management.ManagementScope("root\CIMV2")
        searchMgmtObject.Query = New System.Management.ObjectQuery("SELECT * FROM Win32_DiskDrive")

        Using mgmtSearcher As ManagementObjectSearcher = searchMgmtObject
            Dim queryCollection As ManagementObjectCollection
            Dim toolDrive As ManagementObject = Nothing

            Try
                queryCollection = mgmtSearcher.Get
            Catch exp As Exception
                TraceLogger.LogError(My.Resources.ProblemRetrievingDrivesData, exp)
                Return False
            End Try

            ' If several disks match the model, the last one enumerated wins.
            For Each drive As ManagementObject In queryCollection
                If drive.Item("Model") = My.Settings.OPTAC_MODEL Then
                    toolDrive = drive
                End If
            Next

            If (toolDrive Is Nothing) Then
                Return False
            End If

            Dim partitions As ManagementObjectCollection

            Try
                partitions = toolDrive.GetRelated("Win32_DiskPartition")
            Catch exp As Exception
                TraceLogger.LogError(My.Resources.NoPartitions, exp)
                Return False
            End Try

            Dim logicalDiskCollection As ManagementObjectCollection

            For Each partition As ManagementObject In partitions
                Try
                    logicalDiskCollection = partition.GetRelated("Win32_LogicalDisk")
                Catch exp As Exception
                    TraceLogger.LogError(My.Resources.NoLogicalDisk, exp)
                    Return False
                End Try

                ' Each partition must map to exactly one logical disk; zero or two both fail the
                ' whole search.
                If (logicalDiskCollection.Count <= 0 Or logicalDiskCollection.Count > 1) Then
                    TraceLogger.LogError(My.Resources.IncorrectPartitions, Nothing)
                    Return False
                Else

                    For Each logicalDiskDrive As ManagementBaseObject In logicalDiskCollection
                        ' A logical disk's DeviceID is the letter with a colon, such as "E:", the
                        ' form CreateFile accepts.
                        _toolDriveLetter = CStr(logicalDiskDrive("DeviceID"))
                    Next

                End If

                ' Returns inside the loop, so only the first partition is ever examined.
                Return True


            Next
        End Using

        ' With no partitions the loop never runs and no drive letter was found.
        Return False

    End Function
End Class

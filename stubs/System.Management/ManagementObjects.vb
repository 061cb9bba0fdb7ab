' Stands in for WMI's view of the machine's disks (System.Management), with only the members that
' OptacDriveFinder and MiniCDStartState use. Each folder in the working folder named as a drive ("E:") is a
' plugged-in disk (Win32_DiskDrive) whose Model is the first line of the file beside it named as the folder
' plus ".model" ("E:.model"). Each disk has one Win32_DiskPartition with one Win32_LogicalDisk whose DeviceID
' is the folder's name. Scope and Query are kept but not read: Get always lists the disks.
Namespace System.Management

    Public Class ManagementScope
        Public Sub New(path As String)
        End Sub
    End Class

    Public Class ObjectQuery
        Public Sub New(queryString As String)
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Public Property Scope As ManagementScope
        Public Property Query As ObjectQuery

        Public Function [Get]() As ManagementObjectCollection
            Dim disks As New List(Of ManagementObject)
            For Each folder As String In IO.Directory.GetDirectories(IO.Directory.GetCurrentDirectory())
                Dim name As String = IO.Path.GetFileName(folder)
                If name Like "[A-Za-z]:" Then
                    Dim disk As New ManagementObject(name)
                    Dim modelFile As String = folder & ".model"
                    disk.Properties("Model") = If(IO.File.Exists(modelFile), IO.File.ReadAllLines(modelFile).FirstOrDefault(), Nothing)
                    disks.Add(disk)
                End If
            Next
            Return New ManagementObjectCollection(disks)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly items As List(Of ManagementObject)

        Friend Sub New(items As List(Of ManagementObject))
            Me.items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Public Class ManagementBaseObject
        Friend ReadOnly Properties As New Dictionary(Of String, Object)

        Default Public ReadOnly Property Item(propertyName As String) As Object
            Get
                Return Properties(propertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Private ReadOnly driveName As String

        Friend Sub New(driveName As String)
            Me.driveName = driveName
        End Sub

        ''' <summary>
        ''' A disk's partition and a partition's logical disk: one object of the class asked for.
        ''' </summary>
        Public Function GetRelated(relatedClass As String) As ManagementObjectCollection
            Dim related As New ManagementObject(driveName)
            If relatedClass = "Win32_LogicalDisk" Then related.Properties("DeviceID") = driveName
            Return New ManagementObjectCollection(New List(Of ManagementObject) From {related})
        End Function
    End Class

    Public Class ManagementEventWatcher
    End Class

End Namespace

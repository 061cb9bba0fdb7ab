''' <summary>
''' Holds the download mode and date range, defaulting to PARTIAL with both dates at MaxValue.
''' </summary>
Public Class SpecialDownloadActivitiesSettings

    Public Property Type() As SpecialDownloadType = SpecialDownloadType.PARTIAL
    Public Property ActivitiesStartDate() As DateTime = DateTime.MaxValue
    Public Property ActivitiesEndDate() As DateTime = DateTime.MaxValue

End Class

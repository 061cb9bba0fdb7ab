''' <summary>
''' Shared module-wide instances: the tool, its drive finder, a waiting form and an initially
''' unsignalled reset event.
''' </summary>
Module MiniCD
#Region "Public instances access"
    Public Tool As TorvoVial = New TorvoVial
    Public DriveFinder As OptacDriveFinder = New OptacDriveFinder
    Public waiterForm As New WaitingForm

    Public mre As New Threading.ManualResetEvent(False)
#End Region

#Region "Declarations"
    Public Delegate Sub closeForm()

#End Region
End Module

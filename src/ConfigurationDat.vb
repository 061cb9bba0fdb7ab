''' <summary>
''' The tool's configuration.dat: firmware version, region and the date the options were last set.
''' </summary>
Public Class ConfigurationDat

    Public Property MajorVersion As Byte
    Public Property MinorVersion As Byte
    Public Property RegionConfiguration As RegionConfiguration
    ''' <summary>
    ''' Stored as seconds since 1/1/1970, so the epoch is the default of a tool with no file.
    ''' </summary>
    Public Property SetDate As Date = #1/1/1970#

End Class

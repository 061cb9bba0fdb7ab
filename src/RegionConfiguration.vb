''' <summary>
''' The region stored in byte 2 of configuration.dat. EnumDescriptor.DescribeRegion reads the
''' Description.
''' </summary>
Public Enum RegionConfiguration As Byte
    <ComponentModel.Description("France")> FRANCE = 0
    <ComponentModel.Description("Spain")> SPAIN = 1
    <ComponentModel.Description("Rest of Europe")> EUROPE = 2
End Enum

Public Class EnumDescriptor

    ''' <summary>
    ''' Returns the region's Description attribute. A value outside the enum has none and throws.
    ''' </summary>
    Public Shared Function DescribeRegion(ByVal region As RegionConfiguration) As String
        Dim field As Reflection.FieldInfo = GetType(RegionConfiguration).GetField(region.ToString())
        Return CType(field.GetCustomAttributes(GetType(ComponentModel.DescriptionAttribute), False)(0), ComponentModel.DescriptionAttribute).Description
    End Function

End Class

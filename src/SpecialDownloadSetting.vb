''' <summary>
''' Describes one selectable setting by byte code, text value and selection flag.
''' </summary>
Public Class SpecialDownloadSetting


    Public Property Code() As Byte
    Public Property Value() As String
    Public Property IsSelected() As Boolean

    ''' <summary>
    ''' Gives the byte Write stores after E0, E1 or E2; any other code gives 0.
    ''' </summary>
    Public Function AdditionalCode() As Byte
        If Code = &HE2 Then
            Return &H11
        End If

        If Code = &HE1 Then
            Return &H13
        End If

        If Code = &HE0 Then
            Return &H14
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Only codes 1 to 6 count as legal; E0 to E2 do not.
    ''' </summary>
    Public Function IsLegal() As Boolean
        If Code = 1 Or Code = 2 Or Code = 3 Or Code = 4 Or Code = 5 Or Code = 6 Then
            Return True
        Else
            Return False
        End If

    End Function


End Class

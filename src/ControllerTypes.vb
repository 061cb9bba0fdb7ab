''' <summary>
''' The controller whose firmware is optac.mot is Wolf (0); any other value uses Rxoptac.mot.
''' </summary>
Public Enum ControllerTypes
    Wolf = 0
End Enum

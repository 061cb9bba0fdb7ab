''' <summary>
''' Answers where the machine goes next. The table is built by TransitionMapper: its outer key is
''' the current state instance and its inner key is the event name string.
''' </summary>
Public Class TransitionManager

    Private m_transitionMap As New Dictionary(Of IApplicationState, Dictionary(Of String, IApplicationState))

#Region "Constructor"
    Public Sub New(ByVal _transitionMap As Dictionary(Of IApplicationState, Dictionary(Of String, IApplicationState)))
        m_transitionMap = _transitionMap
    End Sub
#End Region

    Public Function GetNextState(ByVal _applicationState As IApplicationState, ByVal _transitionName As String) As IApplicationState
        Try
            ' A missing state or event name throws on lookup and returns Nothing, so callers must
            ' treat Nothing as "no transition".
            Return m_transitionMap.Item(_applicationState).Item(_transitionName)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Function GetAllStates() As IEnumerable(Of IApplicationState)
        Return m_transitionMap.Keys
    End Function
End Class

''' <summary>
''' Lets the user pick one of three regions. Each button writes its choice straight into
''' Tool.ConfigurationDat and into a local field, and bolds only its own label. When the form
''' becomes visible it preselects the region already configured by calling that button's handler.
''' Finish raises OnFinishRequested with the held region and then resets all labels to regular.
''' </summary>
Public Class RegionSelectionForm

    ''' <summary>
    ''' Holds the last chosen region; if no button handler has run, Finish reports the enum's
    ''' default value.
    ''' </summary>
    Dim m_selectedRegion As RegionConfiguration

    Public Event OnFinishRequested(ByVal selectedRegion As RegionConfiguration)

    Private Sub btnFinish_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFinish.Click
        RaiseEvent OnFinishRequested(m_selectedRegion)
        ' The event is raised first, so its handlers run before the labels are reset.
        lblFrance.Font = New Drawing.Font(lblFrance.Font, FontStyle.Regular)
        lblSpain.Font = New Drawing.Font(lblSpain.Font, FontStyle.Regular)
        lblROE.Font = New Drawing.Font(lblROE.Font, FontStyle.Regular)


    End Sub

    Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380


        Me.CenterToScreen()

        icoConnected.Visible = False

    End Sub

    ''' <summary>
    ''' Handles VisibleChanged rather than Shown, so it runs on every hide and show; the Visible
    ''' check skips the hide case.
    ''' </summary>
    Private Sub FormShown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        If (Me.Visible.Equals(True)) Then
            lblWelcome.Text = String.Format(My.Resources.RegionSelectionWelcomeText, EnumDescriptor.DescribeRegion(Tool.ConfigurationDat.RegionConfiguration))

            ' Default Selected Value
            If Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.FRANCE Then
                ' The handlers are called directly with Nothing arguments, which works because
                ' they never read sender or e.
                btnFrance_Click(Nothing, Nothing)
            End If
            If Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.SPAIN Then
                btnSpain_Click(Nothing, Nothing)
            End If
            If Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.EUROPE Then
                btnROE_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub btnFrance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFrance.Click
        ' The shared configuration changes on the click itself, not when Finish is pressed.
        Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.FRANCE
        m_selectedRegion = RegionConfiguration.FRANCE
        lblFrance.Font = New Drawing.Font(lblFrance.Font, FontStyle.Bold)
        lblSpain.Font = New Drawing.Font(lblSpain.Font, FontStyle.Regular)
        lblROE.Font = New Drawing.Font(lblROE.Font, FontStyle.Regular)
    End Sub

    Private Sub btnSpain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSpain.Click
        Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.SPAIN
        m_selectedRegion = RegionConfiguration.SPAIN
        lblFrance.Font = New Drawing.Font(lblFrance.Font, FontStyle.Regular)
        lblSpain.Font = New Drawing.Font(lblSpain.Font, FontStyle.Bold)
        lblROE.Font = New Drawing.Font(lblROE.Font, FontStyle.Regular)
    End Sub

    Private Sub btnROE_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnROE.Click
        Tool.ConfigurationDat.RegionConfiguration = RegionConfiguration.EUROPE
        m_selectedRegion = RegionConfiguration.EUROPE
        lblFrance.Font = New Drawing.Font(lblFrance.Font, FontStyle.Regular)
        lblSpain.Font = New Drawing.Font(lblSpain.Font, FontStyle.Regular)
        lblROE.Font = New Drawing.Font(lblROE.Font, FontStyle.Bold)
    End Sub

End Class

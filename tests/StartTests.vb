Public Class StartTests

    <Fact>
    Public Sub ChoosingALanguageOpensTheStartScreenWithTheLicenceState()
        Using New StandInServiceScope()
            Dim languages As LanguageSelection = Global.MiniCD.My.MyProject.Forms.LanguageSelection
            languages.Show()
            languages.btnUK.PerformClick()

            Dim start As MiniCDStartForm = Global.MiniCD.My.MyProject.Forms.MiniCDStartForm
            Assert.True(start.Visible)
            Assert.False(languages.Visible)
            Assert.Equal(Global.MiniCD.My.Resources.LicenceNotRegistered, start.lnkLicenceKeyInfo.Text)
            start.Hide()
        End Using
    End Sub
End Class

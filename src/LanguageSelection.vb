' Sets the application's language from the clicked button, then hands control to the state
' manager. Each of the seven buttons routes to one handler, and that handler reads the button's
' Tag as a culture name and applies it to the culture, the UI culture and the resources before
' this form closes.
Imports System.Globalization


Public Class LanguageSelection

    Private applicationStateManager As ApplicationStateManager = New ApplicationStateManager(New MiniCDStartState)

    Private Sub LanguageSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler btnUK.Click, AddressOf LanguageSelected
        AddHandler btnDE.Click, AddressOf LanguageSelected
        AddHandler btnSE.Click, AddressOf LanguageSelected
        AddHandler btnIT.Click, AddressOf LanguageSelected
        AddHandler btnFR.Click, AddressOf LanguageSelected
        AddHandler btnES.Click, AddressOf LanguageSelected
        AddHandler btnNL.Click, AddressOf LanguageSelected
        ' Init runs at load, before any button can be clicked, so the state manager is prepared
        ' before LanguageSelected calls Start.
        applicationStateManager.Init()
    End Sub

    Private Sub LanguageSelected(ByVal sender As Object, ByVal e As EventArgs)
        ' Tag must hold a culture name, because the same value feeds both culture changes and the
        ' CultureInfo constructor.
        Dim _selectedLanguage = CType(sender, Button).Tag
        Dim _myLicencing As Licencing = New Licencing
        _myLicencing.SetGlobalFirmwareVersions()
        My.Application.ChangeCulture(_selectedLanguage)
        My.Application.ChangeUICulture(_selectedLanguage)
        My.Resources.Culture = New System.Globalization.CultureInfo(_selectedLanguage.ToString())
        ' Holding Control while clicking opens BackDoor and closes this form without starting the
        ' state manager.
        If Control.ModifierKeys = Keys.Control Then
            BackDoor.Show()
            Me.Close()
            Exit Sub
        End If
        applicationStateManager.Start()
        Me.Close()
    End Sub
End Class

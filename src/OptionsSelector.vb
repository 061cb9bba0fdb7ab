''' <summary>
''' Settings screen. Nothing is written unless the device is found again on Next, and the host
''' decides what happens after either event.
''' </summary>
Public Class OptionsSelector

    Private options As Dictionary(Of Byte, String) = New Dictionary(Of Byte, String)
    Private suboptions As Dictionary(Of Byte, String) = New Dictionary(Of Byte, String)
    Private settingscopy(11) As Byte

    Public Event OnCancelRequested()
    Public Event OnNextRequested() 'Necesita avisar a quien lo usa de que se ha de pasar a la pantalla siguiente

    Private Sub OptionsSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Se inicializa el diálogo
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
        AddHandler Me.optionList.ItemCheck, AddressOf SettingsChanged
        AddHandler Me.rdbAllActivities.CheckedChanged, AddressOf ActivitiesChanged
        AddHandler Me.rdbPartialActivities.CheckedChanged, AddressOf ActivitiesChanged
        AddHandler Me.rdbRangeActivities.CheckedChanged, AddressOf ActivitiesChanged
        'Se oculta la selección para la des/activación de actividades que en principio no se ve
        Me.grpActivityRange.Visible = False
        Me.grpActivityType.Visible = False

        SettingsFileHandler.Read()

        'Se muestran las descargas
        Me.optionList.Items.Clear()
        Me.optionList.DisplayMember = "Value"
        For Each st In Tool.Settings
            If st.Code <> 1 Then 'La 1 es la descarga de actividades
                Me.optionList.Items.Add(st, st.IsSelected)
            End If
        Next 'Se muestra el menú
        If Tool.DownloadableActivities.Type = SpecialDownloadType.FULL Then
            Me.rdbAllActivities.Checked = True
        End If
        If Tool.DownloadableActivities.Type = SpecialDownloadType.PARTIAL Then
            Me.rdbPartialActivities.Checked = True
        End If
        If Tool.DownloadableActivities.Type = SpecialDownloadType.RANGE Then
            Me.rdbRangeActivities.Checked = True
            Me.grpActivityRange.Visible = True
        End If
        Try
            ' The pickers only take dates from 1951 to 2050. The MaxValue and MinValue stored for
            ' FULL and PARTIAL throw here, which falls back to the last seven days in UTC.
            Me.dtpActivitiesStartDate.Value = Tool.DownloadableActivities.ActivitiesStartDate
        Catch ex As ArgumentOutOfRangeException
            Me.dtpActivitiesStartDate.Value = Now.ToUniversalTime().AddDays(-7)
        End Try
        Try
            Me.dtpActivitiesEndDate.Value = Tool.DownloadableActivities.ActivitiesEndDate
        Catch ex As ArgumentOutOfRangeException
            Me.dtpActivitiesEndDate.Value = Now.ToUniversalTime()
        End Try
        If Me.optionList.CheckedIndices.Contains(0) Then
            Me.grpActivityType.Visible = True
        End If

    End Sub

    Private Sub SettingsChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs)
        'Si se ha seleccionado la opción de las actividades, se le da visibilidad al submenú pertinente
        If e.Index = 0 Then
            ' ItemCheck fires before the check state changes, so e.NewValue is used instead of
            ' CheckedIndices. Index 0 is the first listed setting other than code 1.
            Me.grpActivityType.Visible = e.NewValue = CheckState.Checked
        End If
        CType(CType(sender, CheckedListBox).Items(e.Index), SpecialDownloadSetting).IsSelected = e.NewValue = CheckState.Checked

        Me.grpActivityRange.Visible = Me.rdbRangeActivities.Checked And Me.grpActivityType.Visible
    End Sub

    Private Sub ActivitiesChanged(ByVal sender As Object, ByVal e As EventArgs)
        Me.grpActivityRange.Visible = Me.rdbRangeActivities.Checked And Me.grpActivityType.Visible
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        'Las fechas son correctas?
        If Me.grpActivityRange.Visible And Me.dtpActivitiesEndDate.Value < Me.dtpActivitiesStartDate.Value Then
            MsgBox(My.Resources.WrongDates)
            Exit Sub
        End If

        ''Se ha seleccionado bajar todas las actividades?
        If Me.rdbAllActivities.Checked Then
            Tool.DownloadableActivities.Type = SpecialDownloadType.FULL
            ' For FULL, MaxValue marks the dates as unused, and for PARTIAL, MinValue does.
            Tool.DownloadableActivities.ActivitiesStartDate = DateTime.MaxValue
            Tool.DownloadableActivities.ActivitiesEndDate = DateTime.MaxValue
        End If
        ''Se ha seleccionado bajar sólo una parte de las actividades?
        If Me.rdbPartialActivities.Checked Then
            Tool.DownloadableActivities.Type = SpecialDownloadType.PARTIAL
            Tool.DownloadableActivities.ActivitiesStartDate = DateTime.MinValue
            Tool.DownloadableActivities.ActivitiesEndDate = DateTime.MinValue
        End If
        ''Se ha seleccionado bajar un rango de actividades?
        If Me.rdbRangeActivities.Checked Then
            Tool.DownloadableActivities.Type = SpecialDownloadType.RANGE
            ' .Date keeps only the day, so the range is stored with no time part.
            Tool.DownloadableActivities.ActivitiesStartDate = Me.dtpActivitiesStartDate.Value.Date
            Tool.DownloadableActivities.ActivitiesEndDate = Me.dtpActivitiesEndDate.Value.Date
        End If

        For Each option_select In Me.optionList.Items
            ' Every listed item must have a Code in Tool.Settings, otherwise Find returns Nothing
            ' and this line throws.
            Tool.Settings.Find(Function(x) x.Code = option_select.Code).IsSelected = option_select.IsSelected
        Next

        'Se buscan otra vez los drives por si se ha desconectado mientras
        'se hacían las selecciones
        Tool.IsConnected = DriveFinder.Found()
        Tool.DriveLetter = DriveFinder.GetToolDriveLetter()

        If Tool.IsConnected Then
            SettingsFileHandler.Write() 'Guardamos la configuración al final, por si acaso se eligen valores que permitan que se cierre el programa 
            'Se actualizan las opciones y se cambia el directorio de instalación
            'Leemos el archivo settings.dat y lo escribimos en el settings.ini
            ConfigFileHandler.Read()
            Tool.ConfigurationDat.SetDate = Now.ToUniversalTime()
            ConfigFileHandler.WriteOptions()

            MsgBox(My.Resources.UpdateSuccessful)
            ' The host is only told to move on after a successful write. Otherwise the screen
            ' stays open.
            RaiseEvent OnNextRequested()
        Else
            MsgBox(My.Resources.UnableToLocateTool)
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        DocsHandler.ShowDocs()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent OnCancelRequested()
    End Sub

End Class

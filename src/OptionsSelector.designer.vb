<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsSelector
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ' NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OptionsSelector))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.dtpActivitiesEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtpActivitiesStartDate = New System.Windows.Forms.DateTimePicker
        Me.optionList = New System.Windows.Forms.CheckedListBox
        Me.grpActivityType = New System.Windows.Forms.GroupBox
        Me.rdbRangeActivities = New System.Windows.Forms.RadioButton
        Me.rdbPartialActivities = New System.Windows.Forms.RadioButton
        Me.rdbAllActivities = New System.Windows.Forms.RadioButton
        Me.grpActivityRange = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpSettings = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grpActivityType.SuspendLayout()
        Me.grpActivityRange.SuspendLayout()
        Me.grpSettings.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        resources.ApplyResources(Me.btnCancel, "btnCancel")
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImage = Global.MiniCD.My.Resources.Resources.button
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        resources.ApplyResources(Me.btnNext, "btnNext")
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.BackgroundImage = Global.MiniCD.My.Resources.Resources.button
        Me.btnNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNext.FlatAppearance.BorderSize = 0
        Me.btnNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnNext.ForeColor = System.Drawing.Color.White
        Me.btnNext.Name = "btnNext"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'lblWelcome
        '
        resources.ApplyResources(Me.lblWelcome, "lblWelcome")
        Me.lblWelcome.Name = "lblWelcome"
        '
        'dtpActivitiesEndDate
        '
        resources.ApplyResources(Me.dtpActivitiesEndDate, "dtpActivitiesEndDate")
        Me.dtpActivitiesEndDate.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.dtpActivitiesEndDate.MinDate = New Date(1951, 1, 1, 0, 0, 0, 0)
        Me.dtpActivitiesEndDate.Name = "dtpActivitiesEndDate"
        '
        'dtpActivitiesStartDate
        '
        resources.ApplyResources(Me.dtpActivitiesStartDate, "dtpActivitiesStartDate")
        Me.dtpActivitiesStartDate.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.dtpActivitiesStartDate.MinDate = New Date(1951, 1, 1, 0, 0, 0, 0)
        Me.dtpActivitiesStartDate.Name = "dtpActivitiesStartDate"
        Me.dtpActivitiesStartDate.Value = New Date(2010, 7, 1, 0, 0, 0, 0)
        '
        'optionList
        '
        resources.ApplyResources(Me.optionList, "optionList")
        Me.optionList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.optionList.CheckOnClick = True
        Me.optionList.FormattingEnabled = True
        Me.optionList.Items.AddRange(New Object() {resources.GetString("optionList.Items"), resources.GetString("optionList.Items1"), resources.GetString("optionList.Items2"), resources.GetString("optionList.Items3"), resources.GetString("optionList.Items4"), resources.GetString("optionList.Items5"), resources.GetString("optionList.Items6"), resources.GetString("optionList.Items7")})
        Me.optionList.Name = "optionList"
        '
        'grpActivityType
        '
        resources.ApplyResources(Me.grpActivityType, "grpActivityType")
        Me.grpActivityType.Controls.Add(Me.rdbRangeActivities)
        Me.grpActivityType.Controls.Add(Me.rdbPartialActivities)
        Me.grpActivityType.Controls.Add(Me.rdbAllActivities)
        Me.grpActivityType.Name = "grpActivityType"
        Me.grpActivityType.TabStop = False
        '
        'rdbRangeActivities
        '
        resources.ApplyResources(Me.rdbRangeActivities, "rdbRangeActivities")
        Me.rdbRangeActivities.Name = "rdbRangeActivities"
        Me.rdbRangeActivities.TabStop = True
        Me.rdbRangeActivities.UseVisualStyleBackColor = True
        '
        'rdbPartialActivities
        '
        resources.ApplyResources(Me.rdbPartialActivities, "rdbPartialActivities")
        Me.rdbPartialActivities.Name = "rdbPartialActivities"
        Me.rdbPartialActivities.TabStop = True
        Me.rdbPartialActivities.UseVisualStyleBackColor = True
        '
        'rdbAllActivities
        '
        resources.ApplyResources(Me.rdbAllActivities, "rdbAllActivities")
        Me.rdbAllActivities.Name = "rdbAllActivities"
        Me.rdbAllActivities.TabStop = True
        Me.rdbAllActivities.UseVisualStyleBackColor = True
        '
        'grpActivityRange
        '
        resources.ApplyResources(Me.grpActivityRange, "grpActivityRange")
        Me.grpActivityRange.Controls.Add(Me.Label2)
        Me.grpActivityRange.Controls.Add(Me.Label1)
        Me.grpActivityRange.Controls.Add(Me.dtpActivitiesStartDate)
        Me.grpActivityRange.Controls.Add(Me.dtpActivitiesEndDate)
        Me.grpActivityRange.Name = "grpActivityRange"
        Me.grpActivityRange.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grpSettings
        '
        resources.ApplyResources(Me.grpSettings, "grpSettings")
        Me.grpSettings.Controls.Add(Me.optionList)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.TabStop = False
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = Global.MiniCD.My.Resources.Resources.help_icon
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'OptionsSelector
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.grpActivityRange)
        Me.Controls.Add(Me.grpActivityType)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.lblWelcome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsSelector"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.grpActivityType.ResumeLayout(False)
        Me.grpActivityType.PerformLayout()
        Me.grpActivityRange.ResumeLayout(False)
        Me.grpActivityRange.PerformLayout()
        Me.grpSettings.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents dtpActivitiesEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpActivitiesStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents optionList As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpActivityType As System.Windows.Forms.GroupBox
    Friend WithEvents grpActivityRange As System.Windows.Forms.GroupBox
    Friend WithEvents grpSettings As System.Windows.Forms.GroupBox
    Friend WithEvents rdbRangeActivities As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPartialActivities As System.Windows.Forms.RadioButton
    Friend WithEvents rdbAllActivities As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

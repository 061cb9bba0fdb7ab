<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackDoor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackDoor))
        Me.btnExit = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnAlterLocale = New System.Windows.Forms.Button
        Me.btnFormat = New System.Windows.Forms.Button
        Me.btnUpgrade3x = New System.Windows.Forms.Button
        Me.btnUpgrade4x = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnExit, "btnExit")
        Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExit.FlatAppearance.BorderSize = 0
        Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Name = "btnExit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.FenmerexLogo
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'btnAlterLocale
        '
        Me.btnAlterLocale.BackColor = System.Drawing.Color.Transparent
        Me.btnAlterLocale.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnAlterLocale, "btnAlterLocale")
        Me.btnAlterLocale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAlterLocale.FlatAppearance.BorderSize = 0
        Me.btnAlterLocale.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAlterLocale.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAlterLocale.ForeColor = System.Drawing.Color.White
        Me.btnAlterLocale.Name = "btnAlterLocale"
        Me.btnAlterLocale.UseVisualStyleBackColor = False
        '
        'btnFormat
        '
        Me.btnFormat.BackColor = System.Drawing.Color.Transparent
        Me.btnFormat.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnFormat, "btnFormat")
        Me.btnFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFormat.FlatAppearance.BorderSize = 0
        Me.btnFormat.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFormat.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFormat.ForeColor = System.Drawing.Color.White
        Me.btnFormat.Name = "btnFormat"
        Me.btnFormat.UseVisualStyleBackColor = False
        '
        'btnUpgrade3x
        '
        Me.btnUpgrade3x.BackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade3x.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnUpgrade3x, "btnUpgrade3x")
        Me.btnUpgrade3x.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpgrade3x.FlatAppearance.BorderSize = 0
        Me.btnUpgrade3x.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade3x.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade3x.ForeColor = System.Drawing.Color.White
        Me.btnUpgrade3x.Name = "btnUpgrade3x"
        Me.btnUpgrade3x.UseVisualStyleBackColor = False
        '
        'btnUpgrade4x
        '
        Me.btnUpgrade4x.BackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade4x.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnUpgrade4x, "btnUpgrade4x")
        Me.btnUpgrade4x.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUpgrade4x.FlatAppearance.BorderSize = 0
        Me.btnUpgrade4x.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade4x.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnUpgrade4x.ForeColor = System.Drawing.Color.White
        Me.btnUpgrade4x.Name = "btnUpgrade4x"
        Me.btnUpgrade4x.UseVisualStyleBackColor = False
        '
        'BackDoor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.btnUpgrade4x)
        Me.Controls.Add(Me.btnUpgrade3x)
        Me.Controls.Add(Me.btnFormat)
        Me.Controls.Add(Me.btnAlterLocale)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackDoor"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAlterLocale As System.Windows.Forms.Button
    Friend WithEvents btnFormat As System.Windows.Forms.Button
    Friend WithEvents btnUpgrade3x As System.Windows.Forms.Button
    Friend WithEvents btnUpgrade4x As System.Windows.Forms.Button
End Class

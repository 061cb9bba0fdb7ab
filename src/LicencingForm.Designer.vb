<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicencingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicencingForm))
        Me.icoConnected = New System.Windows.Forms.PictureBox
        Me.lblInfo = New System.Windows.Forms.Label
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblLicenceKey = New System.Windows.Forms.Label
        Me.txtLicenceKey = New System.Windows.Forms.TextBox
        Me.lblLicenceInfo = New System.Windows.Forms.Label
        Me.btnValidate = New System.Windows.Forms.Button
        Me.lblCustomerSupport = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'icoConnected
        '
        Me.icoConnected.Image = My.Resources.Resources.Disconnected
        resources.ApplyResources(Me.icoConnected, "icoConnected")
        Me.icoConnected.Name = "icoConnected"
        Me.icoConnected.TabStop = False
        '
        'lblInfo
        '
        resources.ApplyResources(Me.lblInfo, "lblInfo")
        Me.lblInfo.Name = "lblInfo"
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
        'lblLicenceKey
        '
        resources.ApplyResources(Me.lblLicenceKey, "lblLicenceKey")
        Me.lblLicenceKey.Name = "lblLicenceKey"
        '
        'txtLicenceKey
        '
        resources.ApplyResources(Me.txtLicenceKey, "txtLicenceKey")
        Me.txtLicenceKey.Name = "txtLicenceKey"
        '
        'lblLicenceInfo
        '
        resources.ApplyResources(Me.lblLicenceInfo, "lblLicenceInfo")
        Me.lblLicenceInfo.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblLicenceInfo.Name = "lblLicenceInfo"
        '
        'btnValidate
        '
        Me.btnValidate.BackColor = System.Drawing.Color.Transparent
        Me.btnValidate.BackgroundImage = My.Resources.Resources.button
        resources.ApplyResources(Me.btnValidate, "btnValidate")
        Me.btnValidate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnValidate.FlatAppearance.BorderSize = 0
        Me.btnValidate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnValidate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnValidate.ForeColor = System.Drawing.Color.White
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.UseVisualStyleBackColor = False
        '
        'lblCustomerSupport
        '
        resources.ApplyResources(Me.lblCustomerSupport, "lblCustomerSupport")
        Me.lblCustomerSupport.ForeColor = System.Drawing.Color.OrangeRed
        Me.lblCustomerSupport.Name = "lblCustomerSupport"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.lblLicenceKey)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtLicenceKey)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnValidate)
        resources.ApplyResources(Me.FlowLayoutPanel1, "FlowLayoutPanel1")
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        '
        'LicencingForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.lblCustomerSupport)
        Me.Controls.Add(Me.lblLicenceInfo)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.icoConnected)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LicencingForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents icoConnected As System.Windows.Forms.PictureBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblLicenceKey As System.Windows.Forms.Label
    Friend WithEvents txtLicenceKey As System.Windows.Forms.TextBox
    Friend WithEvents lblLicenceInfo As System.Windows.Forms.Label
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents lblCustomerSupport As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
End Class

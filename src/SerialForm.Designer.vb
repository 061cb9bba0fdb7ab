<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialForm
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

  'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
  'Se puede modificar usando el Diseñador de Windows Forms.  
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialForm))
    Me.icoConnected = New System.Windows.Forms.PictureBox()
    Me.lblSerialInfo = New System.Windows.Forms.Label()
    Me.btnExit = New System.Windows.Forms.Button()
    Me.lblSerial = New System.Windows.Forms.Label()
    Me.txtSerialNumber = New System.Windows.Forms.TextBox()
    Me.btnSerialContinue = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'icoConnected
    '
    Me.icoConnected.Image = My.Resources.Disconnected
    resources.ApplyResources(Me.icoConnected, "icoConnected")
    Me.icoConnected.Name = "icoConnected"
    Me.icoConnected.TabStop = False
    '
    'lblSerialInfo
    '
    resources.ApplyResources(Me.lblSerialInfo, "lblSerialInfo")
    Me.lblSerialInfo.Name = "lblSerialInfo"
    '
    'btnExit
    '
    Me.btnExit.BackColor = System.Drawing.Color.Transparent
    Me.btnExit.BackgroundImage = My.Resources.button
    resources.ApplyResources(Me.btnExit, "btnExit")
    Me.btnExit.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnExit.FlatAppearance.BorderSize = 0
    Me.btnExit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
    Me.btnExit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
    Me.btnExit.ForeColor = System.Drawing.Color.White
    Me.btnExit.Name = "btnExit"
    Me.btnExit.UseVisualStyleBackColor = False
    '
    'lblSerial
    '
    resources.ApplyResources(Me.lblSerial, "lblSerial")
    Me.lblSerial.Name = "lblSerial"
    '
    'txtSerialNumber
    '
    resources.ApplyResources(Me.txtSerialNumber, "txtSerialNumber")
    Me.txtSerialNumber.Name = "txtSerialNumber"
    '
    'btnSerialContinue
    '
    Me.btnSerialContinue.BackColor = System.Drawing.Color.Transparent
    Me.btnSerialContinue.BackgroundImage = My.Resources.button
    resources.ApplyResources(Me.btnSerialContinue, "btnSerialContinue")
    Me.btnSerialContinue.Cursor = System.Windows.Forms.Cursors.Hand
    Me.btnSerialContinue.FlatAppearance.BorderSize = 0
    Me.btnSerialContinue.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
    Me.btnSerialContinue.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
    Me.btnSerialContinue.ForeColor = System.Drawing.Color.White
    Me.btnSerialContinue.Name = "btnSerialContinue"
    Me.btnSerialContinue.UseVisualStyleBackColor = False
    '
    'PictureBox1
    '
    resources.ApplyResources(Me.PictureBox1, "PictureBox1")
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.TabStop = False
    '
    'SerialForm
    '
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.ControlBox = False
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.btnSerialContinue)
    Me.Controls.Add(Me.txtSerialNumber)
    Me.Controls.Add(Me.lblSerial)
    Me.Controls.Add(Me.btnExit)
    Me.Controls.Add(Me.lblSerialInfo)
    Me.Controls.Add(Me.icoConnected)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "SerialForm"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents icoConnected As System.Windows.Forms.PictureBox
  Friend WithEvents lblSerialInfo As System.Windows.Forms.Label
  Friend WithEvents btnExit As System.Windows.Forms.Button
  Friend WithEvents lblSerial As System.Windows.Forms.Label
  Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
  Friend WithEvents btnSerialContinue As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class

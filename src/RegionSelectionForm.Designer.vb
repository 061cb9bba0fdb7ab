<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegionSelectionForm
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegionSelectionForm))
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.btnFinish = New System.Windows.Forms.Button
        Me.icoConnected = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.btnROE = New System.Windows.Forms.Button
        Me.lblROE = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.btnSpain = New System.Windows.Forms.Button
        Me.lblSpain = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.btnFrance = New System.Windows.Forms.Button
        Me.lblFrance = New System.Windows.Forms.Label
        CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWelcome
        '
        resources.ApplyResources(Me.lblWelcome, "lblWelcome")
        Me.lblWelcome.Name = "lblWelcome"
        '
        'btnFinish
        '
        resources.ApplyResources(Me.btnFinish, "btnFinish")
        Me.btnFinish.BackColor = System.Drawing.Color.Transparent
        Me.btnFinish.BackgroundImage = My.Resources.button
        Me.btnFinish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFinish.FlatAppearance.BorderSize = 0
        Me.btnFinish.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnFinish.ForeColor = System.Drawing.Color.White
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.UseVisualStyleBackColor = False
        '
        'icoConnected
        '
        resources.ApplyResources(Me.icoConnected, "icoConnected")
        Me.icoConnected.Image = My.Resources.Disconnected
        Me.icoConnected.Name = "icoConnected"
        Me.icoConnected.TabStop = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel4, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'TableLayoutPanel4
        '
        resources.ApplyResources(Me.TableLayoutPanel4, "TableLayoutPanel4")
        Me.TableLayoutPanel4.Controls.Add(Me.btnROE, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblROE, 0, 1)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        '
        'btnROE
        '
        resources.ApplyResources(Me.btnROE, "btnROE")
        Me.btnROE.BackgroundImage = My.Resources.eu
        Me.btnROE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnROE.FlatAppearance.BorderSize = 0
        Me.btnROE.ForeColor = System.Drawing.Color.White
        Me.btnROE.Name = "btnROE"
        Me.btnROE.UseVisualStyleBackColor = True
        '
        'lblROE
        '
        resources.ApplyResources(Me.lblROE, "lblROE")
        Me.lblROE.Name = "lblROE"
        '
        'TableLayoutPanel3
        '
        resources.ApplyResources(Me.TableLayoutPanel3, "TableLayoutPanel3")
        Me.TableLayoutPanel3.Controls.Add(Me.btnSpain, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblSpain, 0, 1)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        '
        'btnSpain
        '
        resources.ApplyResources(Me.btnSpain, "btnSpain")
        Me.btnSpain.BackgroundImage = My.Resources.spain
        Me.btnSpain.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSpain.FlatAppearance.BorderSize = 0
        Me.btnSpain.ForeColor = System.Drawing.Color.White
        Me.btnSpain.Name = "btnSpain"
        Me.btnSpain.UseVisualStyleBackColor = True
        '
        'lblSpain
        '
        resources.ApplyResources(Me.lblSpain, "lblSpain")
        Me.lblSpain.Name = "lblSpain"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel2.Controls.Add(Me.btnFrance, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblFrance, 0, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'btnFrance
        '
        resources.ApplyResources(Me.btnFrance, "btnFrance")
        Me.btnFrance.BackgroundImage = My.Resources.france
        Me.btnFrance.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFrance.FlatAppearance.BorderSize = 0
        Me.btnFrance.ForeColor = System.Drawing.Color.White
        Me.btnFrance.Name = "btnFrance"
        Me.btnFrance.UseVisualStyleBackColor = True
        '
        'lblFrance
        '
        resources.ApplyResources(Me.lblFrance, "lblFrance")
        Me.lblFrance.Name = "lblFrance"
        '
        'RegionSelectionForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.icoConnected)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.lblWelcome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RegionSelectionForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.icoConnected, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents btnFinish As System.Windows.Forms.Button
    Friend WithEvents icoConnected As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnROE As System.Windows.Forms.Button
    Friend WithEvents lblROE As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSpain As System.Windows.Forms.Button
    Friend WithEvents lblSpain As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnFrance As System.Windows.Forms.Button
    Friend WithEvents lblFrance As System.Windows.Forms.Label
End Class

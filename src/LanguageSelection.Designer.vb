<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanguageSelection
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LanguageSelection))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btnDE = New System.Windows.Forms.Button
        Me.btnUK = New System.Windows.Forms.Button
        Me.btnIT = New System.Windows.Forms.Button
        Me.btnSE = New System.Windows.Forms.Button
        Me.btnES = New System.Windows.Forms.Button
        Me.btnFR = New System.Windows.Forms.Button
        Me.btnNL = New System.Windows.Forms.Button
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnDE, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnUK, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIT, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSE, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnES, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnFR, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnNL, 1, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(56, 70)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(80, 3, 80, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(420, 270)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnDE
        '
        Me.btnDE.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDE.FlatAppearance.BorderSize = 0
        Me.btnDE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnDE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnDE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDE.ForeColor = System.Drawing.Color.White
        Me.btnDE.Image = My.Resources.Resources.smallger
        Me.btnDE.Location = New System.Drawing.Point(160, 12)
        Me.btnDE.Name = "btnDE"
        Me.btnDE.Size = New System.Drawing.Size(97, 65)
        Me.btnDE.TabIndex = 1
        Me.btnDE.Tag = "de-DE"
        Me.btnDE.UseVisualStyleBackColor = True
        '
        'btnUK
        '
        Me.btnUK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUK.FlatAppearance.BorderSize = 0
        Me.btnUK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnUK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnUK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUK.ForeColor = System.Drawing.Color.White
        Me.btnUK.Image = My.Resources.Resources.smalluk
        Me.btnUK.Location = New System.Drawing.Point(20, 12)
        Me.btnUK.Name = "btnUK"
        Me.btnUK.Size = New System.Drawing.Size(97, 65)
        Me.btnUK.TabIndex = 2
        Me.btnUK.Tag = "en-GB"
        Me.btnUK.UseVisualStyleBackColor = True
        '
        'btnIT
        '
        Me.btnIT.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnIT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIT.FlatAppearance.BorderSize = 0
        Me.btnIT.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnIT.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnIT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIT.ForeColor = System.Drawing.Color.White
        Me.btnIT.Image = My.Resources.Resources.smallita
        Me.btnIT.Location = New System.Drawing.Point(20, 102)
        Me.btnIT.Name = "btnIT"
        Me.btnIT.Size = New System.Drawing.Size(97, 65)
        Me.btnIT.TabIndex = 5
        Me.btnIT.Tag = "it-IT"
        Me.btnIT.UseVisualStyleBackColor = True
        '
        'btnSE
        '
        Me.btnSE.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSE.FlatAppearance.BorderSize = 0
        Me.btnSE.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnSE.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnSE.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSE.ForeColor = System.Drawing.Color.White
        Me.btnSE.Image = My.Resources.Resources.smallswe
        Me.btnSE.Location = New System.Drawing.Point(301, 12)
        Me.btnSE.Name = "btnSE"
        Me.btnSE.Size = New System.Drawing.Size(97, 65)
        Me.btnSE.TabIndex = 4
        Me.btnSE.Tag = "sv-SE"
        Me.btnSE.UseVisualStyleBackColor = True
        '
        'btnES
        '
        Me.btnES.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnES.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnES.FlatAppearance.BorderSize = 0
        Me.btnES.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnES.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnES.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnES.ForeColor = System.Drawing.Color.White
        Me.btnES.Image = My.Resources.Resources.smallspa
        Me.btnES.Location = New System.Drawing.Point(301, 102)
        Me.btnES.Name = "btnES"
        Me.btnES.Size = New System.Drawing.Size(97, 65)
        Me.btnES.TabIndex = 4
        Me.btnES.Tag = "es-ES"
        Me.btnES.UseVisualStyleBackColor = True
        '
        'btnFR
        '
        Me.btnFR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFR.FlatAppearance.BorderSize = 0
        Me.btnFR.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnFR.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnFR.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFR.ForeColor = System.Drawing.Color.White
        Me.btnFR.Image = My.Resources.Resources.smallfra
        Me.btnFR.Location = New System.Drawing.Point(160, 102)
        Me.btnFR.Name = "btnFR"
        Me.btnFR.Size = New System.Drawing.Size(97, 65)
        Me.btnFR.TabIndex = 3
        Me.btnFR.Tag = "fr-FR"
        Me.btnFR.UseVisualStyleBackColor = True
        '
        'btnNL
        '
        Me.btnNL.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNL.FlatAppearance.BorderSize = 0
        Me.btnNL.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.btnNL.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.btnNL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNL.ForeColor = System.Drawing.Color.White
        Me.btnNL.Image = My.Resources.Resources.smallnet
        Me.btnNL.Location = New System.Drawing.Point(160, 192)
        Me.btnNL.Name = "btnNL"
        Me.btnNL.Size = New System.Drawing.Size(97, 65)
        Me.btnNL.TabIndex = 4
        Me.btnNL.Tag = "nl-NL"
        Me.btnNL.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(56, 340)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(90, 0, 90, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(420, 90)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'LanguageSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(518, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LanguageSelection"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDE As System.Windows.Forms.Button
    Friend WithEvents btnUK As System.Windows.Forms.Button
    Friend WithEvents btnIT As System.Windows.Forms.Button
    Friend WithEvents btnSE As System.Windows.Forms.Button
    Friend WithEvents btnES As System.Windows.Forms.Button
    Friend WithEvents btnFR As System.Windows.Forms.Button
    Friend WithEvents btnNL As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLearnSensor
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
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblnvoLearnID = New System.Windows.Forms.Label()
        Me.txtnvoLearnID = New System.Windows.Forms.TextBox()
        Me.lblnvoStcEnOceanID = New System.Windows.Forms.Label()
        Me.txtnvoStcEnOceanID = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(8, 8)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(392, 40)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "+Bitte jetzt die Lerntaste des Sensors drücken."
        '
        'lblnvoLearnID
        '
        Me.lblnvoLearnID.AutoSize = True
        Me.lblnvoLearnID.Location = New System.Drawing.Point(8, 60)
        Me.lblnvoLearnID.Name = "lblnvoLearnID"
        Me.lblnvoLearnID.Size = New System.Drawing.Size(76, 13)
        Me.lblnvoLearnID.TabIndex = 1
        Me.lblnvoLearnID.Text = "+Gelernte ID:"
        '
        'txtnvoLearnID
        '
        Me.txtnvoLearnID.Location = New System.Drawing.Point(216, 56)
        Me.txtnvoLearnID.Name = "txtnvoLearnID"
        Me.txtnvoLearnID.ReadOnly = True
        Me.txtnvoLearnID.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoLearnID.TabIndex = 2
        '
        'lblnvoStcEnOceanID
        '
        Me.lblnvoStcEnOceanID.AutoSize = True
        Me.lblnvoStcEnOceanID.Location = New System.Drawing.Point(8, 88)
        Me.lblnvoStcEnOceanID.Name = "lblnvoStcEnOceanID"
        Me.lblnvoStcEnOceanID.Size = New System.Drawing.Size(100, 13)
        Me.lblnvoStcEnOceanID.TabIndex = 3
        Me.lblnvoStcEnOceanID.Text = "+Empfangene ID:"
        '
        'txtnvoStcEnOceanID
        '
        Me.txtnvoStcEnOceanID.Location = New System.Drawing.Point(216, 84)
        Me.txtnvoStcEnOceanID.Name = "txtnvoStcEnOceanID"
        Me.txtnvoStcEnOceanID.ReadOnly = True
        Me.txtnvoStcEnOceanID.Size = New System.Drawing.Size(184, 21)
        Me.txtnvoStcEnOceanID.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Enabled = False
        Me.btnOk.Location = New System.Drawing.Point(216, 120)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(88, 23)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "+OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(312, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "+Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmLearnSensor
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(410, 153)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.lblnvoLearnID)
        Me.Controls.Add(Me.txtnvoLearnID)
        Me.Controls.Add(Me.lblnvoStcEnOceanID)
        Me.Controls.Add(Me.txtnvoStcEnOceanID)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLearnSensor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "+Sensor einlernen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblnvoLearnID As System.Windows.Forms.Label
    Friend WithEvents txtnvoLearnID As System.Windows.Forms.TextBox
    Friend WithEvents lblnvoStcEnOceanID As System.Windows.Forms.Label
    Friend WithEvents txtnvoStcEnOceanID As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class

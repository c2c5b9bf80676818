<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInputCoord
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInputCoord))
        Me.TxtLatDegrees = New System.Windows.Forms.TextBox
        Me.txtLatMinutes = New System.Windows.Forms.TextBox
        Me.txtLatSeconds = New System.Windows.Forms.TextBox
        Me.lblLatitude = New System.Windows.Forms.Label
        Me.lblLongitude = New System.Windows.Forms.Label
        Me.txtLatitudeNS = New System.Windows.Forms.TextBox
        Me.txtLongEW = New System.Windows.Forms.TextBox
        Me.txtLongSeconds = New System.Windows.Forms.TextBox
        Me.txtLongMinutes = New System.Windows.Forms.TextBox
        Me.txtLongDegrees = New System.Windows.Forms.TextBox
        Me.lblCoordName = New System.Windows.Forms.Label
        Me.txtCoordName = New System.Windows.Forms.TextBox
        Me.btnCoordSave = New System.Windows.Forms.Button
        Me.LabelCoordInputMessage = New System.Windows.Forms.Label
        Me.LabelDecDegs = New System.Windows.Forms.Label
        Me.LabelDecMins = New System.Windows.Forms.Label
        Me.LabelDegMinSecs = New System.Windows.Forms.Label
        Me.LabelCoordConvTool = New System.Windows.Forms.Label
        Me.btnCoordCANCEL = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TxtLatDegrees
        '
        Me.TxtLatDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLatDegrees.Location = New System.Drawing.Point(100, 23)
        Me.TxtLatDegrees.Name = "TxtLatDegrees"
        Me.TxtLatDegrees.Size = New System.Drawing.Size(47, 26)
        Me.TxtLatDegrees.TabIndex = 0
        Me.TxtLatDegrees.Text = "45"
        Me.TxtLatDegrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLatMinutes
        '
        Me.txtLatMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatMinutes.Location = New System.Drawing.Point(165, 23)
        Me.txtLatMinutes.Name = "txtLatMinutes"
        Me.txtLatMinutes.Size = New System.Drawing.Size(46, 26)
        Me.txtLatMinutes.TabIndex = 1
        Me.txtLatMinutes.Text = "27"
        Me.txtLatMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLatSeconds
        '
        Me.txtLatSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatSeconds.Location = New System.Drawing.Point(228, 23)
        Me.txtLatSeconds.Name = "txtLatSeconds"
        Me.txtLatSeconds.Size = New System.Drawing.Size(47, 26)
        Me.txtLatSeconds.TabIndex = 2
        Me.txtLatSeconds.Text = "09"
        Me.txtLatSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLatitude
        '
        Me.lblLatitude.AutoSize = True
        Me.lblLatitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLatitude.Location = New System.Drawing.Point(12, 23)
        Me.lblLatitude.Name = "lblLatitude"
        Me.lblLatitude.Size = New System.Drawing.Size(67, 20)
        Me.lblLatitude.TabIndex = 3
        Me.lblLatitude.Text = "Latitude"
        '
        'lblLongitude
        '
        Me.lblLongitude.AutoSize = True
        Me.lblLongitude.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongitude.Location = New System.Drawing.Point(12, 58)
        Me.lblLongitude.Name = "lblLongitude"
        Me.lblLongitude.Size = New System.Drawing.Size(80, 20)
        Me.lblLongitude.TabIndex = 4
        Me.lblLongitude.Text = "Longitude"
        '
        'txtLatitudeNS
        '
        Me.txtLatitudeNS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLatitudeNS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLatitudeNS.Location = New System.Drawing.Point(281, 23)
        Me.txtLatitudeNS.Name = "txtLatitudeNS"
        Me.txtLatitudeNS.Size = New System.Drawing.Size(26, 26)
        Me.txtLatitudeNS.TabIndex = 5
        Me.txtLatitudeNS.Text = "N"
        Me.txtLatitudeNS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLongEW
        '
        Me.txtLongEW.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtLongEW.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongEW.Location = New System.Drawing.Point(279, 55)
        Me.txtLongEW.Name = "txtLongEW"
        Me.txtLongEW.Size = New System.Drawing.Size(26, 26)
        Me.txtLongEW.TabIndex = 9
        Me.txtLongEW.Text = "W"
        Me.txtLongEW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLongSeconds
        '
        Me.txtLongSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongSeconds.Location = New System.Drawing.Point(226, 55)
        Me.txtLongSeconds.Name = "txtLongSeconds"
        Me.txtLongSeconds.Size = New System.Drawing.Size(47, 26)
        Me.txtLongSeconds.TabIndex = 8
        Me.txtLongSeconds.Text = "21"
        Me.txtLongSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLongMinutes
        '
        Me.txtLongMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongMinutes.Location = New System.Drawing.Point(163, 55)
        Me.txtLongMinutes.Name = "txtLongMinutes"
        Me.txtLongMinutes.Size = New System.Drawing.Size(46, 26)
        Me.txtLongMinutes.TabIndex = 7
        Me.txtLongMinutes.Text = "51"
        Me.txtLongMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLongDegrees
        '
        Me.txtLongDegrees.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLongDegrees.Location = New System.Drawing.Point(98, 55)
        Me.txtLongDegrees.Name = "txtLongDegrees"
        Me.txtLongDegrees.Size = New System.Drawing.Size(47, 26)
        Me.txtLongDegrees.TabIndex = 6
        Me.txtLongDegrees.Text = "122"
        Me.txtLongDegrees.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCoordName
        '
        Me.lblCoordName.AutoSize = True
        Me.lblCoordName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCoordName.Location = New System.Drawing.Point(12, 91)
        Me.lblCoordName.Name = "lblCoordName"
        Me.lblCoordName.Size = New System.Drawing.Size(84, 20)
        Me.lblCoordName.TabIndex = 10
        Me.lblCoordName.Text = "Unit Name"
        '
        'txtCoordName
        '
        Me.txtCoordName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCoordName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCoordName.Location = New System.Drawing.Point(100, 92)
        Me.txtCoordName.Name = "txtCoordName"
        Me.txtCoordName.Size = New System.Drawing.Size(109, 26)
        Me.txtCoordName.TabIndex = 11
        Me.txtCoordName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCoordSave
        '
        Me.btnCoordSave.Location = New System.Drawing.Point(228, 94)
        Me.btnCoordSave.Name = "btnCoordSave"
        Me.btnCoordSave.Size = New System.Drawing.Size(75, 23)
        Me.btnCoordSave.TabIndex = 12
        Me.btnCoordSave.Text = "Save/Enter"
        Me.btnCoordSave.UseVisualStyleBackColor = True
        '
        'LabelCoordInputMessage
        '
        Me.LabelCoordInputMessage.AutoSize = True
        Me.LabelCoordInputMessage.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCoordInputMessage.ForeColor = System.Drawing.Color.Red
        Me.LabelCoordInputMessage.Location = New System.Drawing.Point(13, 7)
        Me.LabelCoordInputMessage.Name = "LabelCoordInputMessage"
        Me.LabelCoordInputMessage.Size = New System.Drawing.Size(299, 13)
        Me.LabelCoordInputMessage.TabIndex = 13
        Me.LabelCoordInputMessage.Text = "Enter your Lat/Long in desired format using decimal if needed."
        '
        'LabelDecDegs
        '
        Me.LabelDecDegs.AutoSize = True
        Me.LabelDecDegs.Location = New System.Drawing.Point(13, 181)
        Me.LabelDecDegs.Name = "LabelDecDegs"
        Me.LabelDecDegs.Size = New System.Drawing.Size(78, 13)
        Me.LabelDecDegs.TabIndex = 14
        Me.LabelDecDegs.Text = "LabelDecDegs"
        '
        'LabelDecMins
        '
        Me.LabelDecMins.AutoSize = True
        Me.LabelDecMins.Location = New System.Drawing.Point(13, 211)
        Me.LabelDecMins.Name = "LabelDecMins"
        Me.LabelDecMins.Size = New System.Drawing.Size(75, 13)
        Me.LabelDecMins.TabIndex = 15
        Me.LabelDecMins.Text = "LabelDecMins"
        '
        'LabelDegMinSecs
        '
        Me.LabelDegMinSecs.AutoSize = True
        Me.LabelDegMinSecs.Location = New System.Drawing.Point(13, 241)
        Me.LabelDegMinSecs.Name = "LabelDegMinSecs"
        Me.LabelDegMinSecs.Size = New System.Drawing.Size(94, 13)
        Me.LabelDegMinSecs.TabIndex = 16
        Me.LabelDegMinSecs.Text = "LabelDegMinSecs"
        '
        'LabelCoordConvTool
        '
        Me.LabelCoordConvTool.AutoSize = True
        Me.LabelCoordConvTool.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCoordConvTool.Location = New System.Drawing.Point(13, 148)
        Me.LabelCoordConvTool.Name = "LabelCoordConvTool"
        Me.LabelCoordConvTool.Size = New System.Drawing.Size(274, 16)
        Me.LabelCoordConvTool.TabIndex = 17
        Me.LabelCoordConvTool.Text = "Dmapper3  Coordinate conversion tool"
        '
        'btnCoordCANCEL
        '
        Me.btnCoordCANCEL.Location = New System.Drawing.Point(226, 122)
        Me.btnCoordCANCEL.Name = "btnCoordCANCEL"
        Me.btnCoordCANCEL.Size = New System.Drawing.Size(75, 23)
        Me.btnCoordCANCEL.TabIndex = 18
        Me.btnCoordCANCEL.Text = "Cancel"
        Me.btnCoordCANCEL.UseVisualStyleBackColor = True
        '
        'FormInputCoord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(319, 286)
        Me.Controls.Add(Me.btnCoordCANCEL)
        Me.Controls.Add(Me.LabelCoordConvTool)
        Me.Controls.Add(Me.LabelDegMinSecs)
        Me.Controls.Add(Me.LabelDecMins)
        Me.Controls.Add(Me.LabelDecDegs)
        Me.Controls.Add(Me.LabelCoordInputMessage)
        Me.Controls.Add(Me.btnCoordSave)
        Me.Controls.Add(Me.txtCoordName)
        Me.Controls.Add(Me.lblCoordName)
        Me.Controls.Add(Me.txtLongEW)
        Me.Controls.Add(Me.txtLongSeconds)
        Me.Controls.Add(Me.txtLongMinutes)
        Me.Controls.Add(Me.txtLongDegrees)
        Me.Controls.Add(Me.txtLatitudeNS)
        Me.Controls.Add(Me.lblLongitude)
        Me.Controls.Add(Me.lblLatitude)
        Me.Controls.Add(Me.txtLatSeconds)
        Me.Controls.Add(Me.txtLatMinutes)
        Me.Controls.Add(Me.TxtLatDegrees)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormInputCoord"
        Me.Text = "Dmapper (Coordinate Input Tool)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtLatDegrees As System.Windows.Forms.TextBox
    Friend WithEvents txtLatMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtLatSeconds As System.Windows.Forms.TextBox
    Friend WithEvents lblLatitude As System.Windows.Forms.Label
    Friend WithEvents lblLongitude As System.Windows.Forms.Label
    Friend WithEvents txtLatitudeNS As System.Windows.Forms.TextBox
    Friend WithEvents txtLongEW As System.Windows.Forms.TextBox
    Friend WithEvents txtLongSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtLongMinutes As System.Windows.Forms.TextBox
    Friend WithEvents txtLongDegrees As System.Windows.Forms.TextBox
    Friend WithEvents lblCoordName As System.Windows.Forms.Label
    Friend WithEvents txtCoordName As System.Windows.Forms.TextBox
    Friend WithEvents btnCoordSave As System.Windows.Forms.Button
    Friend WithEvents LabelCoordInputMessage As System.Windows.Forms.Label
    Friend WithEvents LabelDecDegs As System.Windows.Forms.Label
    Friend WithEvents LabelDecMins As System.Windows.Forms.Label
    Friend WithEvents LabelDegMinSecs As System.Windows.Forms.Label
    Friend WithEvents LabelCoordConvTool As System.Windows.Forms.Label
    Friend WithEvents btnCoordCANCEL As System.Windows.Forms.Button
End Class

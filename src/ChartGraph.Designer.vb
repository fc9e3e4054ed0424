<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChartGraph
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChartGraph))
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.lblDriver = New System.Windows.Forms.Label
        Me.lblLocationStart = New System.Windows.Forms.Label
        Me.lblLocationFinal = New System.Windows.Forms.Label
        Me.lblVehicle = New System.Windows.Forms.Label
        Me.lblOdoStart = New System.Windows.Forms.Label
        Me.lblOdoFinal = New System.Windows.Forms.Label
        Me.lblDistance = New System.Windows.Forms.Label
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblDigitalAnalogue = New System.Windows.Forms.Label
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.picMain.Image = CType(resources.GetObject("picMain.Image"), System.Drawing.Image)
        Me.picMain.InitialImage = CType(resources.GetObject("picMain.InitialImage"), System.Drawing.Image)
        Me.picMain.Location = New System.Drawing.Point(1, 0)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(380, 380)
        Me.picMain.TabIndex = 1
        Me.picMain.TabStop = False
        '
        'lblDriver
        '
        Me.lblDriver.AutoSize = True
        Me.lblDriver.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDriver.Location = New System.Drawing.Point(134, 71)
        Me.lblDriver.Name = "lblDriver"
        Me.lblDriver.Size = New System.Drawing.Size(12, 15)
        Me.lblDriver.TabIndex = 2
        Me.lblDriver.Text = "--"
        '
        'lblLocationStart
        '
        Me.lblLocationStart.AutoSize = True
        Me.lblLocationStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLocationStart.Location = New System.Drawing.Point(107, 98)
        Me.lblLocationStart.Name = "lblLocationStart"
        Me.lblLocationStart.Size = New System.Drawing.Size(12, 15)
        Me.lblLocationStart.TabIndex = 3
        Me.lblLocationStart.Text = "--"
        '
        'lblLocationFinal
        '
        Me.lblLocationFinal.AutoSize = True
        Me.lblLocationFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblLocationFinal.Location = New System.Drawing.Point(107, 122)
        Me.lblLocationFinal.Name = "lblLocationFinal"
        Me.lblLocationFinal.Size = New System.Drawing.Size(12, 15)
        Me.lblLocationFinal.TabIndex = 4
        Me.lblLocationFinal.Text = "--"
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVehicle.Location = New System.Drawing.Point(66, 175)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(12, 15)
        Me.lblVehicle.TabIndex = 5
        Me.lblVehicle.Text = "--"
        '
        'lblOdoStart
        '
        Me.lblOdoStart.AutoSize = True
        Me.lblOdoStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOdoStart.Location = New System.Drawing.Point(202, 256)
        Me.lblOdoStart.Name = "lblOdoStart"
        Me.lblOdoStart.Size = New System.Drawing.Size(12, 15)
        Me.lblOdoStart.TabIndex = 6
        Me.lblOdoStart.Text = "--"
        '
        'lblOdoFinal
        '
        Me.lblOdoFinal.AutoSize = True
        Me.lblOdoFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblOdoFinal.Location = New System.Drawing.Point(202, 281)
        Me.lblOdoFinal.Name = "lblOdoFinal"
        Me.lblOdoFinal.Size = New System.Drawing.Size(12, 15)
        Me.lblOdoFinal.TabIndex = 7
        Me.lblOdoFinal.Text = "--"
        '
        'lblDistance
        '
        Me.lblDistance.AutoSize = True
        Me.lblDistance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDistance.Location = New System.Drawing.Point(202, 304)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(12, 15)
        Me.lblDistance.TabIndex = 8
        Me.lblDistance.Text = "--"
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStartDate.Location = New System.Drawing.Point(107, 147)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(12, 15)
        Me.lblStartDate.TabIndex = 9
        Me.lblStartDate.Text = "--"
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblEndDate.Location = New System.Drawing.Point(217, 147)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(12, 15)
        Me.lblEndDate.TabIndex = 10
        Me.lblEndDate.Text = "--"
        '
        'lblDigitalAnalogue
        '
        Me.lblDigitalAnalogue.AutoSize = True
        Me.lblDigitalAnalogue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblDigitalAnalogue.ForeColor = System.Drawing.Color.Navy
        Me.lblDigitalAnalogue.Location = New System.Drawing.Point(10, 10)
        Me.lblDigitalAnalogue.Name = "lblDigitalAnalogue"
        Me.lblDigitalAnalogue.Size = New System.Drawing.Size(51, 15)
        Me.lblDigitalAnalogue.TabIndex = 11
        Me.lblDigitalAnalogue.Text = "Analogue"
        '
        'ChartGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblDigitalAnalogue)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.lblOdoFinal)
        Me.Controls.Add(Me.lblOdoStart)
        Me.Controls.Add(Me.lblVehicle)
        Me.Controls.Add(Me.lblLocationFinal)
        Me.Controls.Add(Me.lblLocationStart)
        Me.Controls.Add(Me.lblDriver)
        Me.Controls.Add(Me.picMain)
        Me.ForeColor = System.Drawing.Color.Black
        Me.MaximumSize = New System.Drawing.Size(382, 380)
        Me.MinimumSize = New System.Drawing.Size(382, 380)
        Me.Name = "ChartGraph"
        Me.Size = New System.Drawing.Size(380, 378)
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblDriver As System.Windows.Forms.Label
    Friend WithEvents lblLocationStart As System.Windows.Forms.Label
    Friend WithEvents lblLocationFinal As System.Windows.Forms.Label
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents lblOdoStart As System.Windows.Forms.Label
    Friend WithEvents lblOdoFinal As System.Windows.Forms.Label
    Friend WithEvents lblDistance As System.Windows.Forms.Label
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblDigitalAnalogue As System.Windows.Forms.Label

End Class

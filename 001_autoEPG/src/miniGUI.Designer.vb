<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class miniGUI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(miniGUI))
        Me.RibbonTabItemGroup1 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.imgCopy = New System.Windows.Forms.PictureBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.imgG = New System.Windows.Forms.PictureBox()
        Me.imgB = New System.Windows.Forms.PictureBox()
        Me.imgED = New System.Windows.Forms.PictureBox()
        Me.imgI = New System.Windows.Forms.PictureBox()
        Me.mProg = New System.Windows.Forms.ProgressBar()
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RibbonTabItemGroup1
        '
        Me.RibbonTabItemGroup1.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Green
        Me.RibbonTabItemGroup1.GroupTitle = "Tab Group"
        Me.RibbonTabItemGroup1.Name = "RibbonTabItemGroup1"
        Me.RibbonTabItemGroup1.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BackColorGradientAngle = 90
        Me.RibbonTabItemGroup1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderBottomWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.RibbonTabItemGroup1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderLeftWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderRightWidth = 1
        Me.RibbonTabItemGroup1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup1.Style.BorderTopWidth = 1
        Me.RibbonTabItemGroup1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonTabItemGroup1.Style.TextColor = System.Drawing.Color.Black
        Me.RibbonTabItemGroup1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        'imgCopy
        '
        Me.imgCopy.BackColor = System.Drawing.Color.Transparent
        Me.imgCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgCopy.Image = CType(resources.GetObject("imgCopy.Image"), System.Drawing.Image)
        Me.imgCopy.Location = New System.Drawing.Point(436, 0)
        Me.imgCopy.Name = "imgCopy"
        Me.imgCopy.Size = New System.Drawing.Size(50, 50)
        Me.imgCopy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCopy.TabIndex = 22
        Me.imgCopy.TabStop = False
        Me.imgCopy.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.AliceBlue
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.TextBox5.Location = New System.Drawing.Point(0, 30)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(434, 20)
        Me.TextBox5.TabIndex = 23
        '
        'imgG
        '
        Me.imgG.BackColor = System.Drawing.Color.Transparent
        Me.imgG.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgG.Image = CType(resources.GetObject("imgG.Image"), System.Drawing.Image)
        Me.imgG.Location = New System.Drawing.Point(436, 0)
        Me.imgG.Name = "imgG"
        Me.imgG.Size = New System.Drawing.Size(50, 50)
        Me.imgG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgG.TabIndex = 24
        Me.imgG.TabStop = False
        Me.imgG.Visible = False
        '
        'imgB
        '
        Me.imgB.BackColor = System.Drawing.Color.Transparent
        Me.imgB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgB.Image = CType(resources.GetObject("imgB.Image"), System.Drawing.Image)
        Me.imgB.Location = New System.Drawing.Point(436, 0)
        Me.imgB.Name = "imgB"
        Me.imgB.Size = New System.Drawing.Size(50, 50)
        Me.imgB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgB.TabIndex = 25
        Me.imgB.TabStop = False
        Me.imgB.Visible = False
        '
        'imgED
        '
        Me.imgED.BackColor = System.Drawing.Color.Transparent
        Me.imgED.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgED.Image = CType(resources.GetObject("imgED.Image"), System.Drawing.Image)
        Me.imgED.Location = New System.Drawing.Point(436, 0)
        Me.imgED.Name = "imgED"
        Me.imgED.Size = New System.Drawing.Size(50, 50)
        Me.imgED.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgED.TabIndex = 26
        Me.imgED.TabStop = False
        Me.imgED.Visible = False
        '
        'imgI
        '
        Me.imgI.BackColor = System.Drawing.Color.Transparent
        Me.imgI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgI.Image = CType(resources.GetObject("imgI.Image"), System.Drawing.Image)
        Me.imgI.Location = New System.Drawing.Point(436, 0)
        Me.imgI.Name = "imgI"
        Me.imgI.Size = New System.Drawing.Size(50, 50)
        Me.imgI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgI.TabIndex = 27
        Me.imgI.TabStop = False
        Me.imgI.Visible = False
        '
        'mProg
        '
        Me.mProg.Location = New System.Drawing.Point(2, 12)
        Me.mProg.Name = "mProg"
        Me.mProg.Size = New System.Drawing.Size(428, 14)
        Me.mProg.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.mProg.TabIndex = 28
        '
        'miniGUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Desktop
        Me.ClientSize = New System.Drawing.Size(488, 52)
        Me.Controls.Add(Me.mProg)
        Me.Controls.Add(Me.imgI)
        Me.Controls.Add(Me.imgED)
        Me.Controls.Add(Me.imgB)
        Me.Controls.Add(Me.imgG)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.imgCopy)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "miniGUI"
        Me.Text = "mini"
        Me.TransparencyKey = System.Drawing.SystemColors.Desktop
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonTabItemGroup1 As DevComponents.DotNetBar.RibbonTabItemGroup
    Friend WithEvents imgCopy As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents imgG As System.Windows.Forms.PictureBox
    Friend WithEvents imgB As System.Windows.Forms.PictureBox
    Friend WithEvents imgED As System.Windows.Forms.PictureBox
    Friend WithEvents imgI As System.Windows.Forms.PictureBox
    Friend WithEvents mProg As System.Windows.Forms.ProgressBar
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton_close = New System.Windows.Forms.ToolStripButton()
        Me.button_1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.button_6 = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 2
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton_close, Me.button_1, Me.ToolStripSeparator2, Me.button_2, Me.ToolStripSeparator1, Me.button_3, Me.ToolStripSeparator3, Me.button_4, Me.ToolStripSeparator4, Me.button_5, Me.ToolStripSeparator5, Me.button_6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton_close
        '
        Me.ToolStripButton_close.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButton_close.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton_close.Image = Global.meldarix.My.Resources.Resources.system_shutdown__2_
        Me.ToolStripButton_close.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton_close.Name = "ToolStripButton_close"
        Me.ToolStripButton_close.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton_close.Text = "close"
        '
        'button_1
        '
        Me.button_1.BackColor = System.Drawing.Color.LightGray
        Me.button_1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_1.Image = CType(resources.GetObject("button_1.Image"), System.Drawing.Image)
        Me.button_1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_1.Name = "button_1"
        Me.button_1.Size = New System.Drawing.Size(23, 22)
        Me.button_1.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'button_2
        '
        Me.button_2.BackColor = System.Drawing.Color.LightGray
        Me.button_2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_2.Image = CType(resources.GetObject("button_2.Image"), System.Drawing.Image)
        Me.button_2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_2.Name = "button_2"
        Me.button_2.Size = New System.Drawing.Size(23, 22)
        Me.button_2.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'button_3
        '
        Me.button_3.BackColor = System.Drawing.Color.LightGray
        Me.button_3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_3.Image = CType(resources.GetObject("button_3.Image"), System.Drawing.Image)
        Me.button_3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_3.Name = "button_3"
        Me.button_3.Size = New System.Drawing.Size(23, 22)
        Me.button_3.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'button_4
        '
        Me.button_4.BackColor = System.Drawing.Color.LightGray
        Me.button_4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_4.Image = CType(resources.GetObject("button_4.Image"), System.Drawing.Image)
        Me.button_4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_4.Name = "button_4"
        Me.button_4.Size = New System.Drawing.Size(23, 22)
        Me.button_4.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'button_5
        '
        Me.button_5.BackColor = System.Drawing.Color.LightGray
        Me.button_5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_5.Image = CType(resources.GetObject("button_5.Image"), System.Drawing.Image)
        Me.button_5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_5.Name = "button_5"
        Me.button_5.Size = New System.Drawing.Size(23, 22)
        Me.button_5.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'button_6
        '
        Me.button_6.BackColor = System.Drawing.Color.LightGray
        Me.button_6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.button_6.Image = CType(resources.GetObject("button_6.Image"), System.Drawing.Image)
        Me.button_6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.button_6.Name = "button_6"
        Me.button_6.Size = New System.Drawing.Size(23, 22)
        Me.button_6.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.ForeColor = System.Drawing.Color.LightGray
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(640, 480)
        Me.Panel1.TabIndex = 1
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.meldarix.My.Resources.Resources.fondo_lineas_gris_05
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "haxbox surface"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton_close As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents button_1 As System.Windows.Forms.ToolStripButton
    Public WithEvents button_2 As System.Windows.Forms.ToolStripButton
    Public WithEvents button_3 As System.Windows.Forms.ToolStripButton
    Public WithEvents button_4 As System.Windows.Forms.ToolStripButton
    Public WithEvents button_5 As System.Windows.Forms.ToolStripButton
    Public WithEvents button_6 As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
End Class

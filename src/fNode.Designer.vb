Imports Microsoft.VisualBasic.PowerPacks

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fNode
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.rBorder = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.lTitle = New System.Windows.Forms.Label()
        Me.lstFeedback = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.rBorder})
        Me.ShapeContainer1.Size = New System.Drawing.Size(761, 320)
        Me.ShapeContainer1.TabIndex = 0
        Me.ShapeContainer1.TabStop = False
        '
        'rBorder
        '
        Me.rBorder.BackColor = System.Drawing.Color.Transparent
        Me.rBorder.BorderColor = System.Drawing.Color.White
        Me.rBorder.BorderWidth = 4
        Me.rBorder.Location = New System.Drawing.Point(4, 4)
        Me.rBorder.Name = "rBorder"
        Me.rBorder.Size = New System.Drawing.Size(472, 311)
        '
        'lTitle
        '
        Me.lTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lTitle.ForeColor = System.Drawing.Color.White
        Me.lTitle.Location = New System.Drawing.Point(12, 15)
        Me.lTitle.Name = "lTitle"
        Me.lTitle.Size = New System.Drawing.Size(456, 13)
        Me.lTitle.TabIndex = 5
        Me.lTitle.Text = "Active API"
        Me.lTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstFeedback
        '
        Me.lstFeedback.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lstFeedback.FormattingEnabled = True
        Me.lstFeedback.Location = New System.Drawing.Point(0, 56)
        Me.lstFeedback.Name = "lstFeedback"
        Me.lstFeedback.Size = New System.Drawing.Size(761, 264)
        Me.lstFeedback.TabIndex = 6
        '
        'fNode
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(147, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(761, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstFeedback)
        Me.Controls.Add(Me.lTitle)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fNode"
        Me.Text = "Synapse heartbeat node"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ShapeContainer1 As ShapeContainer
    Friend WithEvents rBorder As RectangleShape
    Friend WithEvents lTitle As Label
    Friend WithEvents lstFeedback As ListBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox_Slots = New System.Windows.Forms.GroupBox
        Me.Label_ArrowRightSlot = New System.Windows.Forms.Label
        Me.txt_ArrowRightSlot = New PriteRel.MyTextBox
        Me.Label_ArrowLeftSlot = New System.Windows.Forms.Label
        Me.txt_ArrowLeftSlot = New PriteRel.MyTextBox
        Me.Label_ArrowDownSlot = New System.Windows.Forms.Label
        Me.txt_ArrowDownSlot = New PriteRel.MyTextBox
        Me.Label_ArrowUpSlot = New System.Windows.Forms.Label
        Me.txt_ArrowUpSlot = New PriteRel.MyTextBox
        Me.Label_FirstKeySlot = New System.Windows.Forms.Label
        Me.txt_FirstKeySlot = New PriteRel.MyTextBox
        Me.GroupBox_Controls = New System.Windows.Forms.GroupBox
        Me.Label_Octave = New System.Windows.Forms.Label
        Me.txt_Octave = New PriteRel.MyTextBox
        Me.Label_Velocity = New System.Windows.Forms.Label
        Me.txt_Velocity = New PriteRel.MyTextBox
        Me.GroupBox_Slots.SuspendLayout()
        Me.GroupBox_Controls.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Slots
        '
        Me.GroupBox_Slots.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GroupBox_Slots.Controls.Add(Me.Label_ArrowRightSlot)
        Me.GroupBox_Slots.Controls.Add(Me.txt_ArrowRightSlot)
        Me.GroupBox_Slots.Controls.Add(Me.Label_ArrowLeftSlot)
        Me.GroupBox_Slots.Controls.Add(Me.txt_ArrowLeftSlot)
        Me.GroupBox_Slots.Controls.Add(Me.Label_ArrowDownSlot)
        Me.GroupBox_Slots.Controls.Add(Me.txt_ArrowDownSlot)
        Me.GroupBox_Slots.Controls.Add(Me.Label_ArrowUpSlot)
        Me.GroupBox_Slots.Controls.Add(Me.txt_ArrowUpSlot)
        Me.GroupBox_Slots.Controls.Add(Me.Label_FirstKeySlot)
        Me.GroupBox_Slots.Controls.Add(Me.txt_FirstKeySlot)
        Me.GroupBox_Slots.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Slots.Location = New System.Drawing.Point(5, 7)
        Me.GroupBox_Slots.Name = "GroupBox_Slots"
        Me.GroupBox_Slots.Size = New System.Drawing.Size(211, 135)
        Me.GroupBox_Slots.TabIndex = 211
        Me.GroupBox_Slots.TabStop = False
        Me.GroupBox_Slots.Text = "Output Slots"
        '
        'Label_ArrowRightSlot
        '
        Me.Label_ArrowRightSlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ArrowRightSlot.Location = New System.Drawing.Point(10, 108)
        Me.Label_ArrowRightSlot.Name = "Label_ArrowRightSlot"
        Me.Label_ArrowRightSlot.Size = New System.Drawing.Size(146, 14)
        Me.Label_ArrowRightSlot.TabIndex = 195
        Me.Label_ArrowRightSlot.Text = "Arrow Right"
        Me.Label_ArrowRightSlot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ArrowRightSlot
        '
        Me.txt_ArrowRightSlot.ArrowsIncrement = 1
        Me.txt_ArrowRightSlot.BackColor = System.Drawing.Color.MintCream
        Me.txt_ArrowRightSlot.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_ArrowRightSlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_ArrowRightSlot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ArrowRightSlot.ForeColor = System.Drawing.Color.Black
        Me.txt_ArrowRightSlot.Increment = 0.2
        Me.txt_ArrowRightSlot.Location = New System.Drawing.Point(166, 107)
        Me.txt_ArrowRightSlot.MaxValue = 999
        Me.txt_ArrowRightSlot.MinValue = 0
        Me.txt_ArrowRightSlot.Multiline = True
        Me.txt_ArrowRightSlot.Name = "txt_ArrowRightSlot"
        Me.txt_ArrowRightSlot.NumericValue = 103.0!
        Me.txt_ArrowRightSlot.NumericValueInteger = 103
        Me.txt_ArrowRightSlot.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_ArrowRightSlot.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_ArrowRightSlot.RoundingStep = 0
        Me.txt_ArrowRightSlot.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_ArrowRightSlot.Size = New System.Drawing.Size(36, 17)
        Me.txt_ArrowRightSlot.SuppressZeros = True
        Me.txt_ArrowRightSlot.TabIndex = 194
        Me.txt_ArrowRightSlot.TabStop = False
        Me.txt_ArrowRightSlot.Text = "103"
        Me.txt_ArrowRightSlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_ArrowLeftSlot
        '
        Me.Label_ArrowLeftSlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ArrowLeftSlot.Location = New System.Drawing.Point(10, 87)
        Me.Label_ArrowLeftSlot.Name = "Label_ArrowLeftSlot"
        Me.Label_ArrowLeftSlot.Size = New System.Drawing.Size(146, 14)
        Me.Label_ArrowLeftSlot.TabIndex = 193
        Me.Label_ArrowLeftSlot.Text = "Arrow Left"
        Me.Label_ArrowLeftSlot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ArrowLeftSlot
        '
        Me.txt_ArrowLeftSlot.ArrowsIncrement = 1
        Me.txt_ArrowLeftSlot.BackColor = System.Drawing.Color.MintCream
        Me.txt_ArrowLeftSlot.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_ArrowLeftSlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_ArrowLeftSlot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ArrowLeftSlot.ForeColor = System.Drawing.Color.Black
        Me.txt_ArrowLeftSlot.Increment = 0.2
        Me.txt_ArrowLeftSlot.Location = New System.Drawing.Point(166, 86)
        Me.txt_ArrowLeftSlot.MaxValue = 999
        Me.txt_ArrowLeftSlot.MinValue = 0
        Me.txt_ArrowLeftSlot.Multiline = True
        Me.txt_ArrowLeftSlot.Name = "txt_ArrowLeftSlot"
        Me.txt_ArrowLeftSlot.NumericValue = 102.0!
        Me.txt_ArrowLeftSlot.NumericValueInteger = 102
        Me.txt_ArrowLeftSlot.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_ArrowLeftSlot.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_ArrowLeftSlot.RoundingStep = 0
        Me.txt_ArrowLeftSlot.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_ArrowLeftSlot.Size = New System.Drawing.Size(36, 17)
        Me.txt_ArrowLeftSlot.SuppressZeros = True
        Me.txt_ArrowLeftSlot.TabIndex = 192
        Me.txt_ArrowLeftSlot.TabStop = False
        Me.txt_ArrowLeftSlot.Text = "102"
        Me.txt_ArrowLeftSlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_ArrowDownSlot
        '
        Me.Label_ArrowDownSlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ArrowDownSlot.Location = New System.Drawing.Point(10, 66)
        Me.Label_ArrowDownSlot.Name = "Label_ArrowDownSlot"
        Me.Label_ArrowDownSlot.Size = New System.Drawing.Size(146, 14)
        Me.Label_ArrowDownSlot.TabIndex = 191
        Me.Label_ArrowDownSlot.Text = "Arrow Down"
        Me.Label_ArrowDownSlot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ArrowDownSlot
        '
        Me.txt_ArrowDownSlot.ArrowsIncrement = 1
        Me.txt_ArrowDownSlot.BackColor = System.Drawing.Color.MintCream
        Me.txt_ArrowDownSlot.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_ArrowDownSlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_ArrowDownSlot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ArrowDownSlot.ForeColor = System.Drawing.Color.Black
        Me.txt_ArrowDownSlot.Increment = 0.2
        Me.txt_ArrowDownSlot.Location = New System.Drawing.Point(166, 65)
        Me.txt_ArrowDownSlot.MaxValue = 999
        Me.txt_ArrowDownSlot.MinValue = 0
        Me.txt_ArrowDownSlot.Multiline = True
        Me.txt_ArrowDownSlot.Name = "txt_ArrowDownSlot"
        Me.txt_ArrowDownSlot.NumericValue = 101.0!
        Me.txt_ArrowDownSlot.NumericValueInteger = 101
        Me.txt_ArrowDownSlot.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_ArrowDownSlot.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_ArrowDownSlot.RoundingStep = 0
        Me.txt_ArrowDownSlot.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_ArrowDownSlot.Size = New System.Drawing.Size(36, 17)
        Me.txt_ArrowDownSlot.SuppressZeros = True
        Me.txt_ArrowDownSlot.TabIndex = 190
        Me.txt_ArrowDownSlot.TabStop = False
        Me.txt_ArrowDownSlot.Text = "101"
        Me.txt_ArrowDownSlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_ArrowUpSlot
        '
        Me.Label_ArrowUpSlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ArrowUpSlot.Location = New System.Drawing.Point(9, 45)
        Me.Label_ArrowUpSlot.Name = "Label_ArrowUpSlot"
        Me.Label_ArrowUpSlot.Size = New System.Drawing.Size(146, 14)
        Me.Label_ArrowUpSlot.TabIndex = 189
        Me.Label_ArrowUpSlot.Text = "Arrow Up"
        Me.Label_ArrowUpSlot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_ArrowUpSlot
        '
        Me.txt_ArrowUpSlot.ArrowsIncrement = 1
        Me.txt_ArrowUpSlot.BackColor = System.Drawing.Color.MintCream
        Me.txt_ArrowUpSlot.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_ArrowUpSlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_ArrowUpSlot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ArrowUpSlot.ForeColor = System.Drawing.Color.Black
        Me.txt_ArrowUpSlot.Increment = 0.2
        Me.txt_ArrowUpSlot.Location = New System.Drawing.Point(166, 44)
        Me.txt_ArrowUpSlot.MaxValue = 999
        Me.txt_ArrowUpSlot.MinValue = 0
        Me.txt_ArrowUpSlot.Multiline = True
        Me.txt_ArrowUpSlot.Name = "txt_ArrowUpSlot"
        Me.txt_ArrowUpSlot.NumericValue = 100.0!
        Me.txt_ArrowUpSlot.NumericValueInteger = 100
        Me.txt_ArrowUpSlot.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_ArrowUpSlot.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_ArrowUpSlot.RoundingStep = 0
        Me.txt_ArrowUpSlot.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_ArrowUpSlot.Size = New System.Drawing.Size(36, 17)
        Me.txt_ArrowUpSlot.SuppressZeros = True
        Me.txt_ArrowUpSlot.TabIndex = 188
        Me.txt_ArrowUpSlot.TabStop = False
        Me.txt_ArrowUpSlot.Text = "100"
        Me.txt_ArrowUpSlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_FirstKeySlot
        '
        Me.Label_FirstKeySlot.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FirstKeySlot.Location = New System.Drawing.Point(10, 24)
        Me.Label_FirstKeySlot.Name = "Label_FirstKeySlot"
        Me.Label_FirstKeySlot.Size = New System.Drawing.Size(145, 14)
        Me.Label_FirstKeySlot.TabIndex = 187
        Me.Label_FirstKeySlot.Text = "First key (A key=C note)"
        Me.Label_FirstKeySlot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_FirstKeySlot
        '
        Me.txt_FirstKeySlot.ArrowsIncrement = 1
        Me.txt_FirstKeySlot.BackColor = System.Drawing.Color.MintCream
        Me.txt_FirstKeySlot.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_FirstKeySlot.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_FirstKeySlot.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FirstKeySlot.ForeColor = System.Drawing.Color.Black
        Me.txt_FirstKeySlot.Increment = 0.2
        Me.txt_FirstKeySlot.Location = New System.Drawing.Point(166, 23)
        Me.txt_FirstKeySlot.MaxValue = 980
        Me.txt_FirstKeySlot.MinValue = 0
        Me.txt_FirstKeySlot.Multiline = True
        Me.txt_FirstKeySlot.Name = "txt_FirstKeySlot"
        Me.txt_FirstKeySlot.NumericValue = 0.0!
        Me.txt_FirstKeySlot.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_FirstKeySlot.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_FirstKeySlot.RoundingStep = 0
        Me.txt_FirstKeySlot.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_FirstKeySlot.Size = New System.Drawing.Size(36, 17)
        Me.txt_FirstKeySlot.SuppressZeros = True
        Me.txt_FirstKeySlot.TabIndex = 185
        Me.txt_FirstKeySlot.TabStop = False
        Me.txt_FirstKeySlot.Text = "0"
        Me.txt_FirstKeySlot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox_Controls
        '
        Me.GroupBox_Controls.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.GroupBox_Controls.Controls.Add(Me.Label_Octave)
        Me.GroupBox_Controls.Controls.Add(Me.txt_Octave)
        Me.GroupBox_Controls.Controls.Add(Me.Label_Velocity)
        Me.GroupBox_Controls.Controls.Add(Me.txt_Velocity)
        Me.GroupBox_Controls.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Controls.Location = New System.Drawing.Point(223, 7)
        Me.GroupBox_Controls.Name = "GroupBox_Controls"
        Me.GroupBox_Controls.Size = New System.Drawing.Size(119, 135)
        Me.GroupBox_Controls.TabIndex = 212
        Me.GroupBox_Controls.TabStop = False
        Me.GroupBox_Controls.Text = "Controls"
        '
        'Label_Octave
        '
        Me.Label_Octave.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Octave.Location = New System.Drawing.Point(15, 45)
        Me.Label_Octave.Name = "Label_Octave"
        Me.Label_Octave.Size = New System.Drawing.Size(53, 14)
        Me.Label_Octave.TabIndex = 189
        Me.Label_Octave.Text = "Octave"
        Me.Label_Octave.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Octave
        '
        Me.txt_Octave.ArrowsIncrement = 1
        Me.txt_Octave.BackColor = System.Drawing.Color.MintCream
        Me.txt_Octave.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_Octave.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Octave.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Octave.ForeColor = System.Drawing.Color.Black
        Me.txt_Octave.Increment = 0.2
        Me.txt_Octave.Location = New System.Drawing.Point(73, 44)
        Me.txt_Octave.MaxValue = 4
        Me.txt_Octave.MinValue = -5
        Me.txt_Octave.Multiline = True
        Me.txt_Octave.Name = "txt_Octave"
        Me.txt_Octave.NumericValue = 0.0!
        Me.txt_Octave.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_Octave.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_Octave.RoundingStep = 0
        Me.txt_Octave.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_Octave.Size = New System.Drawing.Size(36, 17)
        Me.txt_Octave.SuppressZeros = True
        Me.txt_Octave.TabIndex = 188
        Me.txt_Octave.TabStop = False
        Me.txt_Octave.Text = "0"
        Me.txt_Octave.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_Velocity
        '
        Me.Label_Velocity.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Velocity.Location = New System.Drawing.Point(15, 24)
        Me.Label_Velocity.Name = "Label_Velocity"
        Me.Label_Velocity.Size = New System.Drawing.Size(52, 14)
        Me.Label_Velocity.TabIndex = 187
        Me.Label_Velocity.Text = "Velocity"
        Me.Label_Velocity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_Velocity
        '
        Me.txt_Velocity.ArrowsIncrement = 1
        Me.txt_Velocity.BackColor = System.Drawing.Color.MintCream
        Me.txt_Velocity.BackColor_Over = System.Drawing.Color.Moccasin
        Me.txt_Velocity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Velocity.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Velocity.ForeColor = System.Drawing.Color.Black
        Me.txt_Velocity.Increment = 0.2
        Me.txt_Velocity.Location = New System.Drawing.Point(73, 23)
        Me.txt_Velocity.MaxValue = 127
        Me.txt_Velocity.MinValue = 1
        Me.txt_Velocity.Multiline = True
        Me.txt_Velocity.Name = "txt_Velocity"
        Me.txt_Velocity.NumericValue = 64.0!
        Me.txt_Velocity.NumericValueInteger = 64
        Me.txt_Velocity.RectangleColor = System.Drawing.Color.PowderBlue
        Me.txt_Velocity.RectangleStyle = System.Windows.Forms.ButtonBorderStyle.Dashed
        Me.txt_Velocity.RoundingStep = 0
        Me.txt_Velocity.ShadowColor = System.Drawing.Color.LightGray
        Me.txt_Velocity.Size = New System.Drawing.Size(36, 17)
        Me.txt_Velocity.SuppressZeros = True
        Me.txt_Velocity.TabIndex = 185
        Me.txt_Velocity.TabStop = False
        Me.txt_Velocity.Text = "64"
        Me.txt_Velocity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(346, 147)
        Me.Controls.Add(Me.GroupBox_Controls)
        Me.Controls.Add(Me.GroupBox_Slots)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pribevel MusicKeys"
        Me.GroupBox_Slots.ResumeLayout(False)
        Me.GroupBox_Slots.PerformLayout()
        Me.GroupBox_Controls.ResumeLayout(False)
        Me.GroupBox_Controls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Slots As System.Windows.Forms.GroupBox
    Friend WithEvents Label_ArrowLeftSlot As System.Windows.Forms.Label
    Friend WithEvents txt_ArrowLeftSlot As PriteRel.MyTextBox
    Friend WithEvents Label_ArrowDownSlot As System.Windows.Forms.Label
    Friend WithEvents txt_ArrowDownSlot As PriteRel.MyTextBox
    Friend WithEvents Label_ArrowUpSlot As System.Windows.Forms.Label
    Friend WithEvents txt_ArrowUpSlot As PriteRel.MyTextBox
    Friend WithEvents Label_FirstKeySlot As System.Windows.Forms.Label
    Friend WithEvents txt_FirstKeySlot As PriteRel.MyTextBox
    Friend WithEvents Label_ArrowRightSlot As System.Windows.Forms.Label
    Friend WithEvents txt_ArrowRightSlot As PriteRel.MyTextBox
    Friend WithEvents GroupBox_Controls As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Octave As System.Windows.Forms.Label
    Friend WithEvents txt_Octave As PriteRel.MyTextBox
    Friend WithEvents Label_Velocity As System.Windows.Forms.Label
    Friend WithEvents txt_Velocity As PriteRel.MyTextBox

End Class

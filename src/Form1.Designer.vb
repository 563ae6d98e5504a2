<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnOriginal = New System.Windows.Forms.Button()
        Me.btnAMDpatch = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.llBELVILOR = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(99, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 0
        '
        'btnOriginal
        '
        Me.btnOriginal.Location = New System.Drawing.Point(27, 45)
        Me.btnOriginal.Name = "btnOriginal"
        Me.btnOriginal.Size = New System.Drawing.Size(75, 23)
        Me.btnOriginal.TabIndex = 1
        Me.btnOriginal.Text = "Original"
        Me.btnOriginal.UseVisualStyleBackColor = True
        '
        'btnAMDpatch
        '
        Me.btnAMDpatch.Location = New System.Drawing.Point(198, 45)
        Me.btnAMDpatch.Name = "btnAMDpatch"
        Me.btnAMDpatch.Size = New System.Drawing.Size(75, 23)
        Me.btnAMDpatch.TabIndex = 2
        Me.btnAMDpatch.Text = "AMD Patch"
        Me.btnAMDpatch.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnInfo)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.btnOriginal)
        Me.GroupBox1.Controls.Add(Me.btnAMDpatch)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 121)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 78)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cyberpunk 2077 AMD Ryzen CPU Patch v1.1 BETA"
        '
        'llBELVILOR
        '
        Me.llBELVILOR.AutoSize = True
        Me.llBELVILOR.Location = New System.Drawing.Point(179, 205)
        Me.llBELVILOR.Name = "llBELVILOR"
        Me.llBELVILOR.Size = New System.Drawing.Size(130, 13)
        Me.llBELVILOR.TabIndex = 45
        Me.llBELVILOR.TabStop = True
        Me.llBELVILOR.Text = "VallaLia.com"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.donateforgu150i
        Me.PictureBox2.Location = New System.Drawing.Point(45, 202)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 49
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.cplogoprogrampng11
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 103)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(113, 45)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(75, 23)
        Me.btnInfo.TabIndex = 3
        Me.btnInfo.Text = "INFO"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 224)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.llBELVILOR)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(340, 263)
        Me.MinimumSize = New System.Drawing.Size(340, 263)
        Me.Name = "Form1"
        Me.Text = "Cyberpunk 2077 AMD Ryzen CPU Patch v1.1 BETA"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents btnOriginal As Button
    Friend WithEvents btnAMDpatch As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents llBELVILOR As LinkLabel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents btnInfo As Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CardValidator
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CardNumber As System.Windows.Forms.TextBox
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents ExitProgram As System.Windows.Forms.Button
    Public WithEvents ValidateCard As System.Windows.Forms.Button
    Public WithEvents UpdateCheck As System.Windows.Forms.Button
    Public WithEvents Status As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Detected As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CardValidator))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CardNumber = New System.Windows.Forms.TextBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.ExitProgram = New System.Windows.Forms.Button()
        Me.ValidateCard = New System.Windows.Forms.Button()
        Me.UpdateCheck = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Detected = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CardNumber
        '
        Me.CardNumber.AcceptsReturn = True
        Me.CardNumber.BackColor = System.Drawing.SystemColors.Window
        Me.CardNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CardNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CardNumber.Location = New System.Drawing.Point(160, 288)
        Me.CardNumber.MaxLength = 0
        Me.CardNumber.Name = "CardNumber"
        Me.CardNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CardNumber.Size = New System.Drawing.Size(361, 20)
        Me.CardNumber.TabIndex = 6
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(152, 16)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(211, 146)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 3
        Me.Picture1.TabStop = False
        '
        'ExitProgram
        '
        Me.ExitProgram.BackColor = System.Drawing.SystemColors.Control
        Me.ExitProgram.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitProgram.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitProgram.Location = New System.Drawing.Point(392, 448)
        Me.ExitProgram.Name = "ExitProgram"
        Me.ExitProgram.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitProgram.Size = New System.Drawing.Size(129, 49)
        Me.ExitProgram.TabIndex = 1
        Me.ExitProgram.Text = "Exit"
        Me.ExitProgram.UseVisualStyleBackColor = False
        '
        'ValidateCard
        '
        Me.ValidateCard.BackColor = System.Drawing.SystemColors.Control
        Me.ValidateCard.Cursor = System.Windows.Forms.Cursors.Default
        Me.ValidateCard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValidateCard.Location = New System.Drawing.Point(248, 448)
        Me.ValidateCard.Name = "ValidateCard"
        Me.ValidateCard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ValidateCard.Size = New System.Drawing.Size(129, 49)
        Me.ValidateCard.TabIndex = 0
        Me.ValidateCard.Text = "Validate Card"
        Me.ValidateCard.UseVisualStyleBackColor = False
        '
        'UpdateCheck
        '
        Me.UpdateCheck.BackColor = System.Drawing.SystemColors.Control
        Me.UpdateCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdateCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdateCheck.Location = New System.Drawing.Point(392, 336)
        Me.UpdateCheck.Name = "UpdateCheck"
        Me.UpdateCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdateCheck.Size = New System.Drawing.Size(129, 49)
        Me.UpdateCheck.TabIndex = 12
        Me.UpdateCheck.Text = "Check for updates"
        Me.UpdateCheck.UseVisualStyleBackColor = False
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.SystemColors.Control
        Me.Status.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Status.Cursor = System.Windows.Forms.Cursors.Default
        Me.Status.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Status.Location = New System.Drawing.Point(160, 384)
        Me.Status.Name = "Status"
        Me.Status.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Status.Size = New System.Drawing.Size(129, 25)
        Me.Status.TabIndex = 10
        Me.Status.Text = "Enter a card number"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 384)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(129, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Card status:"
        '
        'Detected
        '
        Me.Detected.BackColor = System.Drawing.SystemColors.Control
        Me.Detected.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Detected.Cursor = System.Windows.Forms.Cursors.Default
        Me.Detected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Detected.Location = New System.Drawing.Point(160, 336)
        Me.Detected.Name = "Detected"
        Me.Detected.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Detected.Size = New System.Drawing.Size(129, 25)
        Me.Detected.TabIndex = 8
        Me.Detected.Text = "No type detected"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(129, 17)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Detected card type:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 288)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(129, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Credit card number:"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 224)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(505, 43)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "This application allows you to validate a credit card number. It is used for tes" & _
            "ting purposes only. An update check is currently being done in the background..." & _
            ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(152, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(211, 30)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Credit card validator - VERSION 1.0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(16, 460)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(157, 28)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "AutoUpdate+ sample update Client v1.0"
        '
        'CardValidator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(529, 524)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CardNumber)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.ExitProgram)
        Me.Controls.Add(Me.ValidateCard)
        Me.Controls.Add(Me.UpdateCheck)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Detected)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.Name = "CardValidator"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Demonstration update"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Label6 As System.Windows.Forms.Label
#End Region
End Class

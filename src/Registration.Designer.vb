<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registration))
        Me.LblWelcome = New System.Windows.Forms.Label
        Me.LblIntro = New System.Windows.Forms.Label
        Me.BtnRegNow = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.RegText = New System.Windows.Forms.TextBox
        Me.BtnRegister = New System.Windows.Forms.Button
        Me.BtnBye = New System.Windows.Forms.Button
        Me.BtnTrials = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LblWelcome
        '
        Me.LblWelcome.BackColor = System.Drawing.Color.SkyBlue
        Me.LblWelcome.Font = New System.Drawing.Font("Times New Roman", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline, System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWelcome.Location = New System.Drawing.Point(-1, -2)
        Me.LblWelcome.Name = "LblWelcome"
        Me.LblWelcome.Size = New System.Drawing.Size(569, 38)
        Me.LblWelcome.TabIndex = 3
        Me.LblWelcome.Text = "    WELCOME TO  RUMMY 500"
        Me.LblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblIntro
        '
        Me.LblIntro.BackColor = System.Drawing.Color.SkyBlue
        Me.LblIntro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblIntro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblIntro.Location = New System.Drawing.Point(-1, 36)
        Me.LblIntro.Name = "LblIntro"
        Me.LblIntro.Size = New System.Drawing.Size(569, 182)
        Me.LblIntro.TabIndex = 4
        Me.LblIntro.Text = resources.GetString("LblIntro.Text")
        '
        'BtnRegNow
        '
        Me.BtnRegNow.BackColor = System.Drawing.Color.GreenYellow
        Me.BtnRegNow.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegNow.Location = New System.Drawing.Point(-1, 221)
        Me.BtnRegNow.Name = "BtnRegNow"
        Me.BtnRegNow.Size = New System.Drawing.Size(569, 30)
        Me.BtnRegNow.TabIndex = 5
        Me.BtnRegNow.Text = "This will take you to RegNow web site where you can register securely"
        Me.BtnRegNow.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Bisque
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(51, 273)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 30)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Enter registration code in white box here:-"
        '
        'RegText
        '
        Me.RegText.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RegText.Location = New System.Drawing.Point(408, 273)
        Me.RegText.Name = "RegText"
        Me.RegText.Size = New System.Drawing.Size(122, 26)
        Me.RegText.TabIndex = 7
        '
        'BtnRegister
        '
        Me.BtnRegister.BackColor = System.Drawing.Color.SandyBrown
        Me.BtnRegister.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnRegister.Location = New System.Drawing.Point(148, 306)
        Me.BtnRegister.Name = "BtnRegister"
        Me.BtnRegister.Size = New System.Drawing.Size(243, 32)
        Me.BtnRegister.TabIndex = 8
        Me.BtnRegister.Text = "Click after entering code"
        Me.BtnRegister.UseVisualStyleBackColor = False
        '
        'BtnBye
        '
        Me.BtnBye.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnBye.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnBye.Location = New System.Drawing.Point(109, 349)
        Me.BtnBye.Name = "BtnBye"
        Me.BtnBye.Size = New System.Drawing.Size(120, 30)
        Me.BtnBye.TabIndex = 9
        Me.BtnBye.Text = "B&ye Bye"
        Me.BtnBye.UseVisualStyleBackColor = False
        '
        'BtnTrials
        '
        Me.BtnTrials.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BtnTrials.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTrials.Location = New System.Drawing.Point(353, 349)
        Me.BtnTrials.Name = "BtnTrials"
        Me.BtnTrials.Size = New System.Drawing.Size(120, 30)
        Me.BtnTrials.TabIndex = 10
        Me.BtnTrials.Text = "P&lay Trials"
        Me.BtnTrials.UseVisualStyleBackColor = False
        '
        'Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(566, 391)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtnTrials)
        Me.Controls.Add(Me.BtnBye)
        Me.Controls.Add(Me.BtnRegister)
        Me.Controls.Add(Me.RegText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnRegNow)
        Me.Controls.Add(Me.LblIntro)
        Me.Controls.Add(Me.LblWelcome)
        Me.Name = "Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration of Rummy 500"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblWelcome As System.Windows.Forms.Label
    Friend WithEvents LblIntro As System.Windows.Forms.Label
    Friend WithEvents BtnRegNow As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RegText As System.Windows.Forms.TextBox
    Friend WithEvents BtnRegister As System.Windows.Forms.Button
    Friend WithEvents BtnBye As System.Windows.Forms.Button
    Friend WithEvents BtnTrials As System.Windows.Forms.Button
End Class

Partial Class frmTrivaBoard
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblCategory1 = New System.Windows.Forms.Label
        Me.lblCategory2 = New System.Windows.Forms.Label
        Me.lblCategory3 = New System.Windows.Forms.Label
        Me.lblCategory4 = New System.Windows.Forms.Label
        Me.btnQ1 = New System.Windows.Forms.Button
        Me.btnQ2 = New System.Windows.Forms.Button
        Me.btnQ3 = New System.Windows.Forms.Button
        Me.btnQ4 = New System.Windows.Forms.Button
        Me.btnQ5 = New System.Windows.Forms.Button
        Me.btnQ6 = New System.Windows.Forms.Button
        Me.btnQ7 = New System.Windows.Forms.Button
        Me.btnQ8 = New System.Windows.Forms.Button
        Me.btnQ9 = New System.Windows.Forms.Button
        Me.btnQ10 = New System.Windows.Forms.Button
        Me.btnQ11 = New System.Windows.Forms.Button
        Me.btnQ12 = New System.Windows.Forms.Button
        Me.btnQ13 = New System.Windows.Forms.Button
        Me.btnQ14 = New System.Windows.Forms.Button
        Me.btnQ15 = New System.Windows.Forms.Button
        Me.btnQ16 = New System.Windows.Forms.Button
        Me.btnQ17 = New System.Windows.Forms.Button
        Me.btnQ18 = New System.Windows.Forms.Button
        Me.btnQ19 = New System.Windows.Forms.Button
        Me.btnQ20 = New System.Windows.Forms.Button
        Me.lblPlayerName = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.lblPlayer = New System.Windows.Forms.Label
        Me.lblScore = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnNewGame = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCategory1
        '
        Me.lblCategory1.BackColor = System.Drawing.Color.Red
        Me.lblCategory1.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory1.ForeColor = System.Drawing.Color.White
        Me.lblCategory1.Location = New System.Drawing.Point(0, 0)
        Me.lblCategory1.Name = "lblCategory1"
        Me.lblCategory1.Size = New System.Drawing.Size(250, 76)
        Me.lblCategory1.TabIndex = 0
        Me.lblCategory1.Text = "Hackers And Crackers"
        Me.lblCategory1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCategory2
        '
        Me.lblCategory2.BackColor = System.Drawing.Color.Red
        Me.lblCategory2.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory2.ForeColor = System.Drawing.Color.White
        Me.lblCategory2.Location = New System.Drawing.Point(270, 0)
        Me.lblCategory2.Name = "lblCategory2"
        Me.lblCategory2.Size = New System.Drawing.Size(250, 76)
        Me.lblCategory2.TabIndex = 1
        Me.lblCategory2.Text = "Computer History"
        Me.lblCategory2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCategory3
        '
        Me.lblCategory3.BackColor = System.Drawing.Color.Red
        Me.lblCategory3.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory3.ForeColor = System.Drawing.Color.White
        Me.lblCategory3.Location = New System.Drawing.Point(541, 0)
        Me.lblCategory3.Name = "lblCategory3"
        Me.lblCategory3.Size = New System.Drawing.Size(270, 76)
        Me.lblCategory3.TabIndex = 2
        Me.lblCategory3.Text = "Programming Logic"
        Me.lblCategory3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCategory4
        '
        Me.lblCategory4.BackColor = System.Drawing.Color.Red
        Me.lblCategory4.Font = New System.Drawing.Font("Bookman Old Style", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory4.ForeColor = System.Drawing.Color.White
        Me.lblCategory4.Location = New System.Drawing.Point(832, 0)
        Me.lblCategory4.Name = "lblCategory4"
        Me.lblCategory4.Size = New System.Drawing.Size(291, 76)
        Me.lblCategory4.TabIndex = 3
        Me.lblCategory4.Text = "VB 6.0 and  .Net"
        Me.lblCategory4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnQ1
        '
        Me.btnQ1.BackColor = System.Drawing.Color.Red
        Me.btnQ1.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ1.ForeColor = System.Drawing.Color.White
        Me.btnQ1.Location = New System.Drawing.Point(21, 95)
        Me.btnQ1.Name = "btnQ1"
        Me.btnQ1.Size = New System.Drawing.Size(208, 77)
        Me.btnQ1.TabIndex = 1
        Me.btnQ1.Text = "$200"
        Me.btnQ1.UseVisualStyleBackColor = False
        '
        'btnQ2
        '
        Me.btnQ2.BackColor = System.Drawing.Color.Red
        Me.btnQ2.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ2.ForeColor = System.Drawing.Color.White
        Me.btnQ2.Location = New System.Drawing.Point(21, 191)
        Me.btnQ2.Name = "btnQ2"
        Me.btnQ2.Size = New System.Drawing.Size(208, 76)
        Me.btnQ2.TabIndex = 2
        Me.btnQ2.Text = "$400"
        Me.btnQ2.UseVisualStyleBackColor = False
        '
        'btnQ3
        '
        Me.btnQ3.BackColor = System.Drawing.Color.Red
        Me.btnQ3.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ3.ForeColor = System.Drawing.Color.White
        Me.btnQ3.Location = New System.Drawing.Point(21, 286)
        Me.btnQ3.Name = "btnQ3"
        Me.btnQ3.Size = New System.Drawing.Size(208, 76)
        Me.btnQ3.TabIndex = 3
        Me.btnQ3.Text = "$600"
        Me.btnQ3.UseVisualStyleBackColor = False
        '
        'btnQ4
        '
        Me.btnQ4.BackColor = System.Drawing.Color.Red
        Me.btnQ4.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ4.ForeColor = System.Drawing.Color.White
        Me.btnQ4.Location = New System.Drawing.Point(21, 382)
        Me.btnQ4.Name = "btnQ4"
        Me.btnQ4.Size = New System.Drawing.Size(208, 76)
        Me.btnQ4.TabIndex = 4
        Me.btnQ4.Text = "$800"
        Me.btnQ4.UseVisualStyleBackColor = False
        '
        'btnQ5
        '
        Me.btnQ5.BackColor = System.Drawing.Color.Red
        Me.btnQ5.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ5.ForeColor = System.Drawing.Color.White
        Me.btnQ5.Location = New System.Drawing.Point(21, 477)
        Me.btnQ5.Name = "btnQ5"
        Me.btnQ5.Size = New System.Drawing.Size(208, 76)
        Me.btnQ5.TabIndex = 5
        Me.btnQ5.Text = "$1000"
        Me.btnQ5.UseVisualStyleBackColor = False
        '
        'btnQ6
        '
        Me.btnQ6.BackColor = System.Drawing.Color.Red
        Me.btnQ6.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ6.ForeColor = System.Drawing.Color.White
        Me.btnQ6.Location = New System.Drawing.Point(291, 95)
        Me.btnQ6.Name = "btnQ6"
        Me.btnQ6.Size = New System.Drawing.Size(208, 77)
        Me.btnQ6.TabIndex = 6
        Me.btnQ6.Text = "$200"
        Me.btnQ6.UseVisualStyleBackColor = False
        '
        'btnQ7
        '
        Me.btnQ7.BackColor = System.Drawing.Color.Red
        Me.btnQ7.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ7.ForeColor = System.Drawing.Color.White
        Me.btnQ7.Location = New System.Drawing.Point(291, 191)
        Me.btnQ7.Name = "btnQ7"
        Me.btnQ7.Size = New System.Drawing.Size(208, 76)
        Me.btnQ7.TabIndex = 7
        Me.btnQ7.Text = "$400"
        Me.btnQ7.UseVisualStyleBackColor = False
        '
        'btnQ8
        '
        Me.btnQ8.BackColor = System.Drawing.Color.Red
        Me.btnQ8.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ8.ForeColor = System.Drawing.Color.White
        Me.btnQ8.Location = New System.Drawing.Point(291, 286)
        Me.btnQ8.Name = "btnQ8"
        Me.btnQ8.Size = New System.Drawing.Size(208, 76)
        Me.btnQ8.TabIndex = 8
        Me.btnQ8.Text = "$600"
        Me.btnQ8.UseVisualStyleBackColor = False
        '
        'btnQ9
        '
        Me.btnQ9.BackColor = System.Drawing.Color.Red
        Me.btnQ9.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ9.ForeColor = System.Drawing.Color.White
        Me.btnQ9.Location = New System.Drawing.Point(291, 382)
        Me.btnQ9.Name = "btnQ9"
        Me.btnQ9.Size = New System.Drawing.Size(208, 76)
        Me.btnQ9.TabIndex = 9
        Me.btnQ9.Text = "$800"
        Me.btnQ9.UseVisualStyleBackColor = False
        '
        'btnQ10
        '
        Me.btnQ10.BackColor = System.Drawing.Color.Red
        Me.btnQ10.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ10.ForeColor = System.Drawing.Color.White
        Me.btnQ10.Location = New System.Drawing.Point(291, 477)
        Me.btnQ10.Name = "btnQ10"
        Me.btnQ10.Size = New System.Drawing.Size(208, 76)
        Me.btnQ10.TabIndex = 10
        Me.btnQ10.Text = "$1000"
        Me.btnQ10.UseVisualStyleBackColor = False
        '
        'btnQ11
        '
        Me.btnQ11.BackColor = System.Drawing.Color.Red
        Me.btnQ11.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ11.ForeColor = System.Drawing.Color.White
        Me.btnQ11.Location = New System.Drawing.Point(562, 95)
        Me.btnQ11.Name = "btnQ11"
        Me.btnQ11.Size = New System.Drawing.Size(208, 77)
        Me.btnQ11.TabIndex = 11
        Me.btnQ11.Text = "$200"
        Me.btnQ11.UseVisualStyleBackColor = False
        '
        'btnQ12
        '
        Me.btnQ12.BackColor = System.Drawing.Color.Red
        Me.btnQ12.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ12.ForeColor = System.Drawing.Color.White
        Me.btnQ12.Location = New System.Drawing.Point(562, 191)
        Me.btnQ12.Name = "btnQ12"
        Me.btnQ12.Size = New System.Drawing.Size(208, 76)
        Me.btnQ12.TabIndex = 12
        Me.btnQ12.Text = "$400"
        Me.btnQ12.UseVisualStyleBackColor = False
        '
        'btnQ13
        '
        Me.btnQ13.BackColor = System.Drawing.Color.Red
        Me.btnQ13.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ13.ForeColor = System.Drawing.Color.White
        Me.btnQ13.Location = New System.Drawing.Point(562, 286)
        Me.btnQ13.Name = "btnQ13"
        Me.btnQ13.Size = New System.Drawing.Size(208, 76)
        Me.btnQ13.TabIndex = 13
        Me.btnQ13.Text = "$600"
        Me.btnQ13.UseVisualStyleBackColor = False
        '
        'btnQ14
        '
        Me.btnQ14.BackColor = System.Drawing.Color.Red
        Me.btnQ14.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ14.ForeColor = System.Drawing.Color.White
        Me.btnQ14.Location = New System.Drawing.Point(562, 382)
        Me.btnQ14.Name = "btnQ14"
        Me.btnQ14.Size = New System.Drawing.Size(208, 76)
        Me.btnQ14.TabIndex = 14
        Me.btnQ14.Text = "$800"
        Me.btnQ14.UseVisualStyleBackColor = False
        '
        'btnQ15
        '
        Me.btnQ15.BackColor = System.Drawing.Color.Red
        Me.btnQ15.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ15.ForeColor = System.Drawing.Color.White
        Me.btnQ15.Location = New System.Drawing.Point(562, 477)
        Me.btnQ15.Name = "btnQ15"
        Me.btnQ15.Size = New System.Drawing.Size(208, 76)
        Me.btnQ15.TabIndex = 15
        Me.btnQ15.Text = "$1000"
        Me.btnQ15.UseVisualStyleBackColor = False
        '
        'btnQ16
        '
        Me.btnQ16.BackColor = System.Drawing.Color.Red
        Me.btnQ16.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ16.ForeColor = System.Drawing.Color.White
        Me.btnQ16.Location = New System.Drawing.Point(874, 95)
        Me.btnQ16.Name = "btnQ16"
        Me.btnQ16.Size = New System.Drawing.Size(208, 77)
        Me.btnQ16.TabIndex = 16
        Me.btnQ16.Text = "$200"
        Me.btnQ16.UseVisualStyleBackColor = False
        '
        'btnQ17
        '
        Me.btnQ17.BackColor = System.Drawing.Color.Red
        Me.btnQ17.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ17.ForeColor = System.Drawing.Color.White
        Me.btnQ17.Location = New System.Drawing.Point(874, 191)
        Me.btnQ17.Name = "btnQ17"
        Me.btnQ17.Size = New System.Drawing.Size(208, 76)
        Me.btnQ17.TabIndex = 17
        Me.btnQ17.Text = "$400"
        Me.btnQ17.UseVisualStyleBackColor = False
        '
        'btnQ18
        '
        Me.btnQ18.BackColor = System.Drawing.Color.Red
        Me.btnQ18.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ18.ForeColor = System.Drawing.Color.White
        Me.btnQ18.Location = New System.Drawing.Point(874, 286)
        Me.btnQ18.Name = "btnQ18"
        Me.btnQ18.Size = New System.Drawing.Size(208, 76)
        Me.btnQ18.TabIndex = 18
        Me.btnQ18.Text = "$600"
        Me.btnQ18.UseVisualStyleBackColor = False
        '
        'btnQ19
        '
        Me.btnQ19.BackColor = System.Drawing.Color.Red
        Me.btnQ19.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ19.ForeColor = System.Drawing.Color.White
        Me.btnQ19.Location = New System.Drawing.Point(874, 382)
        Me.btnQ19.Name = "btnQ19"
        Me.btnQ19.Size = New System.Drawing.Size(208, 76)
        Me.btnQ19.TabIndex = 19
        Me.btnQ19.Text = "$800"
        Me.btnQ19.UseVisualStyleBackColor = False
        '
        'btnQ20
        '
        Me.btnQ20.BackColor = System.Drawing.Color.Red
        Me.btnQ20.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ20.ForeColor = System.Drawing.Color.White
        Me.btnQ20.Location = New System.Drawing.Point(874, 477)
        Me.btnQ20.Name = "btnQ20"
        Me.btnQ20.Size = New System.Drawing.Size(208, 76)
        Me.btnQ20.TabIndex = 20
        Me.btnQ20.Text = "$1000"
        Me.btnQ20.UseVisualStyleBackColor = False
        '
        'lblPlayerName
        '
        Me.lblPlayerName.BackColor = System.Drawing.Color.Red
        Me.lblPlayerName.Font = New System.Drawing.Font("Bookman Old Style", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayerName.ForeColor = System.Drawing.Color.White
        Me.lblPlayerName.Location = New System.Drawing.Point(21, 572)
        Me.lblPlayerName.Name = "lblPlayerName"
        Me.lblPlayerName.Size = New System.Drawing.Size(187, 58)
        Me.lblPlayerName.TabIndex = 24
        Me.lblPlayerName.Text = "Name:"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.Red
        Me.lblTotal.Font = New System.Drawing.Font("Bookman Old Style", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.White
        Me.lblTotal.Location = New System.Drawing.Point(582, 572)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(188, 58)
        Me.lblTotal.TabIndex = 25
        Me.lblTotal.Text = "Score:"
        '
        'lblPlayer
        '
        Me.lblPlayer.Font = New System.Drawing.Font("Bookman Old Style", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlayer.ForeColor = System.Drawing.Color.White
        Me.lblPlayer.Location = New System.Drawing.Point(229, 572)
        Me.lblPlayer.Name = "lblPlayer"
        Me.lblPlayer.Size = New System.Drawing.Size(260, 77)
        Me.lblPlayer.TabIndex = 26
        '
        'lblScore
        '
        Me.lblScore.Font = New System.Drawing.Font("Bookman Old Style", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore.ForeColor = System.Drawing.Color.White
        Me.lblScore.Location = New System.Drawing.Point(770, 572)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.Size = New System.Drawing.Size(353, 77)
        Me.lblScore.TabIndex = 27
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Red
        Me.btnExit.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(957, 668)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(166, 114)
        Me.btnExit.TabIndex = 28
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'btnNewGame
        '
        Me.btnNewGame.BackColor = System.Drawing.Color.Red
        Me.btnNewGame.Font = New System.Drawing.Font("Bookman Old Style", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewGame.ForeColor = System.Drawing.Color.White
        Me.btnNewGame.Location = New System.Drawing.Point(686, 668)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(271, 114)
        Me.btnNewGame.TabIndex = 29
        Me.btnNewGame.Text = "New Game"
        Me.btnNewGame.UseVisualStyleBackColor = False
        '
        'frmTrivaBoard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(13, 31)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1414, 883)
        Me.Controls.Add(Me.btnNewGame)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblScore)
        Me.Controls.Add(Me.lblPlayer)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.lblPlayerName)
        Me.Controls.Add(Me.btnQ20)
        Me.Controls.Add(Me.btnQ19)
        Me.Controls.Add(Me.btnQ18)
        Me.Controls.Add(Me.btnQ17)
        Me.Controls.Add(Me.btnQ16)
        Me.Controls.Add(Me.btnQ15)
        Me.Controls.Add(Me.btnQ14)
        Me.Controls.Add(Me.btnQ13)
        Me.Controls.Add(Me.btnQ12)
        Me.Controls.Add(Me.btnQ11)
        Me.Controls.Add(Me.btnQ10)
        Me.Controls.Add(Me.btnQ9)
        Me.Controls.Add(Me.btnQ8)
        Me.Controls.Add(Me.btnQ7)
        Me.Controls.Add(Me.btnQ6)
        Me.Controls.Add(Me.btnQ5)
        Me.Controls.Add(Me.btnQ4)
        Me.Controls.Add(Me.btnQ3)
        Me.Controls.Add(Me.btnQ2)
        Me.Controls.Add(Me.btnQ1)
        Me.Controls.Add(Me.lblCategory4)
        Me.Controls.Add(Me.lblCategory3)
        Me.Controls.Add(Me.lblCategory2)
        Me.Controls.Add(Me.lblCategory1)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmTrivaBoard"
        Me.Text = "Trivia Board"
        Me.ResumeLayout(False)

    End Sub
End Class
